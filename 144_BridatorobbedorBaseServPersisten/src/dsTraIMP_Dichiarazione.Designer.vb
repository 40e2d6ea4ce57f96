Option Strict Off
Option Explicit On

<System.Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Private dtIMP_001 As _IMP_001DataTable
    Private dtIMP_016 As _IMP_016DataTable
    Private dtIMP_024 As _IMP_024DataTable
    Private dtIMP_035 As _IMP_035DataTable
    Private dtIMP_044 As _IMP_044DataTable
    Private dtIMP_072 As _IMP_072DataTable
    Private dtIMP_088 As _IMP_088DataTable
    Private dtIMP_280 As _IMP_280DataTable
    Private drlIMP_001IMP_035 As DataRelation
    Private drlIMP_001IMP_044 As DataRelation
    Private drlIMP_001IMP_072 As DataRelation
    Private drlIMP_001IMP_088 As DataRelation
    Private drlIMP_072IMP_280 As DataRelation

    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Not (strSchema Is Nothing) Then
            Dim ds As DataSet = New DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If Not (ds.Tables("IMP_001") Is Nothing) Then
                Tables.Add(New _IMP_001DataTable(ds.Tables("IMP_001")))
            End If
            If Not (ds.Tables("IMP_016") Is Nothing) Then
                Tables.Add(New _IMP_016DataTable(ds.Tables("IMP_016")))
            End If
            If Not (ds.Tables("IMP_024") Is Nothing) Then
                Tables.Add(New _IMP_024DataTable(ds.Tables("IMP_024")))
            End If
            If Not (ds.Tables("IMP_035") Is Nothing) Then
                Tables.Add(New _IMP_035DataTable(ds.Tables("IMP_035")))
            End If
            If Not (ds.Tables("IMP_044") Is Nothing) Then
                Tables.Add(New _IMP_044DataTable(ds.Tables("IMP_044")))
            End If
            If Not (ds.Tables("IMP_072") Is Nothing) Then
                Tables.Add(New _IMP_072DataTable(ds.Tables("IMP_072")))
            End If
            If Not (ds.Tables("IMP_088") Is Nothing) Then
                Tables.Add(New _IMP_088DataTable(ds.Tables("IMP_088")))
            End If
            If Not (ds.Tables("IMP_280") Is Nothing) Then
                Tables.Add(New _IMP_280DataTable(ds.Tables("IMP_280")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            InitVars()
        Else
            InitClass()
        End If
        Me.GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()
        Me.dtIMP_001 = CType(Me.Tables("IMP_001"), _IMP_001DataTable)
        If Not (Me.dtIMP_001 Is Nothing) Then
            Me.dtIMP_001.InitVars()
        End If
        Me.dtIMP_016 = CType(Me.Tables("IMP_016"), _IMP_016DataTable)
        If Not (Me.dtIMP_016 Is Nothing) Then
            Me.dtIMP_016.InitVars()
        End If
        Me.dtIMP_024 = CType(Me.Tables("IMP_024"), _IMP_024DataTable)
        If Not (Me.dtIMP_024 Is Nothing) Then
            Me.dtIMP_024.InitVars()
        End If
        Me.dtIMP_035 = CType(Me.Tables("IMP_035"), _IMP_035DataTable)
        If Not (Me.dtIMP_035 Is Nothing) Then
            Me.dtIMP_035.InitVars()
        End If
        Me.dtIMP_044 = CType(Me.Tables("IMP_044"), _IMP_044DataTable)
        If Not (Me.dtIMP_044 Is Nothing) Then
            Me.dtIMP_044.InitVars()
        End If
        Me.dtIMP_072 = CType(Me.Tables("IMP_072"), _IMP_072DataTable)
        If Not (Me.dtIMP_072 Is Nothing) Then
            Me.dtIMP_072.InitVars()
        End If
        Me.dtIMP_088 = CType(Me.Tables("IMP_088"), _IMP_088DataTable)
        If Not (Me.dtIMP_088 Is Nothing) Then
            Me.dtIMP_088.InitVars()
        End If
        Me.dtIMP_280 = CType(Me.Tables("IMP_280"), _IMP_280DataTable)
        If Not (Me.dtIMP_280 Is Nothing) Then
            Me.dtIMP_280.InitVars()
        End If
        Me.drlIMP_001IMP_035 = Me.Relations("IMP_001IMP_035")
        Me.drlIMP_001IMP_044 = Me.Relations("IMP_001IMP_044")
        Me.drlIMP_001IMP_072 = Me.Relations("IMP_001IMP_072")
        Me.drlIMP_001IMP_088 = Me.Relations("IMP_001IMP_088")
        Me.drlIMP_072IMP_280 = Me.Relations("IMP_072IMP_280")
    End Sub

    Private Sub InitClass()
        Dim fkc As ForeignKeyConstraint

        Me.DataSetName = "dsTraIMP_Dichiarazione"
        Me.EnforceConstraints = True

        Me.dtIMP_001 = New _IMP_001DataTable()
        Tables.Add(Me.dtIMP_001)

        Me.dtIMP_016 = New _IMP_016DataTable()
        Tables.Add(Me.dtIMP_016)

        Me.dtIMP_024 = New _IMP_024DataTable()
        Tables.Add(Me.dtIMP_024)

        Me.dtIMP_035 = New _IMP_035DataTable()
        Tables.Add(Me.dtIMP_035)

        Me.dtIMP_044 = New _IMP_044DataTable()
        Tables.Add(Me.dtIMP_044)

        Me.dtIMP_072 = New _IMP_072DataTable()
        Tables.Add(Me.dtIMP_072)

        Me.dtIMP_088 = New _IMP_088DataTable()
        Tables.Add(Me.dtIMP_088)

        Me.dtIMP_280 = New _IMP_280DataTable()
        Tables.Add(Me.dtIMP_280)


        fkc = New ForeignKeyConstraint("IMP_001IMP_035", New DataColumn() {Me.dtIMP_001.KeyDicColumn, Me.dtIMP_001.Sys_NumArcColumn}, New DataColumn() {Me.dtIMP_035.ChiavePadreColumn, Me.dtIMP_035.Sys_NumArcColumn})
        Me.dtIMP_035.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        Me.drlIMP_001IMP_035 = New DataRelation("IMP_001IMP_035", New DataColumn() {Me.dtIMP_001.KeyDicColumn, Me.dtIMP_001.Sys_NumArcColumn}, New DataColumn() {Me.dtIMP_035.ChiavePadreColumn, Me.dtIMP_035.Sys_NumArcColumn})
        Me.Relations.Add(Me.drlIMP_001IMP_035)

        fkc = New ForeignKeyConstraint("IMP_001IMP_044", New DataColumn() {Me.dtIMP_001.KeyDicColumn, Me.dtIMP_001.Sys_NumArcColumn}, New DataColumn() {Me.dtIMP_044.ChiavePadreColumn, Me.dtIMP_044.Sys_NumArcColumn})
        Me.dtIMP_044.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        Me.drlIMP_001IMP_044 = New DataRelation("IMP_001IMP_044", New DataColumn() {Me.dtIMP_001.KeyDicColumn, Me.dtIMP_001.Sys_NumArcColumn}, New DataColumn() {Me.dtIMP_044.ChiavePadreColumn, Me.dtIMP_044.Sys_NumArcColumn})
        Me.Relations.Add(Me.drlIMP_001IMP_044)

        fkc = New ForeignKeyConstraint("IMP_001IMP_072", New DataColumn() {Me.dtIMP_001.KeyDicColumn, Me.dtIMP_001.Sys_NumArcColumn}, New DataColumn() {Me.dtIMP_072.ChiavePadreColumn, Me.dtIMP_072.Sys_NumArcColumn})
        Me.dtIMP_072.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        Me.drlIMP_001IMP_072 = New DataRelation("IMP_001IMP_072", New DataColumn() {Me.dtIMP_001.KeyDicColumn, Me.dtIMP_001.Sys_NumArcColumn}, New DataColumn() {Me.dtIMP_072.ChiavePadreColumn, Me.dtIMP_072.Sys_NumArcColumn})
        Me.Relations.Add(Me.drlIMP_001IMP_072)

        fkc = New ForeignKeyConstraint("IMP_001IMP_088", New DataColumn() {Me.dtIMP_001.KeyDicColumn, Me.dtIMP_001.Sys_NumArcColumn}, New DataColumn() {Me.dtIMP_088.ChiavePadreColumn, Me.dtIMP_088.Sys_NumArcColumn})
        Me.dtIMP_088.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        Me.drlIMP_001IMP_088 = New DataRelation("IMP_001IMP_088", New DataColumn() {Me.dtIMP_001.KeyDicColumn, Me.dtIMP_001.Sys_NumArcColumn}, New DataColumn() {Me.dtIMP_088.ChiavePadreColumn, Me.dtIMP_088.Sys_NumArcColumn})
        Me.Relations.Add(Me.drlIMP_001IMP_088)

        fkc = New ForeignKeyConstraint("IMP_072IMP_280", New DataColumn() {Me.dtIMP_072.ChiavePadreColumn, Me.dtIMP_072.ChiaveCustomColumn, Me.dtIMP_072.Sys_NumArcColumn}, New DataColumn() {Me.dtIMP_280.ChiavePadreDicColumn, Me.dtIMP_280.ChiavePadreCustomColumn, Me.dtIMP_280.Sys_NumArcColumn})
        Me.dtIMP_280.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        Me.drlIMP_072IMP_280 = New DataRelation("IMP_072IMP_280", New DataColumn() {Me.dtIMP_072.ChiavePadreColumn, Me.dtIMP_072.ChiaveCustomColumn, Me.dtIMP_072.Sys_NumArcColumn}, New DataColumn() {Me.dtIMP_280.ChiavePadreDicColumn, Me.dtIMP_280.ChiavePadreCustomColumn, Me.dtIMP_280.Sys_NumArcColumn})
        Me.Relations.Add(Me.drlIMP_072IMP_280)

    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Public Function GetTabellaByType(ByVal objtype As Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Dim tabella As DataTable
        For Each tabella In Me.Tables
            If Object.Equals(tabella.GetType, objtype) Then
                Return tabella
            End If
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _IMP_001() As _IMP_001DataTable
        Get
            Return Me.dtIMP_001
        End Get
    End Property

    Public ReadOnly Property _IMP_016() As _IMP_016DataTable
        Get
            Return Me.dtIMP_016
        End Get
    End Property

    Public ReadOnly Property _IMP_024() As _IMP_024DataTable
        Get
            Return Me.dtIMP_024
        End Get
    End Property

    Public ReadOnly Property _IMP_035() As _IMP_035DataTable
        Get
            Return Me.dtIMP_035
        End Get
    End Property

    Public ReadOnly Property _IMP_044() As _IMP_044DataTable
        Get
            Return Me.dtIMP_044
        End Get
    End Property

    Public ReadOnly Property _IMP_072() As _IMP_072DataTable
        Get
            Return Me.dtIMP_072
        End Get
    End Property

    Public ReadOnly Property _IMP_088() As _IMP_088DataTable
        Get
            Return Me.dtIMP_088
        End Get
    End Property

    Public ReadOnly Property _IMP_280() As _IMP_280DataTable
        Get
            Return Me.dtIMP_280
        End Get
    End Property

    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsTraIMP_Dichiarazione = CType(MyBase.Clone, dsTraIMP_Dichiarazione)
        cln.InitVars()
        Return cln
    End Function

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _IMP_001DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Private dcFLAG As DataColumn

        Private dcDatVar As DataColumn

        Private dcOraVar As DataColumn

        Private dcFlagEdit As DataColumn

        Private dcKeyDic As DataColumn

        Private dcKeyRagSoc As DataColumn

        Private dcKeyCodFis As DataColumn

        Private dcSubIns As DataColumn

        Private dcCodAnag As DataColumn

        Private dcTipoDich As DataColumn

        Private dcPrgTipoDichRed As DataColumn

        Private dcReddIrap As DataColumn

        Private dcPrgTipoDichIrap As DataColumn

        Private dcTipoDichSemp770 As DataColumn

        Private dcCorrIntParz770 As DataColumn

        Private dcTipoDichIrap As DataColumn

        Private dcTipoDichCNM As DataColumn

        Private dcIniPer As DataColumn

        Private dcFinPer As DataColumn

        Private dcSimulazione As DataColumn

        Private dcPrgTipoDichCNM As DataColumn

        Private dcFisDiv As DataColumn

        Private dcCodFis As DataColumn

        Private dcParIva As DataColumn

        Private dcTelefono As DataColumn

        Private dcFax As DataColumn

        Private dcNumRegImp As DataColumn

        Private dcAliIres As DataColumn

        Private dcAliIrap As DataColumn

        Private dcCognome As DataColumn

        Private dcNome As DataColumn

        Private dcCittad As DataColumn

        Private dcDatNas As DataColumn

        Private dcSesso As DataColumn

        Private dcCodComNas As DataColumn

        Private dcComNas As DataColumn

        Private dcProNas As DataColumn

        Private dcSigla As DataColumn

        Private dcStaEst As DataColumn

        Private dcCodEst As DataColumn

        Private dcFisEst As DataColumn

        Private dcRagSoc As DataColumn

        Private dcCodComFis As DataColumn

        Private dcComFis As DataColumn

        Private dcProFis As DataColumn

        Private dcIndFis As DataColumn

        Private dcCapFis As DataColumn

        Private dcCodComFor As DataColumn

        Private dcComFor As DataColumn

        Private dcProFor As DataColumn

        Private dcIndFor As DataColumn

        Private dcCapFor As DataColumn

        Private dcRifConv As DataColumn

        Private dcCalcAliIres As DataColumn

        Private dcIRES_2_1 As DataColumn

        Private dcIRES_2_2 As DataColumn

        Private dcIRES_2_3 As DataColumn

        Private dcIRES_2_4 As DataColumn

        Private dcIRES_2_5 As DataColumn

        Private dcIRES_2_6 As DataColumn

        Private dcIRES_1_1 As DataColumn

        Private dcIRES_1_2 As DataColumn

        Private dcIRES_1_3 As DataColumn

        Private dcIRES_1_4 As DataColumn

        Private dcIRES_1_5 As DataColumn

        Private dcIRES_1_6 As DataColumn

        Private dcCalcAliIrap As DataColumn

        Private dcAli_2_1 As DataColumn

        Private dcAli_2_2 As DataColumn

        Private dcAli_2_3 As DataColumn

        Private dcAli_2_4 As DataColumn

        Private dcAli_2_5 As DataColumn

        Private dcAli_2_6 As DataColumn

        Private dcAli_1_1 As DataColumn

        Private dcAli_1_2 As DataColumn

        Private dcAli_1_3 As DataColumn

        Private dcAli_1_4 As DataColumn

        Private dcAli_1_5 As DataColumn

        Private dcAli_1_6 As DataColumn

        Private dcLiqFall As DataColumn

        Private dcCodif As DataColumn

        Private dcDesAt As DataColumn

        Private dcTassazione As DataColumn

        Private dcTrasparenza As DataColumn

        Private dcGeneraScCont As DataColumn

        Private dcTassCons As DataColumn

        Private dcTrust As DataColumn

        Private dcRegimeSIIQ As DataColumn

        Private dcFlagIAnnoFisc As DataColumn

        Private dcFlagIAnnoDed As DataColumn

        Private dcRicStorico As DataColumn

        Private dcCalcIres As DataColumn

        Private dcCalcIrap As DataColumn

        Private dcEMail As DataColumn

        Private dcNonInviareMail As DataColumn

        Private dcMailInviata As DataColumn

        Private dcAttCess As DataColumn

        Private dcCodReg As DataColumn

        Private dcCodAtt As DataColumn

        Private dcDesAtt As DataColumn

        Private dcTipoCont As DataColumn

        Private dcImpCon As DataColumn

        Private dcStatoDiv As DataColumn

        Private dcStatoPF As DataColumn

        Private dcRegione As DataColumn

        Private dcCalcDispIrap As DataColumn

        Private dcCodSog As DataColumn

        Private dcDispIrap As DataColumn

        Private dcSituaz As DataColumn

        Private dcNatura As DataColumn

        Private dcCodRegOld As DataColumn

        Private dcRegioneOld As DataColumn

        Private dcImpConOld As DataColumn

        Private dcCodAttOld As DataColumn

        Private dcDesAttOld As DataColumn

        Private dcCalcDispIrapOld As DataColumn

        Private dcCodSogOld As DataColumn

        Private dcDispIrapOld As DataColumn

        Private dcEditCampiCol As DataColumn

        Private dcVariazioneCodFis As DataColumn

        Private dcStatoDivPost As DataColumn

        Private dcSocInCorso As DataColumn

        Private dcMaggiorazioneIres As DataColumn

        Private dcMaggiIresAnnoPrec As DataColumn

        Private dcCollImmobiliDis As DataColumn

        Private dcMailInviataRiep As DataColumn

        Private dcNonResidente As DataColumn

        Private dcStabOrg As DataColumn

        Private dcImpresaSociale As DataColumn

        Private dcCodCafCassFisc As DataColumn

        Private dcAddIRES As DataColumn

        Private dcContMagg As DataColumn

        Private dcAddIRESNew As DataColumn

        Private dcNoContPrimaNota As DataColumn

        Private dcSys_NumArc As DataColumn

        Private dcSys_Identity As DataColumn

        Friend Sub New()
            MyBase.New("IMP_001")
            InitClass()

            MyBase.NomeDatabase = "BNSTUDIO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)

            MyBase.NomeDatabase = "BNSTUDIO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub

        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcKeyDic = MyBase.Columns("KeyDic")
            Me.dcKeyRagSoc = MyBase.Columns("KeyRagSoc")
            Me.dcKeyCodFis = MyBase.Columns("KeyCodFis")
            Me.dcSubIns = MyBase.Columns("SubIns")
            Me.dcCodAnag = MyBase.Columns("CodAnag")
            Me.dcTipoDich = MyBase.Columns("TipoDich")
            Me.dcPrgTipoDichRed = MyBase.Columns("PrgTipoDichRed")
            Me.dcReddIrap = MyBase.Columns("ReddIrap")
            Me.dcPrgTipoDichIrap = MyBase.Columns("PrgTipoDichIrap")
            Me.dcTipoDichSemp770 = MyBase.Columns("TipoDichSemp770")
            Me.dcCorrIntParz770 = MyBase.Columns("CorrIntParz770")
            Me.dcTipoDichIrap = MyBase.Columns("TipoDichIrap")
            Me.dcTipoDichCNM = MyBase.Columns("TipoDichCNM")
            Me.dcIniPer = MyBase.Columns("IniPer")
            Me.dcFinPer = MyBase.Columns("FinPer")
            Me.dcSimulazione = MyBase.Columns("Simulazione")
            Me.dcPrgTipoDichCNM = MyBase.Columns("PrgTipoDichCNM")
            Me.dcFisDiv = MyBase.Columns("FisDiv")
            Me.dcCodFis = MyBase.Columns("CodFis")
            Me.dcParIva = MyBase.Columns("ParIva")
            Me.dcTelefono = MyBase.Columns("Telefono")
            Me.dcFax = MyBase.Columns("Fax")
            Me.dcNumRegImp = MyBase.Columns("NumRegImp")
            Me.dcAliIres = MyBase.Columns("AliIres")
            Me.dcAliIrap = MyBase.Columns("AliIrap")
            Me.dcCognome = MyBase.Columns("Cognome")
            Me.dcNome = MyBase.Columns("Nome")
            Me.dcCittad = MyBase.Columns("Cittad")
            Me.dcDatNas = MyBase.Columns("DatNas")
            Me.dcSesso = MyBase.Columns("Sesso")
            Me.dcCodComNas = MyBase.Columns("CodComNas")
            Me.dcComNas = MyBase.Columns("ComNas")
            Me.dcProNas = MyBase.Columns("ProNas")
            Me.dcSigla = MyBase.Columns("Sigla")
            Me.dcStaEst = MyBase.Columns("StaEst")
            Me.dcCodEst = MyBase.Columns("CodEst")
            Me.dcFisEst = MyBase.Columns("FisEst")
            Me.dcRagSoc = MyBase.Columns("RagSoc")
            Me.dcCodComFis = MyBase.Columns("CodComFis")
            Me.dcComFis = MyBase.Columns("ComFis")
            Me.dcProFis = MyBase.Columns("ProFis")
            Me.dcIndFis = MyBase.Columns("IndFis")
            Me.dcCapFis = MyBase.Columns("CapFis")
            Me.dcCodComFor = MyBase.Columns("CodComFor")
            Me.dcComFor = MyBase.Columns("ComFor")
            Me.dcProFor = MyBase.Columns("ProFor")
            Me.dcIndFor = MyBase.Columns("IndFor")
            Me.dcCapFor = MyBase.Columns("CapFor")
            Me.dcRifConv = MyBase.Columns("RifConv")
            Me.dcCalcAliIres = MyBase.Columns("CalcAliIres")
            Me.dcIRES_2_1 = MyBase.Columns("IRES_2_1")
            Me.dcIRES_2_2 = MyBase.Columns("IRES_2_2")
            Me.dcIRES_2_3 = MyBase.Columns("IRES_2_3")
            Me.dcIRES_2_4 = MyBase.Columns("IRES_2_4")
            Me.dcIRES_2_5 = MyBase.Columns("IRES_2_5")
            Me.dcIRES_2_6 = MyBase.Columns("IRES_2_6")
            Me.dcIRES_1_1 = MyBase.Columns("IRES_1_1")
            Me.dcIRES_1_2 = MyBase.Columns("IRES_1_2")
            Me.dcIRES_1_3 = MyBase.Columns("IRES_1_3")
            Me.dcIRES_1_4 = MyBase.Columns("IRES_1_4")
            Me.dcIRES_1_5 = MyBase.Columns("IRES_1_5")
            Me.dcIRES_1_6 = MyBase.Columns("IRES_1_6")
            Me.dcCalcAliIrap = MyBase.Columns("CalcAliIrap")
            Me.dcAli_2_1 = MyBase.Columns("Ali_2_1")
            Me.dcAli_2_2 = MyBase.Columns("Ali_2_2")
            Me.dcAli_2_3 = MyBase.Columns("Ali_2_3")
            Me.dcAli_2_4 = MyBase.Columns("Ali_2_4")
            Me.dcAli_2_5 = MyBase.Columns("Ali_2_5")
            Me.dcAli_2_6 = MyBase.Columns("Ali_2_6")
            Me.dcAli_1_1 = MyBase.Columns("Ali_1_1")
            Me.dcAli_1_2 = MyBase.Columns("Ali_1_2")
            Me.dcAli_1_3 = MyBase.Columns("Ali_1_3")
            Me.dcAli_1_4 = MyBase.Columns("Ali_1_4")
            Me.dcAli_1_5 = MyBase.Columns("Ali_1_5")
            Me.dcAli_1_6 = MyBase.Columns("Ali_1_6")
            Me.dcLiqFall = MyBase.Columns("LiqFall")
            Me.dcCodif = MyBase.Columns("Codif")
            Me.dcDesAt = MyBase.Columns("DesAt")
            Me.dcTassazione = MyBase.Columns("Tassazione")
            Me.dcTrasparenza = MyBase.Columns("Trasparenza")
            Me.dcGeneraScCont = MyBase.Columns("GeneraScCont")
            Me.dcTassCons = MyBase.Columns("TassCons")
            Me.dcTrust = MyBase.Columns("Trust")
            Me.dcRegimeSIIQ = MyBase.Columns("RegimeSIIQ")
            Me.dcFlagIAnnoFisc = MyBase.Columns("FlagIAnnoFisc")
            Me.dcFlagIAnnoDed = MyBase.Columns("FlagIAnnoDed")
            Me.dcRicStorico = MyBase.Columns("RicStorico")
            Me.dcCalcIres = MyBase.Columns("CalcIres")
            Me.dcCalcIrap = MyBase.Columns("CalcIrap")
            Me.dcEMail = MyBase.Columns("EMail")
            Me.dcNonInviareMail = MyBase.Columns("NonInviareMail")
            Me.dcMailInviata = MyBase.Columns("MailInviata")
            Me.dcAttCess = MyBase.Columns("AttCess")
            Me.dcCodReg = MyBase.Columns("CodReg")
            Me.dcCodAtt = MyBase.Columns("CodAtt")
            Me.dcDesAtt = MyBase.Columns("DesAtt")
            Me.dcTipoCont = MyBase.Columns("TipoCont")
            Me.dcImpCon = MyBase.Columns("ImpCon")
            Me.dcStatoDiv = MyBase.Columns("StatoDiv")
            Me.dcStatoPF = MyBase.Columns("StatoPF")
            Me.dcRegione = MyBase.Columns("Regione")
            Me.dcCalcDispIrap = MyBase.Columns("CalcDispIrap")
            Me.dcCodSog = MyBase.Columns("CodSog")
            Me.dcDispIrap = MyBase.Columns("DispIrap")
            Me.dcSituaz = MyBase.Columns("Situaz")
            Me.dcNatura = MyBase.Columns("Natura")
            Me.dcCodRegOld = MyBase.Columns("CodRegOld")
            Me.dcRegioneOld = MyBase.Columns("RegioneOld")
            Me.dcImpConOld = MyBase.Columns("ImpConOld")
            Me.dcCodAttOld = MyBase.Columns("CodAttOld")
            Me.dcDesAttOld = MyBase.Columns("DesAttOld")
            Me.dcCalcDispIrapOld = MyBase.Columns("CalcDispIrapOld")
            Me.dcCodSogOld = MyBase.Columns("CodSogOld")
            Me.dcDispIrapOld = MyBase.Columns("DispIrapOld")
            Me.dcEditCampiCol = MyBase.Columns("EditCampiCol")
            Me.dcVariazioneCodFis = MyBase.Columns("VariazioneCodFis")
            Me.dcStatoDivPost = MyBase.Columns("StatoDivPost")
            Me.dcSocInCorso = MyBase.Columns("SocInCorso")
            Me.dcMaggiorazioneIres = MyBase.Columns("MaggiorazioneIres")
            Me.dcMaggiIresAnnoPrec = MyBase.Columns("MaggiIresAnnoPrec")
            Me.dcCollImmobiliDis = MyBase.Columns("CollImmobiliDis")
            Me.dcMailInviataRiep = MyBase.Columns("MailInviataRiep")
            Me.dcNonResidente = MyBase.Columns("NonResidente")
            Me.dcStabOrg = MyBase.Columns("StabOrg")
            Me.dcImpresaSociale = MyBase.Columns("ImpresaSociale")
            Me.dcCodCafCassFisc = MyBase.Columns("CodCafCassFisc")
            Me.dcAddIRES = MyBase.Columns("AddIRES")
            Me.dcContMagg = MyBase.Columns("ContMagg")
            Me.dcAddIRESNew = MyBase.Columns("AddIRESNew")
            Me.dcNoContPrimaNota = MyBase.Columns("NoContPrimaNota")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
        End Sub

    End Class

End Class
