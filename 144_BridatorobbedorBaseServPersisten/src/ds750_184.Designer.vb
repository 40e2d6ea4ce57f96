Option Explicit On
Option Strict Off

Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Data

<System.Serializable()> _
<System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_184
    Inherits DataSetBase

    Private dt750_184 As _750_184DataTable

    Public Sub New()
        MyBase.New()
        Me.InitClass()
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        Dim schema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Not (schema Is Nothing) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(schema)))
            If (Not (ds.Tables("750_184")) Is Nothing) Then
                MyBase.Tables.Add(New _750_184DataTable(ds.Tables("750_184")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        Me.GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()
        Me.dt750_184 = CType(Me.Tables("750_184"), _750_184DataTable)
        If Not (Me.dt750_184 Is Nothing) Then
            Me.dt750_184.InitVars()
        End If
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "ds750_184"
        Me.EnforceConstraints = True
        Me.dt750_184 = New _750_184DataTable()
        MyBase.Tables.Add(Me.dt750_184)
    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        Dim tab As System.Data.DataTable

        For Each tab In Me.Tables()
            If (System.Object.Equals(tab.GetType(), objtype)) Then
                Return CType(tab, DataTableBase)
            End If
        Next
        Return Nothing
    End Function


    Public ReadOnly Property [_750_184]() As _750_184DataTable
        Get
            Return Me.dt750_184
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_184 = CType(MyBase.Clone, ds750_184)
        cln.InitVars()
        Return cln
    End Function


    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_184DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        Private dcFLAG As System.Data.DataColumn
        Private dcChiavePadre As System.Data.DataColumn
        Private dcChiaveCustom As System.Data.DataColumn
        Private dcChiaveMov As System.Data.DataColumn
        Private dcS1QuaRif As System.Data.DataColumn
        Private dcS2c1 As System.Data.DataColumn
        Private dcS2c2 As System.Data.DataColumn
        Private dcS2c3 As System.Data.DataColumn
        Private dcS2c4 As System.Data.DataColumn
        Private dcS3c1 As System.Data.DataColumn
        Private dcS3c2 As System.Data.DataColumn
        Private dcS3c3 As System.Data.DataColumn
        Private dcS3c4 As System.Data.DataColumn
        Private dcS4c1 As System.Data.DataColumn
        Private dcS4c2 As System.Data.DataColumn
        Private dcS4c3 As System.Data.DataColumn
        Private dcS4c4 As System.Data.DataColumn
        Private dcS5PerdLim As System.Data.DataColumn
        Private dcS6PerdPiena As System.Data.DataColumn
        Private dcS7PlusvRat_c1 As System.Data.DataColumn
        Private dcS7PlusvRat_c2 As System.Data.DataColumn
        Private dcS8QuotaPlusv_c1 As System.Data.DataColumn
        Private dcS8QuotaPlusv_c2 As System.Data.DataColumn
        Private dcS9ContrRat_c1 As System.Data.DataColumn
        Private dcS10QuotaContr_c2 As System.Data.DataColumn
        Private dcS11_Impegno As System.Data.DataColumn
        Private dcS11_Esclusione As System.Data.DataColumn
        Private dcS11_CausaDisap As System.Data.DataColumn
        Private dcS11_SocNonOp As System.Data.DataColumn
        Private dcS11_Irap As System.Data.DataColumn
        Private dcS11_IVA As System.Data.DataColumn
        Private dcS11_CasiPar As System.Data.DataColumn
        Private dcS12_c1 As System.Data.DataColumn
        Private dcS12_c4 As System.Data.DataColumn
        Private dcS13_c1 As System.Data.DataColumn
        Private dcS13_c4 As System.Data.DataColumn
        Private dcS14_c1 As System.Data.DataColumn
        Private dcS14_c4 As System.Data.DataColumn
        Private dcS15_c1 As System.Data.DataColumn
        Private dcS15_c4 As System.Data.DataColumn
        Private dcS16_c1 As System.Data.DataColumn
        Private dcS16_c4 As System.Data.DataColumn
        Private dcS17_c1 As System.Data.DataColumn
        Private dcS17_c4 As System.Data.DataColumn
        Private dcS18_c2 As System.Data.DataColumn
        Private dcS18_c3 As System.Data.DataColumn
        Private dcS18_c5 As System.Data.DataColumn
        Private dcS19_c1 As System.Data.DataColumn
        Private dcS19_c2 As System.Data.DataColumn
        Private dcS19_c3 As System.Data.DataColumn
        Private dcS19_c4 As System.Data.DataColumn
        Private dcS20 As System.Data.DataColumn
        Private dcS21_CodFisCont As System.Data.DataColumn
        Private dcS21_Denom1 As System.Data.DataColumn
        Private dcS21_SoggNoRes As System.Data.DataColumn
        Private dcS21_R1_UtDistr As System.Data.DataColumn
        Private dcS22_CodFisCont As System.Data.DataColumn
        Private dcS22_Denom1 As System.Data.DataColumn
        Private dcS22_SoggNoRes As System.Data.DataColumn
        Private dcS22_R1_UtDistr As System.Data.DataColumn
        Private dcS24_c1Num As System.Data.DataColumn
        Private dcS24_c2Imp As System.Data.DataColumn
        Private dcS24_c3Num As System.Data.DataColumn
        Private dcS24_c4Imp As System.Data.DataColumn
        Private dcS25_c1Num As System.Data.DataColumn
        Private dcS25_c2Imp As System.Data.DataColumn
        Private dcS25_c3Num As System.Data.DataColumn
        Private dcS25_c4Imp As System.Data.DataColumn
        Private dcS26SpNewCostResiduo As System.Data.DataColumn
        Private dcS27VoceBilancio As System.Data.DataColumn
        Private dcS27ValIni As System.Data.DataColumn
        Private dcS27Incr As System.Data.DataColumn
        Private dcS27Decr As System.Data.DataColumn
        Private dcS27ValFin As System.Data.DataColumn
        Private dcS28VoceBilancio As System.Data.DataColumn
        Private dcS28ValIni As System.Data.DataColumn
        Private dcS28Incr As System.Data.DataColumn
        Private dcS28Decr As System.Data.DataColumn
        Private dcS28ValFin As System.Data.DataColumn
        Private dcS29VoceBilancio As System.Data.DataColumn
        Private dcS29ValIni As System.Data.DataColumn
        Private dcS29Incr As System.Data.DataColumn
        Private dcS29Decr As System.Data.DataColumn
        Private dcS29ValFin As System.Data.DataColumn
        Private dcS30VoceBilancio As System.Data.DataColumn
        Private dcS30ValIni As System.Data.DataColumn
        Private dcS30Incr As System.Data.DataColumn
        Private dcS30Decr As System.Data.DataColumn
        Private dcS30ValFin As System.Data.DataColumn
        Private dcS31VoceBilancio As System.Data.DataColumn
        Private dcS31ValIni As System.Data.DataColumn
        Private dcS31Incr As System.Data.DataColumn
        Private dcS31Decr As System.Data.DataColumn
        Private dcS31ValFin As System.Data.DataColumn
        Private dcS32VoceBilancio As System.Data.DataColumn
        Private dcS32ValIni As System.Data.DataColumn
        Private dcS32Incr As System.Data.DataColumn
        Private dcS32Decr As System.Data.DataColumn
        Private dcS32ValFin As System.Data.DataColumn
        Private dcS33VoceBilancio As System.Data.DataColumn
        Private dcS33ValIni As System.Data.DataColumn
        Private dcS33Incr As System.Data.DataColumn
        Private dcS33Decr As System.Data.DataColumn
        Private dcS33ValFin As System.Data.DataColumn
        Private dcS34VoceBilancio As System.Data.DataColumn
        Private dcS34ValIni As System.Data.DataColumn
        Private dcS34Incr As System.Data.DataColumn
        Private dcS34Decr As System.Data.DataColumn
        Private dcS34ValFin As System.Data.DataColumn
        Private dcS35VoceBilancio As System.Data.DataColumn
        Private dcS35ValIni As System.Data.DataColumn
        Private dcS35Incr As System.Data.DataColumn
        Private dcS35Decr As System.Data.DataColumn
        Private dcS35ValFin As System.Data.DataColumn
        Private dcS36VoceBilancio As System.Data.DataColumn
        Private dcS36ValIni As System.Data.DataColumn
        Private dcS36Incr As System.Data.DataColumn
        Private dcS36Decr As System.Data.DataColumn
        Private dcS36ValFin As System.Data.DataColumn
        Private dcS40 As System.Data.DataColumn
        Private dcS41CodFis As System.Data.DataColumn
        Private dcS41Ritenute As System.Data.DataColumn
        Private dcS42_c1TipoContrA As System.Data.DataColumn
        Private dcS42_c2TipoContrB As System.Data.DataColumn
        Private dcS42_c3TipoContrC As System.Data.DataColumn
        Private dcS42_c4PossDoc As System.Data.DataColumn
        Private dcS42_c5CompPos As System.Data.DataColumn
        Private dcS42_c6CompNeg As System.Data.DataColumn
        Private dcS43_CodFis As System.Data.DataColumn
        Private dcS43_FisEst As System.Data.DataColumn
        Private dcS43_Denom1 As System.Data.DataColumn
        Private dcS43_CodRapp As System.Data.DataColumn
        Private dcS44DedAceSpettante As System.Data.DataColumn
        Private dcS44DedAceResPrecDich As System.Data.DataColumn
        Private dcS44DedAceRicevuto As System.Data.DataColumn
        Private dcS44DedAceCompensato As System.Data.DataColumn
        Private dcS44DedAceAttribuito As System.Data.DataColumn
        Private dcS44DedAceCeduto As System.Data.DataColumn
        Private dcS44DedAceRimborso As System.Data.DataColumn
        Private dcS44DedAceTraspCons As System.Data.DataColumn
        Private dcS44DedAceResiduo As System.Data.DataColumn
        Private dcS44DedAceRiversato As System.Data.DataColumn
        Private dcS45Incr As System.Data.DataColumn
        Private dcS45Decr As System.Data.DataColumn
        Private dcS45Rid As System.Data.DataColumn
        Private dcS45Diff As System.Data.DataColumn
        Private dcS45PatrNetto As System.Data.DataColumn
        Private dcS45MinImp As System.Data.DataColumn
        Private dcS45Rend As System.Data.DataColumn
        Private dcS45CodFis As System.Data.DataColumn
        Private dcS45RendAttr As System.Data.DataColumn
        Private dcS45c10 As System.Data.DataColumn
        Private dcS45RendTot As System.Data.DataColumn
        Private dcS45EccCreIrap As System.Data.DataColumn
        Private dcS45EccAttr As System.Data.DataColumn
        Private dcS45c14 As System.Data.DataColumn
        Private dcS46c1 As System.Data.DataColumn
        Private dcS46c2 As System.Data.DataColumn
        Private dcS46c3 As System.Data.DataColumn
        Private dcS46c4 As System.Data.DataColumn
        Private dcS46c5 As System.Data.DataColumn
        Private dcS46c6 As System.Data.DataColumn
        Private dcS46c7 As System.Data.DataColumn
        Private dcS46c8 As System.Data.DataColumn
        Private dcS46c9 As System.Data.DataColumn
        Private dcS46c10 As System.Data.DataColumn
        Private dcS46c11 As System.Data.DataColumn
        Private dcS47_Abbonamento As System.Data.DataColumn
        Private dcS47_NumAbb As System.Data.DataColumn
        Private dcS47_Com As System.Data.DataColumn
        Private dcS47_Pro As System.Data.DataColumn
        Private dcS47_CodCom As System.Data.DataColumn
        Private dcS47_Frazione As System.Data.DataColumn
        Private dcS47_Cap As System.Data.DataColumn
        Private dcS47_Categ As System.Data.DataColumn
        Private dcS47_DataVer As System.Data.DataColumn
        Private dcS48CR_AmmCompC1 As System.Data.DataColumn
        Private dcS48CR_AmmCompC2 As System.Data.DataColumn
        Private dcS49CR_PerditeC1 As System.Data.DataColumn
        Private dcS49CR_PerditeC2 As System.Data.DataColumn
        Private dcS50CR_DifferC2 As System.Data.DataColumn
        Private dcS51CR_SvalC1 As System.Data.DataColumn
        Private dcS51CR_SvalC2 As System.Data.DataColumn
        Private dcS52CR_RisFinC1 As System.Data.DataColumn
        Private dcS52CR_RisFinC2 As System.Data.DataColumn
        Private dcS53CR_ValoreC1 As System.Data.DataColumn
        Private dcS53CR_ValoreC2 As System.Data.DataColumn
        Private dcS54_c1Immobili As System.Data.DataColumn
        Private dcS54_c2Immobili As System.Data.DataColumn
        Private dcS55_c1AttiImmat As System.Data.DataColumn
        Private dcS55_c2AttiImmat As System.Data.DataColumn
        Private dcS56_c1AltreAtt As System.Data.DataColumn
        Private dcS56_c2AltreAtt As System.Data.DataColumn
        Private dcS57_c1Partec As System.Data.DataColumn
        Private dcS57_c2Partec As System.Data.DataColumn
        Private dcS58_c1AltreAttFin As System.Data.DataColumn
        Private dcS58_c2AltreAttFin As System.Data.DataColumn
        Private dcS59_c1ImpDiff As System.Data.DataColumn
        Private dcS59_c2ImpDiff As System.Data.DataColumn
        Private dcS60_c1InvImm As System.Data.DataColumn
        Private dcS60_c2InvImm As System.Data.DataColumn
        Private dcS61_c1Rim As System.Data.DataColumn
        Private dcS61_c2Rim As System.Data.DataColumn
        Private dcS62_c1Crediti As System.Data.DataColumn
        Private dcS62_c2Crediti As System.Data.DataColumn
        Private dcS63_c1AttFin As System.Data.DataColumn
        Private dcS63_c2AttFin As System.Data.DataColumn
        Private dcS64_c1FondiLiq As System.Data.DataColumn
        Private dcS64_c2FondiLiq As System.Data.DataColumn
        Private dcS65_c1LavCorso As System.Data.DataColumn
        Private dcS65_c2LavCorso As System.Data.DataColumn
        Private dcS66_c1CapSociale As System.Data.DataColumn
        Private dcS66_c2CapSociale As System.Data.DataColumn
        Private dcS66_c3CapSociale As System.Data.DataColumn
        Private dcS66_c4CapSociale As System.Data.DataColumn
        Private dcS67_c1Riserve As System.Data.DataColumn
        Private dcS67_c2Riserve As System.Data.DataColumn
        Private dcS68_c1UtiliEsPrec As System.Data.DataColumn
        Private dcS68_c2UtiliEsPrec As System.Data.DataColumn
        Private dcS69_c1UtiliEs As System.Data.DataColumn
        Private dcS69_c2UtiliEs As System.Data.DataColumn
        Private dcS70_c1FinObblig As System.Data.DataColumn
        Private dcS70_c2FinObblig As System.Data.DataColumn
        Private dcS71_c1Banche As System.Data.DataColumn
        Private dcS71_c2Banche As System.Data.DataColumn
        Private dcS72_c1AltrePass As System.Data.DataColumn
        Private dcS72_c2AltrePass As System.Data.DataColumn
        Private dcS73_c1ImpDiff As System.Data.DataColumn
        Private dcS73_c2ImpDiff As System.Data.DataColumn
        Private dcS74_c1Fondi As System.Data.DataColumn
        Private dcS74_c2Fondi As System.Data.DataColumn
        Private dcS74_c3Fondi As System.Data.DataColumn
        Private dcS74_c4Fondi As System.Data.DataColumn
        Private dcS75_c1Debiti As System.Data.DataColumn
        Private dcS75_c2Debiti As System.Data.DataColumn
        Private dcS76_c1Finanz As System.Data.DataColumn
        Private dcS76_c2Finanz As System.Data.DataColumn
        Private dcS77_c1Anticipi As System.Data.DataColumn
        Private dcS77_c2Anticipi As System.Data.DataColumn
        Private dcS78_c1Passivita As System.Data.DataColumn
        Private dcS78_c2Passivita As System.Data.DataColumn
        Private dcS79Ricavi As System.Data.DataColumn
        Private dcS80AltriRic As System.Data.DataColumn
        Private dcS81VarRimanenze As System.Data.DataColumn
        Private dcS82MateriePrime As System.Data.DataColumn
        Private dcS83CostiDip As System.Data.DataColumn
        Private dcS84SvalAmm As System.Data.DataColumn
        Private dcS85AltriCosti As System.Data.DataColumn
        Private dcS86CostiTot As System.Data.DataColumn
        Private dcS87RisGestOp As System.Data.DataColumn
        Private dcS88RicaviDest As System.Data.DataColumn
        Private dcS89CostiDest As System.Data.DataColumn
        Private dcS90UtLordo As System.Data.DataColumn
        Private dcS91AltriRicDest As System.Data.DataColumn
        Private dcS92CostiDistrib As System.Data.DataColumn
        Private dcS93CostiAmm As System.Data.DataColumn
        Private dcS94AltriCostiOp As System.Data.DataColumn
        Private dcS95RisGestOp As System.Data.DataColumn
        Private dcS96ProvFinanz As System.Data.DataColumn
        Private dcS97ImmImmat As System.Data.DataColumn
        Private dcS98_c1FdoAmmort As System.Data.DataColumn
        Private dcS98_c2ImmMat As System.Data.DataColumn
        Private dcS99ImmFin As System.Data.DataColumn
        Private dcS100Rimanenze As System.Data.DataColumn
        Private dcS101CrClienti As System.Data.DataColumn
        Private dcS102AltriCred As System.Data.DataColumn
        Private dcS103AttFinNoImm As System.Data.DataColumn
        Private dcS104DispLiq As System.Data.DataColumn
        Private dcS105RatRiscAtt As System.Data.DataColumn
        Private dcS106TotAttivo As System.Data.DataColumn
        Private dcS107PN As System.Data.DataColumn
        Private dcS108FdoRisc As System.Data.DataColumn
        Private dcS109TFR As System.Data.DataColumn
        Private dcS110DebEntro12 As System.Data.DataColumn
        Private dcS111DebOltre12 As System.Data.DataColumn
        Private dcS112DebFor As System.Data.DataColumn
        Private dcS113AltriDeb As System.Data.DataColumn
        Private dcS114RatRiscPass As System.Data.DataColumn
        Private dcS115TotPassivo As System.Data.DataColumn
        Private dcS116Ric As System.Data.DataColumn
        Private dcS117_c1CostiDip As System.Data.DataColumn
        Private dcS117_c2Costi As System.Data.DataColumn
        Private dcS118_c1NumAtti As System.Data.DataColumn
        Private dcS118_c2Minusv As System.Data.DataColumn
        Private dcS119_c1NumAtti As System.Data.DataColumn
        Private dcS119_c2Minusv As System.Data.DataColumn
        Private dcS119_c3NumAtti As System.Data.DataColumn
        Private dcS119_c4Minusv As System.Data.DataColumn
        Private dcS119_c5Dividendi As System.Data.DataColumn
        Private dcS120VarCritVal As System.Data.DataColumn
        Private dcS121CodFis As System.Data.DataColumn
        Private dcS121IdEst As System.Data.DataColumn
        Private dcS121InvDiretto As System.Data.DataColumn
        Private dcS121TipoStartUp As System.Data.DataColumn
        Private dcS121Trasparenza As System.Data.DataColumn
        Private dcS121Investimento As System.Data.DataColumn
        Private dcS121Detrazione As System.Data.DataColumn
        Private dcS122CodFis As System.Data.DataColumn
        Private dcS122IdEst As System.Data.DataColumn
        Private dcS122InvDiretto As System.Data.DataColumn
        Private dcS122TipoStartUp As System.Data.DataColumn
        Private dcS122Trasparenza As System.Data.DataColumn
        Private dcS122Investimento As System.Data.DataColumn
        Private dcS122Detrazione As System.Data.DataColumn
        Private dcS123CodFis As System.Data.DataColumn
        Private dcS123IdEst As System.Data.DataColumn
        Private dcS123InvDiretto As System.Data.DataColumn
        Private dcS123TipoStartUp As System.Data.DataColumn
        Private dcS123Trasparenza As System.Data.DataColumn
        Private dcS123Investimento As System.Data.DataColumn
        Private dcS123Detrazione As System.Data.DataColumn
        Private dcS124 As System.Data.DataColumn
        Private dcS130CodZFU As System.Data.DataColumn
        Private dcS130PerImp As System.Data.DataColumn
        Private dcS130Dip As System.Data.DataColumn
        Private dcS130ReddZFU As System.Data.DataColumn
        Private dcS130ReddFruito As System.Data.DataColumn
        Private dcS130CodFis As System.Data.DataColumn
        Private dcS131CodZFU As System.Data.DataColumn
        Private dcS131PerImp As System.Data.DataColumn
        Private dcS131Dip As System.Data.DataColumn
        Private dcS131ReddZFU As System.Data.DataColumn
        Private dcS131ReddFruito As System.Data.DataColumn
        Private dcS131CodFis As System.Data.DataColumn
        Private dcS132CodZFU As System.Data.DataColumn
        Private dcS132PerImp As System.Data.DataColumn
        Private dcS132Dip As System.Data.DataColumn
        Private dcS132ReddZFU As System.Data.DataColumn
        Private dcS132ReddFruito As System.Data.DataColumn
        Private dcS132CodFis As System.Data.DataColumn
        Private dcS133CodZFU As System.Data.DataColumn
        Private dcS133PerImp As System.Data.DataColumn
        Private dcS133Dip As System.Data.DataColumn
        Private dcS133ReddZFU As System.Data.DataColumn
        Private dcS133ReddFruito As System.Data.DataColumn
        Private dcS133CodFis As System.Data.DataColumn
        Private dcS134ReddEsRF_Z As System.Data.DataColumn
        Private dcS134ReddEsRG_Z As System.Data.DataColumn
        Private dcS134ReddEsRH_Z As System.Data.DataColumn
        Private dcS134ReddEsRE_Z As System.Data.DataColumn
        Private dcS134PerdRF_Z As System.Data.DataColumn
        Private dcS134PerdRG_Z As System.Data.DataColumn
        Private dcS134PerdRH_Z As System.Data.DataColumn
        Private dcS134PerdRE As System.Data.DataColumn
        Private dcS134PerdRHDiCuiIll_Z As System.Data.DataColumn
        Private dcS135_Ent_A As System.Data.DataColumn
        Private dcS135_Ent_B As System.Data.DataColumn
        Private dcS135_Ent_C As System.Data.DataColumn
        Private dcS135_Ent_D As System.Data.DataColumn
        Private dcS135_Ent_E As System.Data.DataColumn
        Private dcS135_Cont_A As System.Data.DataColumn
        Private dcS135_Cont_B As System.Data.DataColumn
        Private dcS135_c1 As System.Data.DataColumn
        Private dcS135_c2 As System.Data.DataColumn
        Private dcS135_c3_ComLeg As System.Data.DataColumn
        Private dcS135_c3_ProLeg As System.Data.DataColumn
        Private dcS135_c3_IndLeg As System.Data.DataColumn
        Private dcS135_c4 As System.Data.DataColumn
        Private dcS135_c5 As System.Data.DataColumn
        Private dcS135_c6 As System.Data.DataColumn
        Private dcS135_c7_ComLeg As System.Data.DataColumn
        Private dcS135_c7_ProLeg As System.Data.DataColumn
        Private dcS135_c7_IndLeg As System.Data.DataColumn
        Private dcS135_c8 As System.Data.DataColumn
        Private dcS135_c9 As System.Data.DataColumn
        Private dcS136 As System.Data.DataColumn
        Private dcS401CodAiuto As System.Data.DataColumn
        Private dcS401Quadro As System.Data.DataColumn
        Private dcS401TipoNorma As System.Data.DataColumn
        Private dcS401Anno As System.Data.DataColumn
        Private dcS401Numero As System.Data.DataColumn
        Private dcS401Articolo As System.Data.DataColumn
        Private dcS401Estensione As System.Data.DataColumn
        Private dcS401Comma_Num As System.Data.DataColumn
        Private dcS401Comma_Est As System.Data.DataColumn
        Private dcS401Comma_Let As System.Data.DataColumn
        Private dcS401CodCar As System.Data.DataColumn
        Private dcS401CodForGiu As System.Data.DataColumn
        Private dcS401DimImpresa As System.Data.DataColumn
        Private dcS401CodAtt As System.Data.DataColumn
        Private dcS401Settore As System.Data.DataColumn
        Private dcS401TipoSIEG As System.Data.DataColumn
        Private dcS401Importo As System.Data.DataColumn
        Private dcS401DataIni As System.Data.DataColumn
        Private dcS401DataFin As System.Data.DataColumn
        Private dcS401CodRegProg As System.Data.DataColumn
        Private dcS401CodCom As System.Data.DataColumn
        Private dcS401Obbiettivo As System.Data.DataColumn
        Private dcS401TipologiaCosti As System.Data.DataColumn
        Private dcS401CostiAgev As System.Data.DataColumn
        Private dcS401IntAiuto As System.Data.DataColumn
        Private dcS401ImpAiutoSpet As System.Data.DataColumn
        Private dcS402Ass_ImprUnica As System.Data.DataColumn
        Private dcS402ParIva1 As System.Data.DataColumn
        Private dcS402ParIva2 As System.Data.DataColumn
        Private dcS402ParIva3 As System.Data.DataColumn
        Private dcS402ParIva4 As System.Data.DataColumn
        Private dcS402ParIva5 As System.Data.DataColumn
        Private dcS402ParIva6 As System.Data.DataColumn
        Private dcS410Codice As System.Data.DataColumn
        Private dcS410Importo As System.Data.DataColumn
        Private dcS411c1 As System.Data.DataColumn
        Private dcS411c2 As System.Data.DataColumn
        Private dcS411c3 As System.Data.DataColumn
        Private dcS411 As System.Data.DataColumn
        Private dcS490 As System.Data.DataColumn
        Private dcS493c1 As System.Data.DataColumn
        Private dcS493c2 As System.Data.DataColumn
        Private dcS493c3 As System.Data.DataColumn
        Private dcS530Beni As System.Data.DataColumn
        Private dcS530Personale As System.Data.DataColumn
        Private dcS530Ammortamenti As System.Data.DataColumn
        Private dcS530AltriCosti As System.Data.DataColumn
        Private dcS530CostiExtra As System.Data.DataColumn
        Private dcS530CodFisForn As System.Data.DataColumn
        Private dcS530Comma10b As System.Data.DataColumn
        Private dcS531Beni As System.Data.DataColumn
        Private dcS531Personale As System.Data.DataColumn
        Private dcS531Ammortamenti As System.Data.DataColumn
        Private dcS531AltriCosti As System.Data.DataColumn
        Private dcS531CostiExtra As System.Data.DataColumn
        Private dcS531CodFisForn As System.Data.DataColumn
        Private dcS531Comma10b As System.Data.DataColumn
        Private dcS532Beni As System.Data.DataColumn
        Private dcS532Personale As System.Data.DataColumn
        Private dcS532Ammortamenti As System.Data.DataColumn
        Private dcS532AltriCosti As System.Data.DataColumn
        Private dcS532CostiExtra As System.Data.DataColumn
        Private dcS532CodFisForn As System.Data.DataColumn
        Private dcS532Comma10b As System.Data.DataColumn
        Private dcS491CodZES As System.Data.DataColumn
        Private dcS491PerImp As System.Data.DataColumn
        Private dcS491Reddito As System.Data.DataColumn
        Private dcS492CodZES As System.Data.DataColumn
        Private dcS492PerImp As System.Data.DataColumn
        Private dcS492Reddito As System.Data.DataColumn
        Private dcS44DedAceCredDaRest As System.Data.DataColumn
        Private dcS45RecACEInn As System.Data.DataColumn
        Private dcS45ParIva As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
        Private dcSys_ProcessId As System.Data.DataColumn
        Private dcSys_UserNumber As System.Data.DataColumn


        Friend Sub New()
            MyBase.New("750_184")
            Me.InitClass()
            ' valori temporanei che simulano i dati presenti nel database
            MyBase.NomeDatabase = "TELROTRO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub

        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            ' valori temporanei che simulano i dati presenti nel database
            MyBase.NomeDatabase = "TELROTRO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub


    End Class

End Class

Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_184DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Friend Overloads Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcChiaveMov = MyBase.Columns("ChiaveMov")
            Me.dcS1QuaRif = MyBase.Columns("S1QuaRif")
            Me.dcS2c1 = MyBase.Columns("S2c1")
            Me.dcS2c2 = MyBase.Columns("S2c2")
            Me.dcS2c3 = MyBase.Columns("S2c3")
            Me.dcS2c4 = MyBase.Columns("S2c4")
            Me.dcS3c1 = MyBase.Columns("S3c1")
            Me.dcS3c2 = MyBase.Columns("S3c2")
            Me.dcS3c3 = MyBase.Columns("S3c3")
            Me.dcS3c4 = MyBase.Columns("S3c4")
            Me.dcS4c1 = MyBase.Columns("S4c1")
            Me.dcS4c2 = MyBase.Columns("S4c2")
            Me.dcS4c3 = MyBase.Columns("S4c3")
            Me.dcS4c4 = MyBase.Columns("S4c4")
            Me.dcS5PerdLim = MyBase.Columns("S5PerdLim")
            Me.dcS6PerdPiena = MyBase.Columns("S6PerdPiena")
            Me.dcS7PlusvRat_c1 = MyBase.Columns("S7PlusvRat_c1")
            Me.dcS7PlusvRat_c2 = MyBase.Columns("S7PlusvRat_c2")
            Me.dcS8QuotaPlusv_c1 = MyBase.Columns("S8QuotaPlusv_c1")
            Me.dcS8QuotaPlusv_c2 = MyBase.Columns("S8QuotaPlusv_c2")
            Me.dcS9ContrRat_c1 = MyBase.Columns("S9ContrRat_c1")
            Me.dcS10QuotaContr_c2 = MyBase.Columns("S10QuotaContr_c2")
            Me.dcS11_Impegno = MyBase.Columns("S11_Impegno")
            Me.dcS11_Esclusione = MyBase.Columns("S11_Esclusione")
            Me.dcS11_CausaDisap = MyBase.Columns("S11_CausaDisap")
            Me.dcS11_SocNonOp = MyBase.Columns("S11_SocNonOp")
            Me.dcS11_Irap = MyBase.Columns("S11_Irap")
            Me.dcS11_IVA = MyBase.Columns("S11_IVA")
            Me.dcS11_CasiPar = MyBase.Columns("S11_CasiPar")
            Me.dcS12_c1 = MyBase.Columns("S12_c1")
            Me.dcS12_c4 = MyBase.Columns("S12_c4")
            Me.dcS13_c1 = MyBase.Columns("S13_c1")
            Me.dcS13_c4 = MyBase.Columns("S13_c4")
            Me.dcS14_c1 = MyBase.Columns("S14_c1")
            Me.dcS14_c4 = MyBase.Columns("S14_c4")
            Me.dcS15_c1 = MyBase.Columns("S15_c1")
            Me.dcS15_c4 = MyBase.Columns("S15_c4")
            Me.dcS16_c1 = MyBase.Columns("S16_c1")
            Me.dcS16_c4 = MyBase.Columns("S16_c4")
            Me.dcS17_c1 = MyBase.Columns("S17_c1")
            Me.dcS17_c4 = MyBase.Columns("S17_c4")
            Me.dcS18_c2 = MyBase.Columns("S18_c2")
            Me.dcS18_c3 = MyBase.Columns("S18_c3")
            Me.dcS18_c5 = MyBase.Columns("S18_c5")
            Me.dcS19_c1 = MyBase.Columns("S19_c1")
            Me.dcS19_c2 = MyBase.Columns("S19_c2")
            Me.dcS19_c3 = MyBase.Columns("S19_c3")
            Me.dcS19_c4 = MyBase.Columns("S19_c4")
            Me.dcS20 = MyBase.Columns("S20")
            Me.dcS21_CodFisCont = MyBase.Columns("S21_CodFisCont")
            Me.dcS21_Denom1 = MyBase.Columns("S21_Denom1")
            Me.dcS21_SoggNoRes = MyBase.Columns("S21_SoggNoRes")
            Me.dcS21_R1_UtDistr = MyBase.Columns("S21_R1_UtDistr")
            Me.dcS22_CodFisCont = MyBase.Columns("S22_CodFisCont")
            Me.dcS22_Denom1 = MyBase.Columns("S22_Denom1")
            Me.dcS22_SoggNoRes = MyBase.Columns("S22_SoggNoRes")
            Me.dcS22_R1_UtDistr = MyBase.Columns("S22_R1_UtDistr")
            Me.dcS24_c1Num = MyBase.Columns("S24_c1Num")
            Me.dcS24_c2Imp = MyBase.Columns("S24_c2Imp")
            Me.dcS24_c3Num = MyBase.Columns("S24_c3Num")
            Me.dcS24_c4Imp = MyBase.Columns("S24_c4Imp")
            Me.dcS25_c1Num = MyBase.Columns("S25_c1Num")
            Me.dcS25_c2Imp = MyBase.Columns("S25_c2Imp")
            Me.dcS25_c3Num = MyBase.Columns("S25_c3Num")
            Me.dcS25_c4Imp = MyBase.Columns("S25_c4Imp")
            Me.dcS26SpNewCostResiduo = MyBase.Columns("S26SpNewCostResiduo")
            Me.dcS27VoceBilancio = MyBase.Columns("S27VoceBilancio")
            Me.dcS27ValIni = MyBase.Columns("S27ValIni")
            Me.dcS27Incr = MyBase.Columns("S27Incr")
            Me.dcS27Decr = MyBase.Columns("S27Decr")
            Me.dcS27ValFin = MyBase.Columns("S27ValFin")
            Me.dcS28VoceBilancio = MyBase.Columns("S28VoceBilancio")
            Me.dcS28ValIni = MyBase.Columns("S28ValIni")
            Me.dcS28Incr = MyBase.Columns("S28Incr")
            Me.dcS28Decr = MyBase.Columns("S28Decr")
            Me.dcS28ValFin = MyBase.Columns("S28ValFin")
            Me.dcS29VoceBilancio = MyBase.Columns("S29VoceBilancio")
            Me.dcS29ValIni = MyBase.Columns("S29ValIni")
            Me.dcS29Incr = MyBase.Columns("S29Incr")
            Me.dcS29Decr = MyBase.Columns("S29Decr")
            Me.dcS29ValFin = MyBase.Columns("S29ValFin")
            Me.dcS30VoceBilancio = MyBase.Columns("S30VoceBilancio")
            Me.dcS30ValIni = MyBase.Columns("S30ValIni")
            Me.dcS30Incr = MyBase.Columns("S30Incr")
            Me.dcS30Decr = MyBase.Columns("S30Decr")
            Me.dcS30ValFin = MyBase.Columns("S30ValFin")
            Me.dcS31VoceBilancio = MyBase.Columns("S31VoceBilancio")
            Me.dcS31ValIni = MyBase.Columns("S31ValIni")
            Me.dcS31Incr = MyBase.Columns("S31Incr")
            Me.dcS31Decr = MyBase.Columns("S31Decr")
            Me.dcS31ValFin = MyBase.Columns("S31ValFin")
            Me.dcS32VoceBilancio = MyBase.Columns("S32VoceBilancio")
            Me.dcS32ValIni = MyBase.Columns("S32ValIni")
            Me.dcS32Incr = MyBase.Columns("S32Incr")
            Me.dcS32Decr = MyBase.Columns("S32Decr")
            Me.dcS32ValFin = MyBase.Columns("S32ValFin")
            Me.dcS33VoceBilancio = MyBase.Columns("S33VoceBilancio")
            Me.dcS33ValIni = MyBase.Columns("S33ValIni")
            Me.dcS33Incr = MyBase.Columns("S33Incr")
            Me.dcS33Decr = MyBase.Columns("S33Decr")
            Me.dcS33ValFin = MyBase.Columns("S33ValFin")
            Me.dcS34VoceBilancio = MyBase.Columns("S34VoceBilancio")
            Me.dcS34ValIni = MyBase.Columns("S34ValIni")
            Me.dcS34Incr = MyBase.Columns("S34Incr")
            Me.dcS34Decr = MyBase.Columns("S34Decr")
            Me.dcS34ValFin = MyBase.Columns("S34ValFin")
            Me.dcS35VoceBilancio = MyBase.Columns("S35VoceBilancio")
            Me.dcS35ValIni = MyBase.Columns("S35ValIni")
            Me.dcS35Incr = MyBase.Columns("S35Incr")
            Me.dcS35Decr = MyBase.Columns("S35Decr")
            Me.dcS35ValFin = MyBase.Columns("S35ValFin")
            Me.dcS36VoceBilancio = MyBase.Columns("S36VoceBilancio")
            Me.dcS36ValIni = MyBase.Columns("S36ValIni")
            Me.dcS36Incr = MyBase.Columns("S36Incr")
            Me.dcS36Decr = MyBase.Columns("S36Decr")
            Me.dcS36ValFin = MyBase.Columns("S36ValFin")
            Me.dcS40 = MyBase.Columns("S40")
            Me.dcS41CodFis = MyBase.Columns("S41CodFis")
            Me.dcS41Ritenute = MyBase.Columns("S41Ritenute")
            Me.dcS42_c1TipoContrA = MyBase.Columns("S42_c1TipoContrA")
            Me.dcS42_c2TipoContrB = MyBase.Columns("S42_c2TipoContrB")
            Me.dcS42_c3TipoContrC = MyBase.Columns("S42_c3TipoContrC")
            Me.dcS42_c4PossDoc = MyBase.Columns("S42_c4PossDoc")
            Me.dcS42_c5CompPos = MyBase.Columns("S42_c5CompPos")
            Me.dcS42_c6CompNeg = MyBase.Columns("S42_c6CompNeg")
            Me.dcS43_CodFis = MyBase.Columns("S43_CodFis")
            Me.dcS43_FisEst = MyBase.Columns("S43_FisEst")
            Me.dcS43_Denom1 = MyBase.Columns("S43_Denom1")
            Me.dcS43_CodRapp = MyBase.Columns("S43_CodRapp")
            Me.dcS44DedAceSpettante = MyBase.Columns("S44DedAceSpettante")
            Me.dcS44DedAceResPrecDich = MyBase.Columns("S44DedAceResPrecDich")
            Me.dcS44DedAceRicevuto = MyBase.Columns("S44DedAceRicevuto")
            Me.dcS44DedAceCompensato = MyBase.Columns("S44DedAceCompensato")
            Me.dcS44DedAceAttribuito = MyBase.Columns("S44DedAceAttribuito")
            Me.dcS44DedAceCeduto = MyBase.Columns("S44DedAceCeduto")
            Me.dcS44DedAceRimborso = MyBase.Columns("S44DedAceRimborso")
            Me.dcS44DedAceTraspCons = MyBase.Columns("S44DedAceTraspCons")
            Me.dcS44DedAceResiduo = MyBase.Columns("S44DedAceResiduo")
            Me.dcS44DedAceRiversato = MyBase.Columns("S44DedAceRiversato")
            Me.dcS45Incr = MyBase.Columns("S45Incr")
            Me.dcS45Decr = MyBase.Columns("S45Decr")
            Me.dcS45Rid = MyBase.Columns("S45Rid")
            Me.dcS45Diff = MyBase.Columns("S45Diff")
            Me.dcS45PatrNetto = MyBase.Columns("S45PatrNetto")
            Me.dcS45MinImp = MyBase.Columns("S45MinImp")
            Me.dcS45Rend = MyBase.Columns("S45Rend")
            Me.dcS45CodFis = MyBase.Columns("S45CodFis")
            Me.dcS45RendAttr = MyBase.Columns("S45RendAttr")
            Me.dcS45c10 = MyBase.Columns("S45c10")
            Me.dcS45RendTot = MyBase.Columns("S45RendTot")
            Me.dcS45EccCreIrap = MyBase.Columns("S45EccCreIrap")
            Me.dcS45EccAttr = MyBase.Columns("S45EccAttr")
            Me.dcS45c14 = MyBase.Columns("S45c14")
            Me.dcS46c1 = MyBase.Columns("S46c1")
            Me.dcS46c2 = MyBase.Columns("S46c2")
            Me.dcS46c3 = MyBase.Columns("S46c3")
            Me.dcS46c4 = MyBase.Columns("S46c4")
            Me.dcS46c5 = MyBase.Columns("S46c5")
            Me.dcS46c6 = MyBase.Columns("S46c6")
            Me.dcS46c7 = MyBase.Columns("S46c7")
            Me.dcS46c8 = MyBase.Columns("S46c8")
            Me.dcS46c9 = MyBase.Columns("S46c9")
            Me.dcS46c10 = MyBase.Columns("S46c10")
            Me.dcS46c11 = MyBase.Columns("S46c11")
            Me.dcS47_Abbonamento = MyBase.Columns("S47_Abbonamento")
            Me.dcS47_NumAbb = MyBase.Columns("S47_NumAbb")
            Me.dcS47_Com = MyBase.Columns("S47_Com")
            Me.dcS47_Pro = MyBase.Columns("S47_Pro")
            Me.dcS47_CodCom = MyBase.Columns("S47_CodCom")
            Me.dcS47_Frazione = MyBase.Columns("S47_Frazione")
            Me.dcS47_Cap = MyBase.Columns("S47_Cap")
            Me.dcS47_Categ = MyBase.Columns("S47_Categ")
            Me.dcS47_DataVer = MyBase.Columns("S47_DataVer")
            Me.dcS48CR_AmmCompC1 = MyBase.Columns("S48CR_AmmCompC1")
            Me.dcS48CR_AmmCompC2 = MyBase.Columns("S48CR_AmmCompC2")
            Me.dcS49CR_PerditeC1 = MyBase.Columns("S49CR_PerditeC1")
            Me.dcS49CR_PerditeC2 = MyBase.Columns("S49CR_PerditeC2")
            Me.dcS50CR_DifferC2 = MyBase.Columns("S50CR_DifferC2")
            Me.dcS51CR_SvalC1 = MyBase.Columns("S51CR_SvalC1")
            Me.dcS51CR_SvalC2 = MyBase.Columns("S51CR_SvalC2")
            Me.dcS52CR_RisFinC1 = MyBase.Columns("S52CR_RisFinC1")
            Me.dcS52CR_RisFinC2 = MyBase.Columns("S52CR_RisFinC2")
            Me.dcS53CR_ValoreC1 = MyBase.Columns("S53CR_ValoreC1")
            Me.dcS53CR_ValoreC2 = MyBase.Columns("S53CR_ValoreC2")
            Me.dcS54_c1Immobili = MyBase.Columns("S54_c1Immobili")
            Me.dcS54_c2Immobili = MyBase.Columns("S54_c2Immobili")
            Me.dcS55_c1AttiImmat = MyBase.Columns("S55_c1AttiImmat")
            Me.dcS55_c2AttiImmat = MyBase.Columns("S55_c2AttiImmat")
            Me.dcS56_c1AltreAtt = MyBase.Columns("S56_c1AltreAtt")
            Me.dcS56_c2AltreAtt = MyBase.Columns("S56_c2AltreAtt")
            Me.dcS57_c1Partec = MyBase.Columns("S57_c1Partec")
            Me.dcS57_c2Partec = MyBase.Columns("S57_c2Partec")
            Me.dcS58_c1AltreAttFin = MyBase.Columns("S58_c1AltreAttFin")
            Me.dcS58_c2AltreAttFin = MyBase.Columns("S58_c2AltreAttFin")
            Me.dcS59_c1ImpDiff = MyBase.Columns("S59_c1ImpDiff")
            Me.dcS59_c2ImpDiff = MyBase.Columns("S59_c2ImpDiff")
            Me.dcS60_c1InvImm = MyBase.Columns("S60_c1InvImm")
            Me.dcS60_c2InvImm = MyBase.Columns("S60_c2InvImm")
            Me.dcS61_c1Rim = MyBase.Columns("S61_c1Rim")
            Me.dcS61_c2Rim = MyBase.Columns("S61_c2Rim")
            Me.dcS62_c1Crediti = MyBase.Columns("S62_c1Crediti")
            Me.dcS62_c2Crediti = MyBase.Columns("S62_c2Crediti")
            Me.dcS63_c1AttFin = MyBase.Columns("S63_c1AttFin")
            Me.dcS63_c2AttFin = MyBase.Columns("S63_c2AttFin")
            Me.dcS64_c1FondiLiq = MyBase.Columns("S64_c1FondiLiq")
            Me.dcS64_c2FondiLiq = MyBase.Columns("S64_c2FondiLiq")
            Me.dcS65_c1LavCorso = MyBase.Columns("S65_c1LavCorso")
            Me.dcS65_c2LavCorso = MyBase.Columns("S65_c2LavCorso")
            Me.dcS66_c1CapSociale = MyBase.Columns("S66_c1CapSociale")
            Me.dcS66_c2CapSociale = MyBase.Columns("S66_c2CapSociale")
            Me.dcS66_c3CapSociale = MyBase.Columns("S66_c3CapSociale")
            Me.dcS66_c4CapSociale = MyBase.Columns("S66_c4CapSociale")
            Me.dcS67_c1Riserve = MyBase.Columns("S67_c1Riserve")
            Me.dcS67_c2Riserve = MyBase.Columns("S67_c2Riserve")
            Me.dcS68_c1UtiliEsPrec = MyBase.Columns("S68_c1UtiliEsPrec")
            Me.dcS68_c2UtiliEsPrec = MyBase.Columns("S68_c2UtiliEsPrec")
            Me.dcS69_c1UtiliEs = MyBase.Columns("S69_c1UtiliEs")
            Me.dcS69_c2UtiliEs = MyBase.Columns("S69_c2UtiliEs")
            Me.dcS70_c1FinObblig = MyBase.Columns("S70_c1FinObblig")
            Me.dcS70_c2FinObblig = MyBase.Columns("S70_c2FinObblig")
            Me.dcS71_c1Banche = MyBase.Columns("S71_c1Banche")
            Me.dcS71_c2Banche = MyBase.Columns("S71_c2Banche")
            Me.dcS72_c1AltrePass = MyBase.Columns("S72_c1AltrePass")
            Me.dcS72_c2AltrePass = MyBase.Columns("S72_c2AltrePass")
            Me.dcS73_c1ImpDiff = MyBase.Columns("S73_c1ImpDiff")
            Me.dcS73_c2ImpDiff = MyBase.Columns("S73_c2ImpDiff")
            Me.dcS74_c1Fondi = MyBase.Columns("S74_c1Fondi")
            Me.dcS74_c2Fondi = MyBase.Columns("S74_c2Fondi")
            Me.dcS74_c3Fondi = MyBase.Columns("S74_c3Fondi")
            Me.dcS74_c4Fondi = MyBase.Columns("S74_c4Fondi")
            Me.dcS75_c1Debiti = MyBase.Columns("S75_c1Debiti")
            Me.dcS75_c2Debiti = MyBase.Columns("S75_c2Debiti")
            Me.dcS76_c1Finanz = MyBase.Columns("S76_c1Finanz")
            Me.dcS76_c2Finanz = MyBase.Columns("S76_c2Finanz")
            Me.dcS77_c1Anticipi = MyBase.Columns("S77_c1Anticipi")
            Me.dcS77_c2Anticipi = MyBase.Columns("S77_c2Anticipi")
            Me.dcS78_c1Passivita = MyBase.Columns("S78_c1Passivita")
            Me.dcS78_c2Passivita = MyBase.Columns("S78_c2Passivita")
            Me.dcS79Ricavi = MyBase.Columns("S79Ricavi")
            Me.dcS80AltriRic = MyBase.Columns("S80AltriRic")
            Me.dcS81VarRimanenze = MyBase.Columns("S81VarRimanenze")
            Me.dcS82MateriePrime = MyBase.Columns("S82MateriePrime")
            Me.dcS83CostiDip = MyBase.Columns("S83CostiDip")
            Me.dcS84SvalAmm = MyBase.Columns("S84SvalAmm")
            Me.dcS85AltriCosti = MyBase.Columns("S85AltriCosti")
            Me.dcS86CostiTot = MyBase.Columns("S86CostiTot")
            Me.dcS87RisGestOp = MyBase.Columns("S87RisGestOp")
            Me.dcS88RicaviDest = MyBase.Columns("S88RicaviDest")
            Me.dcS89CostiDest = MyBase.Columns("S89CostiDest")
            Me.dcS90UtLordo = MyBase.Columns("S90UtLordo")
            Me.dcS91AltriRicDest = MyBase.Columns("S91AltriRicDest")
            Me.dcS92CostiDistrib = MyBase.Columns("S92CostiDistrib")
            Me.dcS93CostiAmm = MyBase.Columns("S93CostiAmm")
            Me.dcS94AltriCostiOp = MyBase.Columns("S94AltriCostiOp")
            Me.dcS95RisGestOp = MyBase.Columns("S95RisGestOp")
            Me.dcS96ProvFinanz = MyBase.Columns("S96ProvFinanz")
            Me.dcS97ImmImmat = MyBase.Columns("S97ImmImmat")
            Me.dcS98_c1FdoAmmort = MyBase.Columns("S98_c1FdoAmmort")
            Me.dcS98_c2ImmMat = MyBase.Columns("S98_c2ImmMat")
            Me.dcS99ImmFin = MyBase.Columns("S99ImmFin")
            Me.dcS100Rimanenze = MyBase.Columns("S100Rimanenze")
            Me.dcS101CrClienti = MyBase.Columns("S101CrClienti")
            Me.dcS102AltriCred = MyBase.Columns("S102AltriCred")
            Me.dcS103AttFinNoImm = MyBase.Columns("S103AttFinNoImm")
            Me.dcS104DispLiq = MyBase.Columns("S104DispLiq")
            Me.dcS105RatRiscAtt = MyBase.Columns("S105RatRiscAtt")
            Me.dcS106TotAttivo = MyBase.Columns("S106TotAttivo")
            Me.dcS107PN = MyBase.Columns("S107PN")
            Me.dcS108FdoRisc = MyBase.Columns("S108FdoRisc")
            Me.dcS109TFR = MyBase.Columns("S109TFR")
            Me.dcS110DebEntro12 = MyBase.Columns("S110DebEntro12")
            Me.dcS111DebOltre12 = MyBase.Columns("S111DebOltre12")
            Me.dcS112DebFor = MyBase.Columns("S112DebFor")
            Me.dcS113AltriDeb = MyBase.Columns("S113AltriDeb")
            Me.dcS114RatRiscPass = MyBase.Columns("S114RatRiscPass")
            Me.dcS115TotPassivo = MyBase.Columns("S115TotPassivo")
            Me.dcS116Ric = MyBase.Columns("S116Ric")
            Me.dcS117_c1CostiDip = MyBase.Columns("S117_c1CostiDip")
            Me.dcS117_c2Costi = MyBase.Columns("S117_c2Costi")
            Me.dcS118_c1NumAtti = MyBase.Columns("S118_c1NumAtti")
            Me.dcS118_c2Minusv = MyBase.Columns("S118_c2Minusv")
            Me.dcS119_c1NumAtti = MyBase.Columns("S119_c1NumAtti")
            Me.dcS119_c2Minusv = MyBase.Columns("S119_c2Minusv")
            Me.dcS119_c3NumAtti = MyBase.Columns("S119_c3NumAtti")
            Me.dcS119_c4Minusv = MyBase.Columns("S119_c4Minusv")
            Me.dcS119_c5Dividendi = MyBase.Columns("S119_c5Dividendi")
            Me.dcS120VarCritVal = MyBase.Columns("S120VarCritVal")
            Me.dcS121CodFis = MyBase.Columns("S121CodFis")
            Me.dcS121IdEst = MyBase.Columns("S121IdEst")
            Me.dcS121InvDiretto = MyBase.Columns("S121InvDiretto")
            Me.dcS121TipoStartUp = MyBase.Columns("S121TipoStartUp")
            Me.dcS121Trasparenza = MyBase.Columns("S121Trasparenza")
            Me.dcS121Investimento = MyBase.Columns("S121Investimento")
            Me.dcS121Detrazione = MyBase.Columns("S121Detrazione")
            Me.dcS122CodFis = MyBase.Columns("S122CodFis")
            Me.dcS122IdEst = MyBase.Columns("S122IdEst")
            Me.dcS122InvDiretto = MyBase.Columns("S122InvDiretto")
            Me.dcS122TipoStartUp = MyBase.Columns("S122TipoStartUp")
            Me.dcS122Trasparenza = MyBase.Columns("S122Trasparenza")
            Me.dcS122Investimento = MyBase.Columns("S122Investimento")
            Me.dcS122Detrazione = MyBase.Columns("S122Detrazione")
            Me.dcS123CodFis = MyBase.Columns("S123CodFis")
            Me.dcS123IdEst = MyBase.Columns("S123IdEst")
            Me.dcS123InvDiretto = MyBase.Columns("S123InvDiretto")
            Me.dcS123TipoStartUp = MyBase.Columns("S123TipoStartUp")
            Me.dcS123Trasparenza = MyBase.Columns("S123Trasparenza")
            Me.dcS123Investimento = MyBase.Columns("S123Investimento")
            Me.dcS123Detrazione = MyBase.Columns("S123Detrazione")
            Me.dcS124 = MyBase.Columns("S124")
            Me.dcS130CodZFU = MyBase.Columns("S130CodZFU")
            Me.dcS130PerImp = MyBase.Columns("S130PerImp")
            Me.dcS130Dip = MyBase.Columns("S130Dip")
            Me.dcS130ReddZFU = MyBase.Columns("S130ReddZFU")
            Me.dcS130ReddFruito = MyBase.Columns("S130ReddFruito")
            Me.dcS130CodFis = MyBase.Columns("S130CodFis")
            Me.dcS131CodZFU = MyBase.Columns("S131CodZFU")
            Me.dcS131PerImp = MyBase.Columns("S131PerImp")
            Me.dcS131Dip = MyBase.Columns("S131Dip")
            Me.dcS131ReddZFU = MyBase.Columns("S131ReddZFU")
            Me.dcS131ReddFruito = MyBase.Columns("S131ReddFruito")
            Me.dcS131CodFis = MyBase.Columns("S131CodFis")
            Me.dcS132CodZFU = MyBase.Columns("S132CodZFU")
            Me.dcS132PerImp = MyBase.Columns("S132PerImp")
            Me.dcS132Dip = MyBase.Columns("S132Dip")
            Me.dcS132ReddZFU = MyBase.Columns("S132ReddZFU")
            Me.dcS132ReddFruito = MyBase.Columns("S132ReddFruito")
            Me.dcS132CodFis = MyBase.Columns("S132CodFis")
            Me.dcS133CodZFU = MyBase.Columns("S133CodZFU")
            Me.dcS133PerImp = MyBase.Columns("S133PerImp")
            Me.dcS133Dip = MyBase.Columns("S133Dip")
            Me.dcS133ReddZFU = MyBase.Columns("S133ReddZFU")
            Me.dcS133ReddFruito = MyBase.Columns("S133ReddFruito")
            Me.dcS133CodFis = MyBase.Columns("S133CodFis")
            Me.dcS134ReddEsRF_Z = MyBase.Columns("S134ReddEsRF_Z")
            Me.dcS134ReddEsRG_Z = MyBase.Columns("S134ReddEsRG_Z")
            Me.dcS134ReddEsRH_Z = MyBase.Columns("S134ReddEsRH_Z")
            Me.dcS134ReddEsRE_Z = MyBase.Columns("S134ReddEsRE_Z")
            Me.dcS134PerdRF_Z = MyBase.Columns("S134PerdRF_Z")
            Me.dcS134PerdRG_Z = MyBase.Columns("S134PerdRG_Z")
            Me.dcS134PerdRH_Z = MyBase.Columns("S134PerdRH_Z")
            Me.dcS134PerdRE = MyBase.Columns("S134PerdRE")
            Me.dcS134PerdRHDiCuiIll_Z = MyBase.Columns("S134PerdRHDiCuiIll_Z")
            Me.dcS135_Ent_A = MyBase.Columns("S135_Ent_A")
            Me.dcS135_Ent_B = MyBase.Columns("S135_Ent_B")
            Me.dcS135_Ent_C = MyBase.Columns("S135_Ent_C")
            Me.dcS135_Ent_D = MyBase.Columns("S135_Ent_D")
            Me.dcS135_Ent_E = MyBase.Columns("S135_Ent_E")
            Me.dcS135_Cont_A = MyBase.Columns("S135_Cont_A")
            Me.dcS135_Cont_B = MyBase.Columns("S135_Cont_B")
            Me.dcS135_c1 = MyBase.Columns("S135_c1")
            Me.dcS135_c2 = MyBase.Columns("S135_c2")
            Me.dcS135_c3_ComLeg = MyBase.Columns("S135_c3_ComLeg")
            Me.dcS135_c3_ProLeg = MyBase.Columns("S135_c3_ProLeg")
            Me.dcS135_c3_IndLeg = MyBase.Columns("S135_c3_IndLeg")
            Me.dcS135_c4 = MyBase.Columns("S135_c4")
            Me.dcS135_c5 = MyBase.Columns("S135_c5")
            Me.dcS135_c6 = MyBase.Columns("S135_c6")
            Me.dcS135_c7_ComLeg = MyBase.Columns("S135_c7_ComLeg")
            Me.dcS135_c7_ProLeg = MyBase.Columns("S135_c7_ProLeg")
            Me.dcS135_c7_IndLeg = MyBase.Columns("S135_c7_IndLeg")
            Me.dcS135_c8 = MyBase.Columns("S135_c8")
            Me.dcS135_c9 = MyBase.Columns("S135_c9")
            Me.dcS136 = MyBase.Columns("S136")
            Me.dcS401CodAiuto = MyBase.Columns("S401CodAiuto")
            Me.dcS401Quadro = MyBase.Columns("S401Quadro")
            Me.dcS401TipoNorma = MyBase.Columns("S401TipoNorma")
            Me.dcS401Anno = MyBase.Columns("S401Anno")
            Me.dcS401Numero = MyBase.Columns("S401Numero")
            Me.dcS401Articolo = MyBase.Columns("S401Articolo")
            Me.dcS401Estensione = MyBase.Columns("S401Estensione")
            Me.dcS401Comma_Num = MyBase.Columns("S401Comma_Num")
            Me.dcS401Comma_Est = MyBase.Columns("S401Comma_Est")
            Me.dcS401Comma_Let = MyBase.Columns("S401Comma_Let")
            Me.dcS401CodCar = MyBase.Columns("S401CodCar")
            Me.dcS401CodForGiu = MyBase.Columns("S401CodForGiu")
            Me.dcS401DimImpresa = MyBase.Columns("S401DimImpresa")
            Me.dcS401CodAtt = MyBase.Columns("S401CodAtt")
            Me.dcS401Settore = MyBase.Columns("S401Settore")
            Me.dcS401TipoSIEG = MyBase.Columns("S401TipoSIEG")
            Me.dcS401Importo = MyBase.Columns("S401Importo")
            Me.dcS401DataIni = MyBase.Columns("S401DataIni")
            Me.dcS401DataFin = MyBase.Columns("S401DataFin")
            Me.dcS401CodRegProg = MyBase.Columns("S401CodRegProg")
            Me.dcS401CodCom = MyBase.Columns("S401CodCom")
            Me.dcS401Obbiettivo = MyBase.Columns("S401Obbiettivo")
            Me.dcS401TipologiaCosti = MyBase.Columns("S401TipologiaCosti")
            Me.dcS401CostiAgev = MyBase.Columns("S401CostiAgev")
            Me.dcS401IntAiuto = MyBase.Columns("S401IntAiuto")
            Me.dcS401ImpAiutoSpet = MyBase.Columns("S401ImpAiutoSpet")
            Me.dcS402Ass_ImprUnica = MyBase.Columns("S402Ass_ImprUnica")
            Me.dcS402ParIva1 = MyBase.Columns("S402ParIva1")
            Me.dcS402ParIva2 = MyBase.Columns("S402ParIva2")
            Me.dcS402ParIva3 = MyBase.Columns("S402ParIva3")
            Me.dcS402ParIva4 = MyBase.Columns("S402ParIva4")
            Me.dcS402ParIva5 = MyBase.Columns("S402ParIva5")
            Me.dcS402ParIva6 = MyBase.Columns("S402ParIva6")
            Me.dcS410Codice = MyBase.Columns("S410Codice")
            Me.dcS410Importo = MyBase.Columns("S410Importo")
            Me.dcS411c1 = MyBase.Columns("S411c1")
            Me.dcS411c2 = MyBase.Columns("S411c2")
            Me.dcS411c3 = MyBase.Columns("S411c3")
            Me.dcS411 = MyBase.Columns("S411")
            Me.dcS490 = MyBase.Columns("S490")
            Me.dcS493c1 = MyBase.Columns("S493c1")
            Me.dcS493c2 = MyBase.Columns("S493c2")
            Me.dcS493c3 = MyBase.Columns("S493c3")
            Me.dcS530Beni = MyBase.Columns("S530Beni")
            Me.dcS530Personale = MyBase.Columns("S530Personale")
            Me.dcS530Ammortamenti = MyBase.Columns("S530Ammortamenti")
            Me.dcS530AltriCosti = MyBase.Columns("S530AltriCosti")
            Me.dcS530CostiExtra = MyBase.Columns("S530CostiExtra")
            Me.dcS530CodFisForn = MyBase.Columns("S530CodFisForn")
            Me.dcS530Comma10b = MyBase.Columns("S530Comma10b")
            Me.dcS531Beni = MyBase.Columns("S531Beni")
            Me.dcS531Personale = MyBase.Columns("S531Personale")
            Me.dcS531Ammortamenti = MyBase.Columns("S531Ammortamenti")
            Me.dcS531AltriCosti = MyBase.Columns("S531AltriCosti")
            Me.dcS531CostiExtra = MyBase.Columns("S531CostiExtra")
            Me.dcS531CodFisForn = MyBase.Columns("S531CodFisForn")
            Me.dcS531Comma10b = MyBase.Columns("S531Comma10b")
            Me.dcS532Beni = MyBase.Columns("S532Beni")
            Me.dcS532Personale = MyBase.Columns("S532Personale")
            Me.dcS532Ammortamenti = MyBase.Columns("S532Ammortamenti")
            Me.dcS532AltriCosti = MyBase.Columns("S532AltriCosti")
            Me.dcS532CostiExtra = MyBase.Columns("S532CostiExtra")
            Me.dcS532CodFisForn = MyBase.Columns("S532CodFisForn")
            Me.dcS532Comma10b = MyBase.Columns("S532Comma10b")
            Me.dcS491CodZES = MyBase.Columns("S491CodZES")
            Me.dcS491PerImp = MyBase.Columns("S491PerImp")
            Me.dcS491Reddito = MyBase.Columns("S491Reddito")
            Me.dcS492CodZES = MyBase.Columns("S492CodZES")
            Me.dcS492PerImp = MyBase.Columns("S492PerImp")
            Me.dcS492Reddito = MyBase.Columns("S492Reddito")
            Me.dcS44DedAceCredDaRest = MyBase.Columns("S44DedAceCredDaRest")
            Me.dcS45RecACEInn = MyBase.Columns("S45RecACEInn")
            Me.dcS45ParIva = MyBase.Columns("S45ParIva")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            Me.dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")
        End Sub
        
    End Class
    
End Class

Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_184Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_184 As _750_184DataTable
        
        Public ReadOnly Property S2c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S2c4Column), Me.dt750_184.S2c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S3c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S3c1Column), Me.dt750_184.S3c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S3c1Column), value, Me.dt750_184.S3c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S3c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S3c1Column), Me.dt750_184.S3c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S3c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S3c2Column), Me.dt750_184.S3c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S3c2Column), value, Me.dt750_184.S3c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S3c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S3c2Column), Me.dt750_184.S3c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S3c3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S3c3Column), Me.dt750_184.S3c3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S3c3Column), value, Me.dt750_184.S3c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S3c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S3c3Column), Me.dt750_184.S3c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S3c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S3c4Column), Me.dt750_184.S3c4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S3c4Column), value, Me.dt750_184.S3c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S3c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S3c4Column), Me.dt750_184.S3c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S4c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S4c1Column), Me.dt750_184.S4c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S4c1Column), value, Me.dt750_184.S4c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S4c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S4c1Column), Me.dt750_184.S4c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S4c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S4c2Column), Me.dt750_184.S4c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S4c2Column), value, Me.dt750_184.S4c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S4c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S4c2Column), Me.dt750_184.S4c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S4c3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S4c3Column), Me.dt750_184.S4c3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S4c3Column), value, Me.dt750_184.S4c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S4c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S4c3Column), Me.dt750_184.S4c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S4c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S4c4Column), Me.dt750_184.S4c4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S4c4Column), value, Me.dt750_184.S4c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S4c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S4c4Column), Me.dt750_184.S4c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S5PerdLim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S5PerdLimColumn), Me.dt750_184.S5PerdLimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S5PerdLimColumn), value, Me.dt750_184.S5PerdLimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S5PerdLim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S5PerdLimColumn), Me.dt750_184.S5PerdLimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S6PerdPiena() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S6PerdPienaColumn), Me.dt750_184.S6PerdPienaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S6PerdPienaColumn), value, Me.dt750_184.S6PerdPienaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S6PerdPiena(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S6PerdPienaColumn), Me.dt750_184.S6PerdPienaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S7PlusvRat_c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S7PlusvRat_c1Column), Me.dt750_184.S7PlusvRat_c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S7PlusvRat_c1Column), value, Me.dt750_184.S7PlusvRat_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S7PlusvRat_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S7PlusvRat_c1Column), Me.dt750_184.S7PlusvRat_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S7PlusvRat_c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S7PlusvRat_c2Column), Me.dt750_184.S7PlusvRat_c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S7PlusvRat_c2Column), value, Me.dt750_184.S7PlusvRat_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S7PlusvRat_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S7PlusvRat_c2Column), Me.dt750_184.S7PlusvRat_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S8QuotaPlusv_c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S8QuotaPlusv_c1Column), Me.dt750_184.S8QuotaPlusv_c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S8QuotaPlusv_c1Column), value, Me.dt750_184.S8QuotaPlusv_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S8QuotaPlusv_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S8QuotaPlusv_c1Column), Me.dt750_184.S8QuotaPlusv_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S8QuotaPlusv_c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S8QuotaPlusv_c2Column), Me.dt750_184.S8QuotaPlusv_c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S8QuotaPlusv_c2Column), value, Me.dt750_184.S8QuotaPlusv_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S8QuotaPlusv_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S8QuotaPlusv_c2Column), Me.dt750_184.S8QuotaPlusv_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S9ContrRat_c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S9ContrRat_c1Column), Me.dt750_184.S9ContrRat_c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S9ContrRat_c1Column), value, Me.dt750_184.S9ContrRat_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S9ContrRat_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S9ContrRat_c1Column), Me.dt750_184.S9ContrRat_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S10QuotaContr_c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S10QuotaContr_c2Column), Me.dt750_184.S10QuotaContr_c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S10QuotaContr_c2Column), value, Me.dt750_184.S10QuotaContr_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S10QuotaContr_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S10QuotaContr_c2Column), Me.dt750_184.S10QuotaContr_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S11_Impegno() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S11_ImpegnoColumn), Me.dt750_184.S11_ImpegnoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S11_ImpegnoColumn), value, Me.dt750_184.S11_ImpegnoColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_Esclusione() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S11_EsclusioneColumn), Me.dt750_184.S11_EsclusioneColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S11_EsclusioneColumn), value, Me.dt750_184.S11_EsclusioneColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_CausaDisap() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S11_CausaDisapColumn), Me.dt750_184.S11_CausaDisapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S11_CausaDisapColumn), value, Me.dt750_184.S11_CausaDisapColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_SocNonOp() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S11_SocNonOpColumn), Me.dt750_184.S11_SocNonOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S11_SocNonOpColumn), value, Me.dt750_184.S11_SocNonOpColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_Irap() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S11_IrapColumn), Me.dt750_184.S11_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S11_IrapColumn), value, Me.dt750_184.S11_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_IVA() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S11_IVAColumn), Me.dt750_184.S11_IVAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S11_IVAColumn), value, Me.dt750_184.S11_IVAColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_CasiPar() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S11_CasiParColumn), Me.dt750_184.S11_CasiParColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S11_CasiParColumn), value, Me.dt750_184.S11_CasiParColumn.ColumnName)
            End Set
        End Property
        
        Public Property S12_c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S12_c1Column), Me.dt750_184.S12_c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S12_c1Column), value, Me.dt750_184.S12_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S12_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S12_c1Column), Me.dt750_184.S12_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S12_c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S12_c4Column), Me.dt750_184.S12_c4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S12_c4Column), value, Me.dt750_184.S12_c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S12_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S12_c4Column), Me.dt750_184.S12_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_184
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
	
    Partial Public Class _750_184Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
		
		Public ReadOnly Property S22_R1_UtDistr(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S22_R1_UtDistrColumn), Me.dt750_184.S22_R1_UtDistrColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S24_c1Num() As Short
			Get
				Return MyBase.GetFieldShort(Me(Me.dt750_184.S24_c1NumColumn), Me.dt750_184.S24_c1NumColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S24_c1NumColumn), value, Me.dt750_184.S24_c1NumColumn.ColumnName)
			End Set
		End Property
		
		Public Property S24_c2Imp() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S24_c2ImpColumn), Me.dt750_184.S24_c2ImpColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S24_c2ImpColumn), value, Me.dt750_184.S24_c2ImpColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S24_c2Imp(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S24_c2ImpColumn), Me.dt750_184.S24_c2ImpColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S24_c3Num() As Short
			Get
				Return MyBase.GetFieldShort(Me(Me.dt750_184.S24_c3NumColumn), Me.dt750_184.S24_c3NumColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S24_c3NumColumn), value, Me.dt750_184.S24_c3NumColumn.ColumnName)
			End Set
		End Property
		
		Public Property S24_c4Imp() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S24_c4ImpColumn), Me.dt750_184.S24_c4ImpColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S24_c4ImpColumn), value, Me.dt750_184.S24_c4ImpColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S24_c4Imp(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S24_c4ImpColumn), Me.dt750_184.S24_c4ImpColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S25_c1Num() As Short
			Get
				Return MyBase.GetFieldShort(Me(Me.dt750_184.S25_c1NumColumn), Me.dt750_184.S25_c1NumColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S25_c1NumColumn), value, Me.dt750_184.S25_c1NumColumn.ColumnName)
			End Set
		End Property
		
		Public Property S25_c2Imp() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S25_c2ImpColumn), Me.dt750_184.S25_c2ImpColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S25_c2ImpColumn), value, Me.dt750_184.S25_c2ImpColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S25_c2Imp(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S25_c2ImpColumn), Me.dt750_184.S25_c2ImpColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S25_c3Num() As Short
			Get
				Return MyBase.GetFieldShort(Me(Me.dt750_184.S25_c3NumColumn), Me.dt750_184.S25_c3NumColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S25_c3NumColumn), value, Me.dt750_184.S25_c3NumColumn.ColumnName)
			End Set
		End Property
		
		Public Property S25_c4Imp() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S25_c4ImpColumn), Me.dt750_184.S25_c4ImpColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S25_c4ImpColumn), value, Me.dt750_184.S25_c4ImpColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S25_c4Imp(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S25_c4ImpColumn), Me.dt750_184.S25_c4ImpColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S26SpNewCostResiduo() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S26SpNewCostResiduoColumn), Me.dt750_184.S26SpNewCostResiduoColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S26SpNewCostResiduoColumn), value, Me.dt750_184.S26SpNewCostResiduoColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S26SpNewCostResiduo(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S26SpNewCostResiduoColumn), Me.dt750_184.S26SpNewCostResiduoColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S27VoceBilancio() As String
			Get
				Return MyBase.GetFieldString(Me(Me.dt750_184.S27VoceBilancioColumn), Me.dt750_184.S27VoceBilancioColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S27VoceBilancioColumn), value, Me.dt750_184.S27VoceBilancioColumn.ColumnName)
			End Set
		End Property
		
		Public Property S27ValIni() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S27ValIniColumn), Me.dt750_184.S27ValIniColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S27ValIniColumn), value, Me.dt750_184.S27ValIniColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S27ValIni(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S27ValIniColumn), Me.dt750_184.S27ValIniColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S27Incr() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S27IncrColumn), Me.dt750_184.S27IncrColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S27IncrColumn), value, Me.dt750_184.S27IncrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S27Incr(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S27IncrColumn), Me.dt750_184.S27IncrColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S27Decr() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S27DecrColumn), Me.dt750_184.S27DecrColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S27DecrColumn), value, Me.dt750_184.S27DecrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S27Decr(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S27DecrColumn), Me.dt750_184.S27DecrColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S27ValFin() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S27ValFinColumn), Me.dt750_184.S27ValFinColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S27ValFinColumn), value, Me.dt750_184.S27ValFinColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S27ValFin(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S27ValFinColumn), Me.dt750_184.S27ValFinColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S28VoceBilancio() As String
			Get
				Return MyBase.GetFieldString(Me(Me.dt750_184.S28VoceBilancioColumn), Me.dt750_184.S28VoceBilancioColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S28VoceBilancioColumn), value, Me.dt750_184.S28VoceBilancioColumn.ColumnName)
			End Set
		End Property
		
		Public Property S28ValIni() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S28ValIniColumn), Me.dt750_184.S28ValIniColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S28ValIniColumn), value, Me.dt750_184.S28ValIniColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S28ValIni(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S28ValIniColumn), Me.dt750_184.S28ValIniColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S28Incr() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S28IncrColumn), Me.dt750_184.S28IncrColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S28IncrColumn), value, Me.dt750_184.S28IncrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S28Incr(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S28IncrColumn), Me.dt750_184.S28IncrColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S28Decr() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S28DecrColumn), Me.dt750_184.S28DecrColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S28DecrColumn), value, Me.dt750_184.S28DecrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S28Decr(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S28DecrColumn), Me.dt750_184.S28DecrColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S28ValFin() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S28ValFinColumn), Me.dt750_184.S28ValFinColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S28ValFinColumn), value, Me.dt750_184.S28ValFinColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S28ValFin(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S28ValFinColumn), Me.dt750_184.S28ValFinColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S29VoceBilancio() As String
			Get
				Return MyBase.GetFieldString(Me(Me.dt750_184.S29VoceBilancioColumn), Me.dt750_184.S29VoceBilancioColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S29VoceBilancioColumn), value, Me.dt750_184.S29VoceBilancioColumn.ColumnName)
			End Set
		End Property
		
		Public Property S29ValIni() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S29ValIniColumn), Me.dt750_184.S29ValIniColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S29ValIniColumn), value, Me.dt750_184.S29ValIniColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S29ValIni(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S29ValIniColumn), Me.dt750_184.S29ValIniColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S29Incr() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S29IncrColumn), Me.dt750_184.S29IncrColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S29IncrColumn), value, Me.dt750_184.S29IncrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S29Incr(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S29IncrColumn), Me.dt750_184.S29IncrColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S29Decr() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S29DecrColumn), Me.dt750_184.S29DecrColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S29DecrColumn), value, Me.dt750_184.S29DecrColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S29Decr(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S29DecrColumn), Me.dt750_184.S29DecrColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S29ValFin() As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S29ValFinColumn), Me.dt750_184.S29ValFinColumn.ColumnName, false)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S29ValFinColumn), value, Me.dt750_184.S29ValFinColumn.ColumnName)
			End Set
		End Property
		
		Public ReadOnly Property S29ValFin(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(Me(Me.dt750_184.S29ValFinColumn), Me.dt750_184.S29ValFinColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property S30VoceBilancio() As String
			Get
				Return MyBase.GetFieldString(Me(Me.dt750_184.S30VoceBilancioColumn), Me.dt750_184.S30VoceBilancioColumn.ColumnName)
			End Get
			Set
				MyBase.SetField(Me(Me.dt750_184.S30VoceBilancioColumn), value, Me.dt750_184.S30VoceBilancioColumn.ColumnName)
			End Set
		End Property
		
	End Class
	
End Class

Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_184Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property S64_c2FondiLiq() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S64_c2FondiLiqColumn), Me.dt750_184.S64_c2FondiLiqColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S64_c2FondiLiqColumn), value, Me.dt750_184.S64_c2FondiLiqColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S64_c2FondiLiq(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S64_c2FondiLiqColumn), Me.dt750_184.S64_c2FondiLiqColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S65_c1LavCorso() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S65_c1LavCorsoColumn), Me.dt750_184.S65_c1LavCorsoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S65_c1LavCorsoColumn), value, Me.dt750_184.S65_c1LavCorsoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S65_c1LavCorso(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S65_c1LavCorsoColumn), Me.dt750_184.S65_c1LavCorsoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S65_c2LavCorso() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S65_c2LavCorsoColumn), Me.dt750_184.S65_c2LavCorsoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S65_c2LavCorsoColumn), value, Me.dt750_184.S65_c2LavCorsoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S65_c2LavCorso(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S65_c2LavCorsoColumn), Me.dt750_184.S65_c2LavCorsoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S66_c1CapSociale() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S66_c1CapSocialeColumn), Me.dt750_184.S66_c1CapSocialeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S66_c1CapSocialeColumn), value, Me.dt750_184.S66_c1CapSocialeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S66_c1CapSociale(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S66_c1CapSocialeColumn), Me.dt750_184.S66_c1CapSocialeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S66_c2CapSociale() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S66_c2CapSocialeColumn), Me.dt750_184.S66_c2CapSocialeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S66_c2CapSocialeColumn), value, Me.dt750_184.S66_c2CapSocialeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S66_c2CapSociale(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S66_c2CapSocialeColumn), Me.dt750_184.S66_c2CapSocialeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S66_c3CapSociale() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S66_c3CapSocialeColumn), Me.dt750_184.S66_c3CapSocialeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S66_c3CapSocialeColumn), value, Me.dt750_184.S66_c3CapSocialeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S66_c3CapSociale(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S66_c3CapSocialeColumn), Me.dt750_184.S66_c3CapSocialeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S66_c4CapSociale() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S66_c4CapSocialeColumn), Me.dt750_184.S66_c4CapSocialeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S66_c4CapSocialeColumn), value, Me.dt750_184.S66_c4CapSocialeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S66_c4CapSociale(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S66_c4CapSocialeColumn), Me.dt750_184.S66_c4CapSocialeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S67_c1Riserve() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S67_c1RiserveColumn), Me.dt750_184.S67_c1RiserveColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S67_c1RiserveColumn), value, Me.dt750_184.S67_c1RiserveColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S67_c1Riserve(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S67_c1RiserveColumn), Me.dt750_184.S67_c1RiserveColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S67_c2Riserve() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S67_c2RiserveColumn), Me.dt750_184.S67_c2RiserveColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S67_c2RiserveColumn), value, Me.dt750_184.S67_c2RiserveColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S67_c2Riserve(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S67_c2RiserveColumn), Me.dt750_184.S67_c2RiserveColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S68_c1UtiliEsPrec() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S68_c1UtiliEsPrecColumn), Me.dt750_184.S68_c1UtiliEsPrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S68_c1UtiliEsPrecColumn), value, Me.dt750_184.S68_c1UtiliEsPrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S68_c1UtiliEsPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S68_c1UtiliEsPrecColumn), Me.dt750_184.S68_c1UtiliEsPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S68_c2UtiliEsPrec() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S68_c2UtiliEsPrecColumn), Me.dt750_184.S68_c2UtiliEsPrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S68_c2UtiliEsPrecColumn), value, Me.dt750_184.S68_c2UtiliEsPrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S68_c2UtiliEsPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S68_c2UtiliEsPrecColumn), Me.dt750_184.S68_c2UtiliEsPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S69_c1UtiliEs() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S69_c1UtiliEsColumn), Me.dt750_184.S69_c1UtiliEsColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S69_c1UtiliEsColumn), value, Me.dt750_184.S69_c1UtiliEsColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S69_c1UtiliEs(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S69_c1UtiliEsColumn), Me.dt750_184.S69_c1UtiliEsColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S69_c2UtiliEs() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S69_c2UtiliEsColumn), Me.dt750_184.S69_c2UtiliEsColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S69_c2UtiliEsColumn), value, Me.dt750_184.S69_c2UtiliEsColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S69_c2UtiliEs(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S69_c2UtiliEsColumn), Me.dt750_184.S69_c2UtiliEsColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S70_c1FinObblig() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S70_c1FinObbligColumn), Me.dt750_184.S70_c1FinObbligColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S70_c1FinObbligColumn), value, Me.dt750_184.S70_c1FinObbligColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S70_c1FinObblig(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S70_c1FinObbligColumn), Me.dt750_184.S70_c1FinObbligColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S70_c2FinObblig() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S70_c2FinObbligColumn), Me.dt750_184.S70_c2FinObbligColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S70_c2FinObbligColumn), value, Me.dt750_184.S70_c2FinObbligColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S70_c2FinObblig(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S70_c2FinObbligColumn), Me.dt750_184.S70_c2FinObbligColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S71_c1Banche() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S71_c1BancheColumn), Me.dt750_184.S71_c1BancheColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S71_c1BancheColumn), value, Me.dt750_184.S71_c1BancheColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S71_c1Banche(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S71_c1BancheColumn), Me.dt750_184.S71_c1BancheColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S71_c2Banche() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S71_c2BancheColumn), Me.dt750_184.S71_c2BancheColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S71_c2BancheColumn), value, Me.dt750_184.S71_c2BancheColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S71_c2Banche(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S71_c2BancheColumn), Me.dt750_184.S71_c2BancheColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S72_c1AltrePass() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S72_c1AltrePassColumn), Me.dt750_184.S72_c1AltrePassColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S72_c1AltrePassColumn), value, Me.dt750_184.S72_c1AltrePassColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S72_c1AltrePass(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S72_c1AltrePassColumn), Me.dt750_184.S72_c1AltrePassColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S72_c2AltrePass() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S72_c2AltrePassColumn), Me.dt750_184.S72_c2AltrePassColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S72_c2AltrePassColumn), value, Me.dt750_184.S72_c2AltrePassColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S72_c2AltrePass(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S72_c2AltrePassColumn), Me.dt750_184.S72_c2AltrePassColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S73_c1ImpDiff() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S73_c1ImpDiffColumn), Me.dt750_184.S73_c1ImpDiffColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S73_c1ImpDiffColumn), value, Me.dt750_184.S73_c1ImpDiffColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S73_c1ImpDiff(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S73_c1ImpDiffColumn), Me.dt750_184.S73_c1ImpDiffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S73_c2ImpDiff() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S73_c2ImpDiffColumn), Me.dt750_184.S73_c2ImpDiffColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S73_c2ImpDiffColumn), value, Me.dt750_184.S73_c2ImpDiffColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S73_c2ImpDiff(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S73_c2ImpDiffColumn), Me.dt750_184.S73_c2ImpDiffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S74_c1Fondi() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S74_c1FondiColumn), Me.dt750_184.S74_c1FondiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S74_c1FondiColumn), value, Me.dt750_184.S74_c1FondiColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_184
    Inherits DataSetBase
    
    Partial Public Class _750_184Row
        Inherits DataRowBase
        
        Public ReadOnly Property S89CostiDest(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S89CostiDestColumn), Me.dt750_184.S89CostiDestColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S90UtLordo As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S90UtLordoColumn), Me.dt750_184.S90UtLordoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S90UtLordoColumn), value, Me.dt750_184.S90UtLordoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S90UtLordo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S90UtLordoColumn), Me.dt750_184.S90UtLordoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S91AltriRicDest As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S91AltriRicDestColumn), Me.dt750_184.S91AltriRicDestColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S91AltriRicDestColumn), value, Me.dt750_184.S91AltriRicDestColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S91AltriRicDest(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S91AltriRicDestColumn), Me.dt750_184.S91AltriRicDestColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S92CostiDistrib As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S92CostiDistribColumn), Me.dt750_184.S92CostiDistribColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S92CostiDistribColumn), value, Me.dt750_184.S92CostiDistribColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S92CostiDistrib(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S92CostiDistribColumn), Me.dt750_184.S92CostiDistribColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S93CostiAmm As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S93CostiAmmColumn), Me.dt750_184.S93CostiAmmColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S93CostiAmmColumn), value, Me.dt750_184.S93CostiAmmColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S93CostiAmm(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S93CostiAmmColumn), Me.dt750_184.S93CostiAmmColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S94AltriCostiOp As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S94AltriCostiOpColumn), Me.dt750_184.S94AltriCostiOpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S94AltriCostiOpColumn), value, Me.dt750_184.S94AltriCostiOpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S94AltriCostiOp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S94AltriCostiOpColumn), Me.dt750_184.S94AltriCostiOpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S95RisGestOp As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S95RisGestOpColumn), Me.dt750_184.S95RisGestOpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S95RisGestOpColumn), value, Me.dt750_184.S95RisGestOpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S95RisGestOp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S95RisGestOpColumn), Me.dt750_184.S95RisGestOpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S96ProvFinanz As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S96ProvFinanzColumn), Me.dt750_184.S96ProvFinanzColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S96ProvFinanzColumn), value, Me.dt750_184.S96ProvFinanzColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S96ProvFinanz(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S96ProvFinanzColumn), Me.dt750_184.S96ProvFinanzColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S97ImmImmat As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S97ImmImmatColumn), Me.dt750_184.S97ImmImmatColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S97ImmImmatColumn), value, Me.dt750_184.S97ImmImmatColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S97ImmImmat(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S97ImmImmatColumn), Me.dt750_184.S97ImmImmatColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S98_c1FdoAmmort As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S98_c1FdoAmmortColumn), Me.dt750_184.S98_c1FdoAmmortColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S98_c1FdoAmmortColumn), value, Me.dt750_184.S98_c1FdoAmmortColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S98_c1FdoAmmort(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S98_c1FdoAmmortColumn), Me.dt750_184.S98_c1FdoAmmortColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S98_c2ImmMat As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S98_c2ImmMatColumn), Me.dt750_184.S98_c2ImmMatColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S98_c2ImmMatColumn), value, Me.dt750_184.S98_c2ImmMatColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S98_c2ImmMat(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S98_c2ImmMatColumn), Me.dt750_184.S98_c2ImmMatColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S99ImmFin As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S99ImmFinColumn), Me.dt750_184.S99ImmFinColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S99ImmFinColumn), value, Me.dt750_184.S99ImmFinColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S99ImmFin(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S99ImmFinColumn), Me.dt750_184.S99ImmFinColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S100Rimanenze As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S100RimanenzeColumn), Me.dt750_184.S100RimanenzeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S100RimanenzeColumn), value, Me.dt750_184.S100RimanenzeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S100Rimanenze(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S100RimanenzeColumn), Me.dt750_184.S100RimanenzeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S101CrClienti As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S101CrClientiColumn), Me.dt750_184.S101CrClientiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S101CrClientiColumn), value, Me.dt750_184.S101CrClientiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S101CrClienti(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S101CrClientiColumn), Me.dt750_184.S101CrClientiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S102AltriCred As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S102AltriCredColumn), Me.dt750_184.S102AltriCredColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S102AltriCredColumn), value, Me.dt750_184.S102AltriCredColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S102AltriCred(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S102AltriCredColumn), Me.dt750_184.S102AltriCredColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S103AttFinNoImm As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S103AttFinNoImmColumn), Me.dt750_184.S103AttFinNoImmColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S103AttFinNoImmColumn), value, Me.dt750_184.S103AttFinNoImmColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S103AttFinNoImm(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S103AttFinNoImmColumn), Me.dt750_184.S103AttFinNoImmColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S104DispLiq As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S104DispLiqColumn), Me.dt750_184.S104DispLiqColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S104DispLiqColumn), value, Me.dt750_184.S104DispLiqColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S104DispLiq(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S104DispLiqColumn), Me.dt750_184.S104DispLiqColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S105RatRiscAtt As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S105RatRiscAttColumn), Me.dt750_184.S105RatRiscAttColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S105RatRiscAttColumn), value, Me.dt750_184.S105RatRiscAttColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S105RatRiscAtt(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S105RatRiscAttColumn), Me.dt750_184.S105RatRiscAttColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S106TotAttivo As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S106TotAttivoColumn), Me.dt750_184.S106TotAttivoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S106TotAttivoColumn), value, Me.dt750_184.S106TotAttivoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S106TotAttivo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S106TotAttivoColumn), Me.dt750_184.S106TotAttivoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S107PN As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S107PNColumn), Me.dt750_184.S107PNColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S107PNColumn), value, Me.dt750_184.S107PNColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S107PN(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S107PNColumn), Me.dt750_184.S107PNColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S108FdoRisc As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S108FdoRiscColumn), Me.dt750_184.S108FdoRiscColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S108FdoRiscColumn), value, Me.dt750_184.S108FdoRiscColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S108FdoRisc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S108FdoRiscColumn), Me.dt750_184.S108FdoRiscColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S109TFR As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S109TFRColumn), Me.dt750_184.S109TFRColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S109TFRColumn), value, Me.dt750_184.S109TFRColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S109TFR(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S109TFRColumn), Me.dt750_184.S109TFRColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S110DebEntro12 As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S110DebEntro12Column), Me.dt750_184.S110DebEntro12Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_184.S110DebEntro12Column), value, Me.dt750_184.S110DebEntro12Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S110DebEntro12(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_184.S110DebEntro12Column), Me.dt750_184.S110DebEntro12Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class

