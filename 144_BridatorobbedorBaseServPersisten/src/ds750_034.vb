Option Strict Off
Option Explicit On

<System.Serializable()> _
<System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_034
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Private dt750_034 As _750_034DataTable

    Public Sub New()

        MyBase.New()
        InitClass()

    End Sub

    '''<summary>
    ''' Costruttore usato in fase di Deserializzazione
    '''</summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()

        ' SerializationInfo.GetValue throws if no "XmlSchema" entry was stored, so the Nothing
        ' check below only covers an entry stored as null.
        Dim schema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If Not (schema Is Nothing) Then
            Dim ds As New DataSet()
            ' Only the schema is read here. The row data is loaded later, by GetSerializationData.
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(schema)))
            ' The typed table goes in before the merge so Merge fills it instead of adding a plain
            ' DataTable with the same name. The constructor used here copies only the table name.
            ' Bridator columns come from the merge.
            If (Not (ds.Tables("750_034")) Is Nothing) Then Me.Tables.Add(New _750_034DataTable(ds.Tables("750_034")))
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add adds the schema's columns, constraints and any other tables
            ' to this data set. preserveChanges is False.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' The schema path never runs InitClass, so the field is still Nothing here. It must be
            ' bound to the table in Tables.
            Me.InitVars()
        Else
            ' With no schema, the data set is built with bridator default table, the same as with the
            ' public constructor.
            Me.InitClass()
        End If
        ' This must come after the tables exist, because it loads rows into the tables already
        ' present.
        Me.GetSerializationData(info, context)

    End Sub

    ''' <summary>
    ''' Binds the field to the current "750_034" table. Call this whenever the Tables collection has
    ''' been rebuilt.
    ''' </summary>
    Friend Overloads Sub InitVars()
        ' CType gives Nothing when no table has this name. It throws InvalidCastException if the
        ' table exists but is not a _750_034DataTable.
        dt750_034 = CType(Me.Tables("750_034"), _750_034DataTable)
        ' A missing table is allowed. The field then stays Nothing.
        If Not (dt750_034 Is Nothing) Then dt750_034.InitVars()
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "ds750_034"
        ' Constraints are checked from the start. The deserialization path takes this setting from
        ' the stored schema instead.
        Me.EnforceConstraints = True

        ' The field and the Tables entry must refer to the same instance, or the _750_034 property
        ' and the collection drift apart.
        dt750_034 = New _750_034DataTable()
        Me.Tables.Add(dt750_034)
    End Sub

    ''' <summary>
    ''' Impedisce la serializzazione delle tabelle
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Impedisce la serializzazione delle Relazioni
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Restituisce la tabella del dataset che ha il type passato
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Dim dt As System.Data.DataTable
        For Each dt In Me.Tables
            ' The type must match exactly, so a table of a derived type is not returned for bridator
            ' base type.
            If Object.Equals(dt.GetType, objtype) Then
                ' This throws if the matching table does not derive from DataTableBase.
                Return CType(dt, Bridator.Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next
        ' No table of that type gives Nothing, not an exception.
        Return Nothing
    End Function

    Public ReadOnly Property _750_034() As _750_034DataTable
        Get
            ' This can be Nothing after deserialization if the stored schema had no "750_034"
            ' table.
            Return Me.dt750_034
        End Get
    End Property

    Public Overrides Function Clone() As DataSet
        ' The clone's tables are copies. Bridator field must be re-pointed at the table in bridator own
        ' Tables collection, or it would keep a table the clone does not hold.
        Dim cln As ds750_034 = CType(MyBase.Clone, ds750_034)
        cln.InitVars()
        Return cln
    End Function

#Region " Tabella [750_034] "
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_034DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcCalc_X As DataColumn
        Private dcForzaQuadro As DataColumn
        Private dcIniUtiCre As DataColumn
        Private dcX1_DI As DataColumn
        Private dcX1_DaRT As DataColumn
        Private dcX1Debito As DataColumn
        Private dcX1Cred As DataColumn
        Private dcX1Ecc As DataColumn
        Private dcX1Rimb As DataColumn
        Private dcX1Comp As DataColumn
        Private dcX2Debito As DataColumn
        Private dcX2Cred As DataColumn
        Private dcX2Ecc As DataColumn
        Private dcX2Rimb As DataColumn
        Private dcX2Comp As DataColumn
        Private dcX3Debito As DataColumn
        Private dcX3Ecc As DataColumn
        Private dcX3Rimb As DataColumn
        Private dcX3Comp As DataColumn
        Private dcX4Debito As DataColumn
        Private dcX4Ecc As DataColumn
        Private dcX4Rimb As DataColumn
        Private dcX4ADebito As DataColumn
        Private dcX4AEcc As DataColumn
        Private dcX4ARimb As DataColumn
        Private dcX5Debito As DataColumn
        Private dcX5Ecc As DataColumn
        Private dcX5Rimb As DataColumn
        Private dcX6Debito As DataColumn
        Private dcX6Ecc As DataColumn
        Private dcX6Rimb As DataColumn
        Private dcX6Comp As DataColumn
        Private dcX7Debito As DataColumn
        Private dcX7Ecc As DataColumn
        Private dcX7Rimb As DataColumn
        Private dcX8Debito As DataColumn
        Private dcX8Ecc As DataColumn
        Private dcX8Rimb As DataColumn
        Private dcX8Comp As DataColumn
        Private dcX9Debito As DataColumn
        Private dcX9Ecc As DataColumn
        Private dcX9Rimb As DataColumn
        Private dcX9Comp As DataColumn
        Private dcX10Debito As DataColumn
        Private dcX10Ecc As DataColumn
        Private dcX10Rimb As DataColumn
        Private dcX10Comp As DataColumn
        Private dcX11Debito As DataColumn
        Private dcX11Ecc As DataColumn
        Private dcX11Rimb As DataColumn
        Private dcX11Comp As DataColumn
        Private dcX12Debito As DataColumn
        Private dcX12Ecc As DataColumn
        Private dcX12Rimb As DataColumn
        Private dcX12Comp As DataColumn
        Private dcX13Debito As DataColumn
        Private dcX13Ecc As DataColumn
        Private dcX13Rimb As DataColumn
        Private dcX13Comp As DataColumn
        Private dcX14_DI As DataColumn
        Private dcX14_DaRQ As DataColumn
        Private dcX14Debito As DataColumn
        Private dcX14Cred As DataColumn
        Private dcX14Ecc As DataColumn
        Private dcX14Rimb As DataColumn
        Private dcX14Comp As DataColumn
        Private dcX15Debito As DataColumn
        Private dcX15Ecc As DataColumn
        Private dcX15Rimb As DataColumn
        Private dcX16Debito As DataColumn
        Private dcX16Ecc As DataColumn
        Private dcX16Rimb As DataColumn
        Private dcX16Comp As DataColumn
        Private dcX17Debito As DataColumn
        Private dcX17Ecc As DataColumn
        Private dcX17Rimb As DataColumn
        Private dcX17Comp As DataColumn
        Private dcX18Debito As DataColumn
        Private dcX18Ecc As DataColumn
        Private dcX18Rimb As DataColumn
        Private dcX18Comp As DataColumn
        Private dcX21Debito As DataColumn
        Private dcX21Ecc As DataColumn
        Private dcX21Rimb As DataColumn
        Private dcX24_DI As DataColumn
        Private dcX24_DaRW As DataColumn
        Private dcX24Debito As DataColumn
        Private dcX24Cred As DataColumn
        Private dcX24Ecc As DataColumn
        Private dcX24Rimb As DataColumn
        Private dcX24Comp As DataColumn
        Private dcX25_DI As DataColumn
        Private dcX25_DaRW As DataColumn
        Private dcX25Debito As DataColumn
        Private dcX25Cred As DataColumn
        Private dcX25Ecc As DataColumn
        Private dcX25Rimb As DataColumn
        Private dcX25Comp As DataColumn
        Private dcSezIITotComp As DataColumn
        Private dcNumRighi_SezII As DataColumn
        Private dcUtiCreQuaRQ As DataColumn
        Private dcUtiCreAltri_I As DataColumn
        Private dcUtiCreAltri_III As DataColumn
        Private dcModCompInt As DataColumn
        Private dcSezII_EccCre As DataColumn
        Private dcSezII_Rimb As DataColumn
        Private dcX35EsoneroGar As DataColumn
        Private dcX35Firma As DataColumn
        Private dcX35Interpello As DataColumn
        Private dcX35_A As DataColumn
        Private dcX35_B As DataColumn
        Private dcX35_C As DataColumn
        Private dcX35Firma_2 As DataColumn
        Private dcNumModSezIV As DataColumn
        Private dcTotSez_IV As DataColumn
        Private dcX51Ecc As DataColumn
        Private dcX51DiCui As DataColumn
        Private dcX51Rit As DataColumn
        Private dcX51CreRimb As DataColumn
        Private dcX51CreUt As DataColumn
        Private dcIrap_Cred As DataColumn
        Private dcIrap_Ecc As DataColumn
        Private dcIrap_Rimb As DataColumn
        Private dcIrap_Comp As DataColumn
        Private dcRipTributi As DataColumn
        Private dcTotCreF24_RX As DataColumn
        Private dcTotCreF24_IQ As DataColumn
        Private dcIS90 As DataColumn
        Private dcTotCreF24 As DataColumn
        Private dcImpSosRidEsPrec As DataColumn
        Private dcImpSosRidEsCorr As DataColumn
        Private dcImpSosRidRate As DataColumn
        Private dcFlagUtiCre As DataColumn
        Private dcSalIrap As DataColumn
        Private dcAcc1Irap As DataColumn
        Private dcImpSostQ49 As DataColumn
        Private dcAcc1Etica As DataColumn
        Private dcSalIVAFE As DataColumn
        Private dcAcc1IVAFE As DataColumn
        Private dcSalIVIE As DataColumn
        Private dcAcc1IVIE As DataColumn
        Private dcDirCamPrinc As DataColumn
        Private dcDirCamUniLoc As DataColumn
        Private dcDirCamTot As DataColumn
        Private dcIvaStuE As DataColumn
        Private dcIvaStuF As DataColumn
        Private dcIvaStuG As DataColumn
        Private dcIvaStu As DataColumn
        Private dcSalSostQ8 As DataColumn
        Private dcImpSostQ14 As DataColumn
        Private dcImpSostQ19Man As DataColumn
        Private dcImpSostQ19 As DataColumn
        Private dcImpSostQ24 As DataColumn
        Private dcImpSostQ25c4 As DataColumn
        Private dcImpSostQ25c6 As DataColumn
        Private dcImpSostQ28 As DataColumn
        Private dcImpSostQ69_1 As DataColumn
        Private dcImpSosNoleggio As DataColumn
        Private dcImpSostQ97 As DataColumn
        Private dcImpSostQ98 As DataColumn
        Private dcDataScad As DataColumn
        Private dcImpAdegEsIni_Giu As DataColumn
        Private dcSalSostT10 As DataColumn
        Private dcSalSostT29 As DataColumn
        Private dcSalSostT39 As DataColumn
        Private dcSalSostT105T106_II As DataColumn
        Private dcSalSostT107T108 As DataColumn
        Private dcImpUtiliAssogRM As DataColumn
        Private dcSalSostM17 As DataColumn
        Private dcSalSostM18 As DataColumn
        Private dcSostM_SezVII As DataColumn
        Private dcSostM_SezVII_I As DataColumn
        Private dcImpSost20_Q14_5 As DataColumn
        Private dcImpSost20_Q92_5 As DataColumn
        Private dcImpSost20_Q93_5 As DataColumn
        Private dcImpSost21_Q14_4 As DataColumn
        Private dcImpSost22_Q14_3 As DataColumn
        Private dcImpSost22_Q19_3 As DataColumn
        Private dcImpSost22_Q19_3Rid As DataColumn
        Private dcImpSost22_Q24_3 As DataColumn
        Private dcImpSost22_Q92_III As DataColumn
        Private dcImpSost22_Q93_3 As DataColumn
        Private dcImpSost22_Q100_3 As DataColumn
        Private dcImpSost22_Q110_3 As DataColumn
        Private dcTotSaldo As DataColumn
        Private dcTotCreDimI As DataColumn
        Private dcTotVersI As DataColumn
        Private dcAcc2Irap As DataColumn
        Private dcAcc2Etica As DataColumn
        Private dcAcc2IVAFE As DataColumn
        Private dcAcc2IVIE As DataColumn
        Private dcAcc2Cripto As DataColumn
        Private dcTot2Acc As DataColumn
        Private dcTotCreDimII As DataColumn
        Private dcTotVersII As DataColumn
        Private dcTotVers As DataColumn
        Private dcImpSost21_Q14_5 As DataColumn
        Private dcImpSost22_Q14_4 As DataColumn
        Private dcImpSost22_Q14_5 As DataColumn
        Private dcImpSost22_Q92_5 As DataColumn
        Private dcImpSost22_Q92_6 As DataColumn
        Private dcImpSost22_Q93_5 As DataColumn
        Private dcImpSost22_Q93_6 As DataColumn
        Private dcImpSost22_Q110_5 As DataColumn
        Private dcImpSost22_Q110_6 As DataColumn
        Private dcImpSost23_Q14_3 As DataColumn
        Private dcImpSost23_Q14_4 As DataColumn
        Private dcImpSost23_Q14_5 As DataColumn
        Private dcImpSost23_Q19_3 As DataColumn
        Private dcImpSost23_Q19_3Rid As DataColumn
        Private dcImpSost23_Q24_3 As DataColumn
        Private dcImpSost23_RM_3NovNew As DataColumn
        Private dcImpSost23_RT_3NovNew As DataColumn
        Private dcImpSost23_RT_3GiuNew As DataColumn
        Private dcImpSosResidua As DataColumn
        Private dcAnnotazioni As DataColumn
        Private dcCalc_Cam As DataColumn
        Private dcTipoSez As DataColumn
        Private dcCodEnteLoc As DataColumn
        Private dcPercMagg As DataColumn
        Private dcImpMagg As DataColumn
        Private dcTipoSogg As DataColumn
        Private dcTipoCateg As DataColumn
        Private dcConfFatt As DataColumn
        Private dcCalc_Fatt As DataColumn
        Private dcE_Fatturato As DataColumn
        Private dcIscritto As DataColumn
        Private dcIscrittoREA As DataColumn
        Private dcDirCamDovuto As DataColumn
        Private dcDirCamVers As DataColumn
        Private dcNumUniLoc As DataColumn
        Private dcDirCamDovLoc As DataColumn
        Private dcDirCamVersSede As DataColumn
        Private dcDirCamAnnoRif As DataColumn
        Private dcDirAnnuo As DataColumn
        Private dcDirAnnuoTot As DataColumn
        Private dcPagato As DataColumn
        Private dcSalIrapP As DataColumn
        Private dcAcc1IrapP As DataColumn
        Private dcSalAltreImpP As DataColumn
        Private dcTotSalP As DataColumn
        Private dcTotCreDimIP As DataColumn
        Private dcTotVersIP As DataColumn
        Private dcAcc2IrapP As DataColumn
        Private dcAcc2EticaP As DataColumn
        Private dcTot2AccP As DataColumn
        Private dcTotCreDimIIP As DataColumn
        Private dcTotVersIIP As DataColumn
        Private dcTotVersP As DataColumn
        Private dcSalIrapD As DataColumn
        Private dcAcc1IrapD As DataColumn
        Private dcIvaParD As DataColumn
        Private dcIvaStuD As DataColumn
        Private dcTotMagStudiD As DataColumn
        Private dcSalAltreImpD As DataColumn
        Private dcTotSalD As DataColumn
        Private dcTotCreDimID As DataColumn
        Private dcTotVersID As DataColumn
        Private dcAcc2IrapD As DataColumn
        Private dcAcc2EticaD As DataColumn
        Private dcTot2AccD As DataColumn
        Private dcTotCreDimIID As DataColumn
        Private dcTotVersIID As DataColumn
        Private dcTotVersD As DataColumn
        Private dcSaldoDebCred As DataColumn
        Private dcIva_No241 As DataColumn
        Private dcIva_NoVistoConf As DataColumn
        Private dcCreImp As DataColumn
        Private dcIR30 As DataColumn
        Private dcPrato As DataColumn
        Private dcW2_CalcCredIRES As DataColumn
        Private dcW_CalcCredIRES As DataColumn
        Private dcW8_CalcCredIRES As DataColumn
        Private dcTipoCalcolo As DataColumn
        Private dcCalc_RavvAcc As DataColumn
        Private dcIAccIrap_Prec As DataColumn
        Private dcIIAccIrap_Prec As DataColumn
        Private dcIAccIrapVers_Prec As DataColumn
        Private dcIIAccIrapVers_Prec As DataColumn
        Private dcIAccIrap_Ric As DataColumn
        Private dcIIAccIrap_Ric As DataColumn
        Private dcR_IAccIrap_Prec As DataColumn
        Private dcR_IIAccIrap_Prec As DataColumn
        Private dcImpSostQ96 As DataColumn
        Private dcImpSost24_Q96 As DataColumn
        Private dcImpSost24_Q97 As DataColumn
        Private dcImpSost23_Q92Min3_3 As DataColumn
        Private dcImpSost23_Q92Sup3_5 As DataColumn
        Private dcImpSost23_Q92Sup3_6 As DataColumn
        Private dcImpSost23_Q93Min3_3 As DataColumn
        Private dcImpSost23_Q93Sup3_5 As DataColumn
        Private dcImpSost23_Q93Sup3_6 As DataColumn
        Private dcImpSost24_Q14_2 As DataColumn
        Private dcImpSost24_Q14_3 As DataColumn
        Private dcImpSost24_Q14_4 As DataColumn
        Private dcImpSost24_Q14_5 As DataColumn
        Private dcImpSost24_Q19_2 As DataColumn
        Private dcImpSost24_Q19_2Rid As DataColumn
        Private dcImpSost24_Q19_3 As DataColumn
        Private dcImpSost24_Q19_3Rid As DataColumn
        Private dcImpSost24_Q24_2 As DataColumn
        Private dcImpSost24_Q24_3 As DataColumn
        Private dcImpSost24_RM_3Nov As DataColumn
        Private dcImpSost24_RM_2Giu As DataColumn
        Private dcImpSost24_RM_3Giu As DataColumn
        Private dcImpSost24_RT105 As DataColumn
        Private dcImpSost24_RT107 As DataColumn
        Private dcImpAdegEsIni As DataColumn
        Private dcX20Debito As DataColumn
        Private dcX20Cred As DataColumn
        Private dcX20Ecc As DataColumn
        Private dcX20Rimb As DataColumn
        Private dcX20Comp As DataColumn
        Private dcImpCripto As DataColumn
        Private dcAcc1Cripto As DataColumn
        Private dcImpSost23_Q14_2 As DataColumn
        Private dcImpSost23_Q19_2 As DataColumn
        Private dcImpSost23_Q19_2Rid As DataColumn
        Private dcImpSost23_Q24_2 As DataColumn
        Private dcDaVers23_RM_Nov_2 As DataColumn
        Private dcDaVers23_RT105_Nov_2 As DataColumn
        Private dcDaVers23_RT107_Set_2 As DataColumn
        Private dcImpSost23_Q92_2 As DataColumn
        Private dcImpSost23_Q92_3 As DataColumn
        Private dcImpSost23_Q93_2 As DataColumn
        Private dcImpSost23_Q93_3 As DataColumn
        Private dcImpSost23_Q92_4 As DataColumn
        Private dcImpSost23_Q93_4 As DataColumn
        Private dcX19Debito As DataColumn
        Private dcX19Ecc As DataColumn
        Private dcX19Rimb As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' The name "750_034" must match the name that ds750_034 looks up in bridator deserialization
        ''' constructor and InitVars.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_034")
            InitClass()
            ' The database name and year tell the shared persistence layer which yearly database
            ' holds this table. Both constructors set the same values, so a change of year must be
            ' made in both.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            ' The program namespace must match the obbedor program that owns this table.
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' This is used when the table comes from a deserialized schema. It takes only the name and
        ''' does not run InitClass, so the table has no columns until the data set merges the schema
        ''' into it.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' These settings repeat the ones in the parameterless constructor. A table rebuilt
            ' from a schema must carry the same persistence settings as a new one.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

    End Class

#End Region
End Class
