Imports Bridator.Framework.Base.Serv_DefBase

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