Partial Public Class ds750_184
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_184Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Overloads Property S111DebOltre12() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S111DebOltre12Column
                objValue = Me.Item(dcCol)
                S111DebOltre12 = Me.GetFieldlong(objValue, Me.dt750_184.S111DebOltre12Column.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S111DebOltre12Column
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S111DebOltre12Column.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S111DebOltre12(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S111DebOltre12Column
                objValue = Me.Item(dcCol)
                S111DebOltre12 = Me.GetFieldlong(objValue, Me.dt750_184.S111DebOltre12Column.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S111DebOltre12Column
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S111DebOltre12Column.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S112DebFor() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S112DebForColumn
                objValue = Me.Item(dcCol)
                S112DebFor = Me.GetFieldlong(objValue, Me.dt750_184.S112DebForColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S112DebForColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S112DebForColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S112DebFor(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S112DebForColumn
                objValue = Me.Item(dcCol)
                S112DebFor = Me.GetFieldlong(objValue, Me.dt750_184.S112DebForColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S112DebForColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S112DebForColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S113AltriDeb() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S113AltriDebColumn
                objValue = Me.Item(dcCol)
                S113AltriDeb = Me.GetFieldlong(objValue, Me.dt750_184.S113AltriDebColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S113AltriDebColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S113AltriDebColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S113AltriDeb(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S113AltriDebColumn
                objValue = Me.Item(dcCol)
                S113AltriDeb = Me.GetFieldlong(objValue, Me.dt750_184.S113AltriDebColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S113AltriDebColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S113AltriDebColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S114RatRiscPass() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S114RatRiscPassColumn
                objValue = Me.Item(dcCol)
                S114RatRiscPass = Me.GetFieldlong(objValue, Me.dt750_184.S114RatRiscPassColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S114RatRiscPassColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S114RatRiscPassColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S114RatRiscPass(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S114RatRiscPassColumn
                objValue = Me.Item(dcCol)
                S114RatRiscPass = Me.GetFieldlong(objValue, Me.dt750_184.S114RatRiscPassColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S114RatRiscPassColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S114RatRiscPassColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S115TotPassivo() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S115TotPassivoColumn
                objValue = Me.Item(dcCol)
                S115TotPassivo = Me.GetFieldlong(objValue, Me.dt750_184.S115TotPassivoColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S115TotPassivoColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S115TotPassivoColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S115TotPassivo(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S115TotPassivoColumn
                objValue = Me.Item(dcCol)
                S115TotPassivo = Me.GetFieldlong(objValue, Me.dt750_184.S115TotPassivoColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S115TotPassivoColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S115TotPassivoColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S116Ric() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S116RicColumn
                objValue = Me.Item(dcCol)
                S116Ric = Me.GetFieldlong(objValue, Me.dt750_184.S116RicColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S116RicColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S116RicColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S116Ric(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S116RicColumn
                objValue = Me.Item(dcCol)
                S116Ric = Me.GetFieldlong(objValue, Me.dt750_184.S116RicColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S116RicColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S116RicColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S117_c1CostiDip() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S117_c1CostiDipColumn
                objValue = Me.Item(dcCol)
                S117_c1CostiDip = Me.GetFieldlong(objValue, Me.dt750_184.S117_c1CostiDipColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S117_c1CostiDipColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S117_c1CostiDipColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S117_c1CostiDip(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S117_c1CostiDipColumn
                objValue = Me.Item(dcCol)
                S117_c1CostiDip = Me.GetFieldlong(objValue, Me.dt750_184.S117_c1CostiDipColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S117_c1CostiDipColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S117_c1CostiDipColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S117_c2Costi() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S117_c2CostiColumn
                objValue = Me.Item(dcCol)
                S117_c2Costi = Me.GetFieldlong(objValue, Me.dt750_184.S117_c2CostiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S117_c2CostiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S117_c2CostiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S117_c2Costi(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S117_c2CostiColumn
                objValue = Me.Item(dcCol)
                S117_c2Costi = Me.GetFieldlong(objValue, Me.dt750_184.S117_c2CostiColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S117_c2CostiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S117_c2CostiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S118_c1NumAtti() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S118_c1NumAttiColumn
                objValue = Me.Item(dcCol)
                S118_c1NumAtti = Me.GetFieldlong(objValue, Me.dt750_184.S118_c1NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S118_c1NumAttiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S118_c1NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S118_c1NumAtti(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S118_c1NumAttiColumn
                objValue = Me.Item(dcCol)
                S118_c1NumAtti = Me.GetFieldlong(objValue, Me.dt750_184.S118_c1NumAttiColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S118_c1NumAttiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S118_c1NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S118_c2Minusv() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S118_c2MinusvColumn
                objValue = Me.Item(dcCol)
                S118_c2Minusv = Me.GetFieldlong(objValue, Me.dt750_184.S118_c2MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S118_c2MinusvColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S118_c2MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S118_c2Minusv(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S118_c2MinusvColumn
                objValue = Me.Item(dcCol)
                S118_c2Minusv = Me.GetFieldlong(objValue, Me.dt750_184.S118_c2MinusvColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S118_c2MinusvColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S118_c2MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S119_c1NumAtti() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c1NumAttiColumn
                objValue = Me.Item(dcCol)
                S119_c1NumAtti = Me.GetFieldlong(objValue, Me.dt750_184.S119_c1NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c1NumAttiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c1NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S119_c1NumAtti(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c1NumAttiColumn
                objValue = Me.Item(dcCol)
                S119_c1NumAtti = Me.GetFieldlong(objValue, Me.dt750_184.S119_c1NumAttiColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c1NumAttiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c1NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S119_c2Minusv() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c2MinusvColumn
                objValue = Me.Item(dcCol)
                S119_c2Minusv = Me.GetFieldlong(objValue, Me.dt750_184.S119_c2MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c2MinusvColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c2MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S119_c2Minusv(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c2MinusvColumn
                objValue = Me.Item(dcCol)
                S119_c2Minusv = Me.GetFieldlong(objValue, Me.dt750_184.S119_c2MinusvColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c2MinusvColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c2MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S119_c3NumAtti() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c3NumAttiColumn
                objValue = Me.Item(dcCol)
                S119_c3NumAtti = Me.GetFieldlong(objValue, Me.dt750_184.S119_c3NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c3NumAttiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c3NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S119_c3NumAtti(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c3NumAttiColumn
                objValue = Me.Item(dcCol)
                S119_c3NumAtti = Me.GetFieldlong(objValue, Me.dt750_184.S119_c3NumAttiColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c3NumAttiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c3NumAttiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S119_c4Minusv() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c4MinusvColumn
                objValue = Me.Item(dcCol)
                S119_c4Minusv = Me.GetFieldlong(objValue, Me.dt750_184.S119_c4MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c4MinusvColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c4MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S119_c4Minusv(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c4MinusvColumn
                objValue = Me.Item(dcCol)
                S119_c4Minusv = Me.GetFieldlong(objValue, Me.dt750_184.S119_c4MinusvColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c4MinusvColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c4MinusvColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S119_c5Dividendi() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c5DividendiColumn
                objValue = Me.Item(dcCol)
                S119_c5Dividendi = Me.GetFieldlong(objValue, Me.dt750_184.S119_c5DividendiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c5DividendiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c5DividendiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S119_c5Dividendi(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c5DividendiColumn
                objValue = Me.Item(dcCol)
                S119_c5Dividendi = Me.GetFieldlong(objValue, Me.dt750_184.S119_c5DividendiColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S119_c5DividendiColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S119_c5DividendiColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Property S120VarCritVal() As String
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S120VarCritValColumn
                objValue = Me.Item(dcCol)
                S120VarCritVal = Me.GetFieldString(objValue, Me.dt750_184.S120VarCritValColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S120VarCritValColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S120VarCritValColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Property S121CodFis() As String
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121CodFisColumn
                objValue = Me.Item(dcCol)
                S121CodFis = Me.GetFieldString(objValue, Me.dt750_184.S121CodFisColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121CodFisColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121CodFisColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Property S121IdEst() As String
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121IdEstColumn
                objValue = Me.Item(dcCol)
                S121IdEst = Me.GetFieldString(objValue, Me.dt750_184.S121IdEstColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121IdEstColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121IdEstColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Property S121InvDiretto() As Short
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121InvDirettoColumn
                objValue = Me.Item(dcCol)
                S121InvDiretto = Me.GetFieldShort(objValue, Me.dt750_184.S121InvDirettoColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121InvDirettoColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121InvDirettoColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Property S121TipoStartUp() As Short
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121TipoStartUpColumn
                objValue = Me.Item(dcCol)
                S121TipoStartUp = Me.GetFieldShort(objValue, Me.dt750_184.S121TipoStartUpColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121TipoStartUpColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121TipoStartUpColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Property S121Trasparenza() As String
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121TrasparenzaColumn
                objValue = Me.Item(dcCol)
                S121Trasparenza = Me.GetFieldString(objValue, Me.dt750_184.S121TrasparenzaColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121TrasparenzaColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121TrasparenzaColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S121Investimento() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121InvestimentoColumn
                objValue = Me.Item(dcCol)
                S121Investimento = Me.GetFieldlong(objValue, Me.dt750_184.S121InvestimentoColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121InvestimentoColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121InvestimentoColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S121Investimento(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121InvestimentoColumn
                objValue = Me.Item(dcCol)
                S121Investimento = Me.GetFieldlong(objValue, Me.dt750_184.S121InvestimentoColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121InvestimentoColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121InvestimentoColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Overloads Property S121Detrazione() As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121DetrazioneColumn
                objValue = Me.Item(dcCol)
                S121Detrazione = Me.GetFieldlong(objValue, Me.dt750_184.S121DetrazioneColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121DetrazioneColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121DetrazioneColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Overloads Property S121Detrazione(ByVal bolNegative As Boolean) As Long
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121DetrazioneColumn
                objValue = Me.Item(dcCol)
                S121Detrazione = Me.GetFieldlong(objValue, Me.dt750_184.S121DetrazioneColumn.ColumnName, bolNegative)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S121DetrazioneColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S121DetrazioneColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property



        Public Property S122CodFis() As String
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S122CodFisColumn
                objValue = Me.Item(dcCol)
                S122CodFis = Me.GetFieldString(objValue, Me.dt750_184.S122CodFisColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S122CodFisColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S122CodFisColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property


        Public Property S122IdEst() As String
            Get
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S122IdEstColumn
                objValue = Me.Item(dcCol)
                S122IdEst = Me.GetFieldString(objValue, Me.dt750_184.S122IdEstColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Get
            Set
                Dim objValue As Object
                Dim dcCol As DataColumn
                dcCol = Me.dt750_184.S122IdEstColumn
                objValue = Me.Item(dcCol)
                Me.SetField(objValue, value, Me.dt750_184.S122IdEstColumn.ColumnName)
                Me.Item(dcCol) = objValue
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_184Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property S135_c5() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S135_c5Column), Me.dt750_184.S135_c5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S135_c5Column), value, Me.dt750_184.S135_c5Column.ColumnName)
            End Set
        End Property
        
        Public Property S135_c6() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S135_c6Column), Me.dt750_184.S135_c6Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S135_c6Column), value, Me.dt750_184.S135_c6Column.ColumnName)
            End Set
        End Property
        
        Public Property S135_c7_ComLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S135_c7_ComLegColumn), Me.dt750_184.S135_c7_ComLegColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S135_c7_ComLegColumn), value, Me.dt750_184.S135_c7_ComLegColumn.ColumnName)
            End Set
        End Property
        
        Public Property S135_c7_ProLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S135_c7_ProLegColumn), Me.dt750_184.S135_c7_ProLegColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S135_c7_ProLegColumn), value, Me.dt750_184.S135_c7_ProLegColumn.ColumnName)
            End Set
        End Property
        
        Public Property S135_c7_IndLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S135_c7_IndLegColumn), Me.dt750_184.S135_c7_IndLegColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S135_c7_IndLegColumn), value, Me.dt750_184.S135_c7_IndLegColumn.ColumnName)
            End Set
        End Property
        
        Public Property S135_c8() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S135_c8Column), Me.dt750_184.S135_c8Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S135_c8Column), value, Me.dt750_184.S135_c8Column.ColumnName)
            End Set
        End Property
        
        Public Property S135_c9() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S135_c9Column), Me.dt750_184.S135_c9Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S135_c9Column), value, Me.dt750_184.S135_c9Column.ColumnName)
            End Set
        End Property
        
        Public Property S136() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S136Column), Me.dt750_184.S136Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S136Column), value, Me.dt750_184.S136Column.ColumnName)
            End Set
        End Property
        
        Public Property S401CodAiuto() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401CodAiutoColumn), Me.dt750_184.S401CodAiutoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401CodAiutoColumn), value, Me.dt750_184.S401CodAiutoColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Quadro() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401QuadroColumn), Me.dt750_184.S401QuadroColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401QuadroColumn), value, Me.dt750_184.S401QuadroColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401TipoNorma() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401TipoNormaColumn), Me.dt750_184.S401TipoNormaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401TipoNormaColumn), value, Me.dt750_184.S401TipoNormaColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Anno() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401AnnoColumn), Me.dt750_184.S401AnnoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401AnnoColumn), value, Me.dt750_184.S401AnnoColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Numero() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401NumeroColumn), Me.dt750_184.S401NumeroColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401NumeroColumn), value, Me.dt750_184.S401NumeroColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Articolo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401ArticoloColumn), Me.dt750_184.S401ArticoloColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401ArticoloColumn), value, Me.dt750_184.S401ArticoloColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Estensione() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401EstensioneColumn), Me.dt750_184.S401EstensioneColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401EstensioneColumn), value, Me.dt750_184.S401EstensioneColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Comma_Num() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401Comma_NumColumn), Me.dt750_184.S401Comma_NumColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401Comma_NumColumn), value, Me.dt750_184.S401Comma_NumColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Comma_Est() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401Comma_EstColumn), Me.dt750_184.S401Comma_EstColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401Comma_EstColumn), value, Me.dt750_184.S401Comma_EstColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Comma_Let() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401Comma_LetColumn), Me.dt750_184.S401Comma_LetColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401Comma_LetColumn), value, Me.dt750_184.S401Comma_LetColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401CodCar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401CodCarColumn), Me.dt750_184.S401CodCarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401CodCarColumn), value, Me.dt750_184.S401CodCarColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401CodForGiu() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401CodForGiuColumn), Me.dt750_184.S401CodForGiuColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401CodForGiuColumn), value, Me.dt750_184.S401CodForGiuColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401DimImpresa() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401DimImpresaColumn), Me.dt750_184.S401DimImpresaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401DimImpresaColumn), value, Me.dt750_184.S401DimImpresaColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401CodAtt() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401CodAttColumn), Me.dt750_184.S401CodAttColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401CodAttColumn), value, Me.dt750_184.S401CodAttColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Settore() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401SettoreColumn), Me.dt750_184.S401SettoreColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401SettoreColumn), value, Me.dt750_184.S401SettoreColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401TipoSIEG() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401TipoSIEGColumn), Me.dt750_184.S401TipoSIEGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401TipoSIEGColumn), value, Me.dt750_184.S401TipoSIEGColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Importo() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S401ImportoColumn), Me.dt750_184.S401ImportoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401ImportoColumn), value, Me.dt750_184.S401ImportoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S401Importo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S401ImportoColumn), Me.dt750_184.S401ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S401DataIni() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401DataIniColumn), Me.dt750_184.S401DataIniColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401DataIniColumn), value, Me.dt750_184.S401DataIniColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401DataFin() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401DataFinColumn), Me.dt750_184.S401DataFinColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401DataFinColumn), value, Me.dt750_184.S401DataFinColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401CodRegProg() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401CodRegProgColumn), Me.dt750_184.S401CodRegProgColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401CodRegProgColumn), value, Me.dt750_184.S401CodRegProgColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401CodCom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401CodComColumn), Me.dt750_184.S401CodComColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401CodComColumn), value, Me.dt750_184.S401CodComColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Obbiettivo() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401ObbiettivoColumn), Me.dt750_184.S401ObbiettivoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401ObbiettivoColumn), value, Me.dt750_184.S401ObbiettivoColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401TipologiaCosti() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401TipologiaCostiColumn), Me.dt750_184.S401TipologiaCostiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401TipologiaCostiColumn), value, Me.dt750_184.S401TipologiaCostiColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401CostiAgev() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S401CostiAgevColumn), Me.dt750_184.S401CostiAgevColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401CostiAgevColumn), value, Me.dt750_184.S401CostiAgevColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S401CostiAgev(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S401CostiAgevColumn), Me.dt750_184.S401CostiAgevColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S401IntAiuto() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_184.S401IntAiutoColumn), Me.dt750_184.S401IntAiutoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401IntAiutoColumn), value, Me.dt750_184.S401IntAiutoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S401IntAiuto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_184.S401IntAiutoColumn), Me.dt750_184.S401IntAiutoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S401ImpAiutoSpet() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S401ImpAiutoSpetColumn), Me.dt750_184.S401ImpAiutoSpetColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401ImpAiutoSpetColumn), value, Me.dt750_184.S401ImpAiutoSpetColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S401ImpAiutoSpet(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S401ImpAiutoSpetColumn), Me.dt750_184.S401ImpAiutoSpetColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_184Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property S531AltriCosti() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S531AltriCostiColumn), Me.dt750_184.S531AltriCostiColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S531AltriCostiColumn), value, Me.dt750_184.S531AltriCostiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S531AltriCosti(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S531AltriCostiColumn), Me.dt750_184.S531AltriCostiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S531CostiExtra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S531CostiExtraColumn), Me.dt750_184.S531CostiExtraColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S531CostiExtraColumn), value, Me.dt750_184.S531CostiExtraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S531CostiExtra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S531CostiExtraColumn), Me.dt750_184.S531CostiExtraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S531CodFisForn() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S531CodFisFornColumn), Me.dt750_184.S531CodFisFornColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S531CodFisFornColumn), value, Me.dt750_184.S531CodFisFornColumn.ColumnName)
            End Set
        End Property
        
        Public Property S531Comma10b() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S531Comma10bColumn), Me.dt750_184.S531Comma10bColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S531Comma10bColumn), value, Me.dt750_184.S531Comma10bColumn.ColumnName)
            End Set
        End Property
        
        Public Property S532Beni() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532BeniColumn), Me.dt750_184.S532BeniColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S532BeniColumn), value, Me.dt750_184.S532BeniColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S532Beni(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532BeniColumn), Me.dt750_184.S532BeniColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S532Personale() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532PersonaleColumn), Me.dt750_184.S532PersonaleColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S532PersonaleColumn), value, Me.dt750_184.S532PersonaleColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S532Personale(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532PersonaleColumn), Me.dt750_184.S532PersonaleColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S532Ammortamenti() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532AmmortamentiColumn), Me.dt750_184.S532AmmortamentiColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S532AmmortamentiColumn), value, Me.dt750_184.S532AmmortamentiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S532Ammortamenti(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532AmmortamentiColumn), Me.dt750_184.S532AmmortamentiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S532AltriCosti() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532AltriCostiColumn), Me.dt750_184.S532AltriCostiColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S532AltriCostiColumn), value, Me.dt750_184.S532AltriCostiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S532AltriCosti(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532AltriCostiColumn), Me.dt750_184.S532AltriCostiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S532CostiExtra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532CostiExtraColumn), Me.dt750_184.S532CostiExtraColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S532CostiExtraColumn), value, Me.dt750_184.S532CostiExtraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S532CostiExtra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S532CostiExtraColumn), Me.dt750_184.S532CostiExtraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S532CodFisForn() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S532CodFisFornColumn), Me.dt750_184.S532CodFisFornColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S532CodFisFornColumn), value, Me.dt750_184.S532CodFisFornColumn.ColumnName)
            End Set
        End Property
        
        Public Property S532Comma10b() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S532Comma10bColumn), Me.dt750_184.S532Comma10bColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S532Comma10bColumn), value, Me.dt750_184.S532Comma10bColumn.ColumnName)
            End Set
        End Property
        
        Public Property S491CodZES() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S491CodZESColumn), Me.dt750_184.S491CodZESColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S491CodZESColumn), value, Me.dt750_184.S491CodZESColumn.ColumnName)
            End Set
        End Property
        
        Public Property S491PerImp() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S491PerImpColumn), Me.dt750_184.S491PerImpColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S491PerImpColumn), value, Me.dt750_184.S491PerImpColumn.ColumnName)
            End Set
        End Property
        
        Public Property S491Reddito() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S491RedditoColumn), Me.dt750_184.S491RedditoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S491RedditoColumn), value, Me.dt750_184.S491RedditoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S491Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S491RedditoColumn), Me.dt750_184.S491RedditoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S492CodZES() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S492CodZESColumn), Me.dt750_184.S492CodZESColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S492CodZESColumn), value, Me.dt750_184.S492CodZESColumn.ColumnName)
            End Set
        End Property
        
        Public Property S492PerImp() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S492PerImpColumn), Me.dt750_184.S492PerImpColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S492PerImpColumn), value, Me.dt750_184.S492PerImpColumn.ColumnName)
            End Set
        End Property
        
        Public Property S492Reddito() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S492RedditoColumn), Me.dt750_184.S492RedditoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S492RedditoColumn), value, Me.dt750_184.S492RedditoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S492Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S492RedditoColumn), Me.dt750_184.S492RedditoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S44DedAceCredDaRest() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S44DedAceCredDaRestColumn), Me.dt750_184.S44DedAceCredDaRestColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S44DedAceCredDaRestColumn), value, Me.dt750_184.S44DedAceCredDaRestColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S44DedAceCredDaRest(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S44DedAceCredDaRestColumn), Me.dt750_184.S44DedAceCredDaRestColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S45RecACEInn() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S45RecACEInnColumn), Me.dt750_184.S45RecACEInnColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S45RecACEInnColumn), value, Me.dt750_184.S45RecACEInnColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S45RecACEInn(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_184.S45RecACEInnColumn), Me.dt750_184.S45RecACEInnColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S45ParIva() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_184.S45ParIvaColumn), Me.dt750_184.S45ParIvaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.S45ParIvaColumn), value, Me.dt750_184.S45ParIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_184.Sys_IdentityColumn), Me.dt750_184.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.Sys_IdentityColumn), value, Me.dt750_184.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_ProcessId() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_184.Sys_ProcessIdColumn), Me.dt750_184.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.Sys_ProcessIdColumn), value, Me.dt750_184.Sys_ProcessIdColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_UserNumber() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_184.Sys_UserNumberColumn), Me.dt750_184.Sys_UserNumberColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_184.Sys_UserNumberColumn), value, Me.dt750_184.Sys_UserNumberColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
