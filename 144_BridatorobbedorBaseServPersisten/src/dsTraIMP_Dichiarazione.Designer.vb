Option Explicit On
Option Strict Off
Option Infer On
Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Data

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

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtIMP_001 As _IMP_001DataTable
        
        Public Overloads ReadOnly Property IRES_2_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_1Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_1Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_2_2 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_2Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_2Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_2Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_2_2Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_2_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_2Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_2Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_2_3 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_3Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_3Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_3Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_2_3Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_2_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_3Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_3Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_2_4 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_4Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_4Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_4Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_2_4Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_2_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_4Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_4Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_2_5 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_5Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_5Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_5Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_2_5Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_2_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_5Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_5Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_2_6 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_6Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_6Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_6Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_2_6Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_2_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_2_6Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_2_6Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_1_1 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_1Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_1Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_1Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_1_1Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_1_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_1Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_1Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_1_2 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_2Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_2Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_2Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_1_2Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_1_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_2Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_2Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_1_3 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_3Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_3Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_3Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_1_3Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_1_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_3Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_3Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_1_4 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_4Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_4Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_4Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_1_4Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_1_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_4Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_4Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_1_5 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_5Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_5Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_5Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_1_5Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_1_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_5Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_5Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property IRES_1_6 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_6Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_6Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_6Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.IRES_1_6Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property IRES_1_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.IRES_1_6Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.IRES_1_6Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Property CalcAliIrap As Short
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.CalcAliIrapColumn
                Dim objValue As Object = Me(objCol)
                Dim mValue As Short = MyBase.GetFieldShort(objValue, Me.dtIMP_001.CalcAliIrapColumn.ColumnName)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.CalcAliIrapColumn
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.CalcAliIrapColumn.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads Property Ali_2_1 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_1Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_1Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_1Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_2_1Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_2_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_1Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_1Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_2_2 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_2Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_2Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_2Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_2_2Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_2_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_2Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_2Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_2_3 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_3Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_3Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_3Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_2_3Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_2_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_3Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_3Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_2_4 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_4Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_4Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_4Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_2_4Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_2_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_4Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_4Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_2_5 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_5Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_5Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_5Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_2_5Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_2_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_5Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_5Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_2_6 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_6Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_6Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_6Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_2_6Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_2_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_2_6Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_2_6Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_1_1 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_1Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_1_1Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_1Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_1_1Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_1_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_1Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_1_1Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_1_2 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_2Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_1_2Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_2Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_1_2Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_1_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_2Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_1_2Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_1_3 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_3Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_1_3Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_3Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_1_3Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_1_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_3Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_1_3Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
        Public Overloads Property Ali_1_4 As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_4Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_1_4Column.ColumnName, False)
                Me(objCol) = objValue
                Return mValue
            End Get
            
            Set
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_4Column
                Dim objValue As Object = Me(objCol)
                MyBase.SetField(objValue, value, Me.dtIMP_001.Ali_1_4Column.ColumnName)
                Me(objCol) = objValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ali_1_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objCol As Global.System.Data.DataColumn = Me.dtIMP_001.Ali_1_4Column
                Dim objValue As Object = Me(objCol)
                Dim mValue As Decimal = MyBase.GetFieldDec(objValue, Me.dtIMP_001.Ali_1_4Column.ColumnName, bolNegative)
                Me(objCol) = objValue
                Return mValue
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_016DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Private dcFLAG As Global.System.Data.DataColumn
        
        Private dcDatVar As Global.System.Data.DataColumn
        
        Private dcOraVar As Global.System.Data.DataColumn
        
        Private dcFlagEdit As Global.System.Data.DataColumn
        
        Private dcChiavePadre As Global.System.Data.DataColumn
        
        Private dcChiaveCustom As Global.System.Data.DataColumn
        
        Private dcRipContab As Global.System.Data.DataColumn
        
        Private dcTotale_CompEs As Global.System.Data.DataColumn
        
        Private dcTotale_PagPer As Global.System.Data.DataColumn
        
        Private dcCalc_H As Global.System.Data.DataColumn
        
        Private dcCalcImpAntIrap As Global.System.Data.DataColumn
        
        Private dcCalcImpAntIres As Global.System.Data.DataColumn
        
        Private dcH_Plus_Imp As Global.System.Data.DataColumn
        
        Private dcH_Plus_1 As Global.System.Data.DataColumn
        
        Private dcH_Plus_2 As Global.System.Data.DataColumn
        
        Private dcH_Plus_3 As Global.System.Data.DataColumn
        
        Private dcH_Plus_Res As Global.System.Data.DataColumn
        
        Private dcH_Plus_Irap As Global.System.Data.DataColumn
        
        Private dcH_1_Imp As Global.System.Data.DataColumn
        
        Private dcH_1_1 As Global.System.Data.DataColumn
        
        Private dcH_1_2 As Global.System.Data.DataColumn
        
        Private dcH_1_3 As Global.System.Data.DataColumn
        
        Private dcH_1_Res As Global.System.Data.DataColumn
        
        Private dcH_1_Irap As Global.System.Data.DataColumn
        
        Private dcH_2_Imp As Global.System.Data.DataColumn
        
        Private dcH_2_1 As Global.System.Data.DataColumn
        
        Private dcH_2_2 As Global.System.Data.DataColumn
        
        Private dcH_2_Res As Global.System.Data.DataColumn
        
        Private dcH_2_Irap As Global.System.Data.DataColumn
        
        Private dcH_3_Imp As Global.System.Data.DataColumn
        
        Private dcH_3_1 As Global.System.Data.DataColumn
        
        Private dcH_3_Res As Global.System.Data.DataColumn
        
        Private dcH_3_Irap As Global.System.Data.DataColumn
        
        Private dcH_Tot_Imp As Global.System.Data.DataColumn
        
        Private dcH_Tot_1 As Global.System.Data.DataColumn
        
        Private dcH_Tot_2 As Global.System.Data.DataColumn
        
        Private dcH_Tot_3 As Global.System.Data.DataColumn
        
        Private dcH_Tot_Res As Global.System.Data.DataColumn
        
        Private dcH_Tot_Irap As Global.System.Data.DataColumn
        
        Private dcH_Annota1 As Global.System.Data.DataColumn
        
        Private dcH_Annota2 As Global.System.Data.DataColumn
        
        Private dcH_Plus_1_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_1_1_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_2_1_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_Tot_1_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_Plus_2_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_1_2_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_2_2_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_3_2_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_Tot_2_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_Plus_Imp_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_1_Imp_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_2_Imp_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_3_Imp_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_Plus_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_1_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_Tot_NoIrap As Global.System.Data.DataColumn
        
        Private dcNoSoci_Tot_1 As Global.System.Data.DataColumn
        
        Private dcNoSoci_PagPer As Global.System.Data.DataColumn
        
        Private dcProf_Tot_1 As Global.System.Data.DataColumn
        
        Private dcProf_PagPer As Global.System.Data.DataColumn
        
        Private dcCoCoCo_Tot_1 As Global.System.Data.DataColumn
        
        Private dcCoCoCo_PagPer As Global.System.Data.DataColumn
        
        Private dcSocCoCoCo_PagPer As Global.System.Data.DataColumn
        
        Private dcSocCoCoCo_Tot_1 As Global.System.Data.DataColumn
        
        Private dcH_Ires0_CrePre As Global.System.Data.DataColumn
        
        Private dcH_Ires0_River As Global.System.Data.DataColumn
        
        Private dcH_Ires0_EccRiv As Global.System.Data.DataColumn
        
        Private dcH_Ires0_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_Ires0_EccCre As Global.System.Data.DataColumn
        
        Private dcH_Ires1_CrePre As Global.System.Data.DataColumn
        
        Private dcH_Ires1_River As Global.System.Data.DataColumn
        
        Private dcH_Ires1_EccRiv As Global.System.Data.DataColumn
        
        Private dcH_Ires1_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_Ires1_EccCre As Global.System.Data.DataColumn
        
        Private dcH_Ires2_CrePre As Global.System.Data.DataColumn
        
        Private dcH_Ires2_River As Global.System.Data.DataColumn
        
        Private dcH_Ires2_EccRiv As Global.System.Data.DataColumn
        
        Private dcH_Ires2_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_Ires2_EccCre As Global.System.Data.DataColumn
        
        Private dcH_Ires3_Accant As Global.System.Data.DataColumn
        
        Private dcH_Ires3_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_IresT_CrePre As Global.System.Data.DataColumn
        
        Private dcH_IresT_River As Global.System.Data.DataColumn
        
        Private dcH_IresT_EccRiv As Global.System.Data.DataColumn
        
        Private dcH_IresT_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_IresT_EccCre As Global.System.Data.DataColumn
        
        Private dcH_Irap0_CrePre As Global.System.Data.DataColumn
        
        Private dcH_Irap0_River As Global.System.Data.DataColumn
        
        Private dcH_Irap0_EccRiv As Global.System.Data.DataColumn
        
        Private dcH_Irap0_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_Irap0_EccCre As Global.System.Data.DataColumn
        
        Private dcH_Irap1_CrePre As Global.System.Data.DataColumn
        
        Private dcH_Irap1_River As Global.System.Data.DataColumn
        
        Private dcH_Irap1_EccRiv As Global.System.Data.DataColumn
        
        Private dcH_Irap1_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_Irap1_EccCre As Global.System.Data.DataColumn
        
        Private dcH_Irap2_CrePre As Global.System.Data.DataColumn
        
        Private dcH_Irap2_River As Global.System.Data.DataColumn
        
        Private dcH_Irap2_EccRiv As Global.System.Data.DataColumn
        
        Private dcH_Irap2_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_Irap2_EccCre As Global.System.Data.DataColumn
        
        Private dcH_IrapT_CrePre As Global.System.Data.DataColumn
        
        Private dcH_IrapT_River As Global.System.Data.DataColumn
        
        Private dcH_IrapT_EccRiv As Global.System.Data.DataColumn
        
        Private dcH_IrapT_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_IrapT_EccCre As Global.System.Data.DataColumn
        
        Private dcChkDiffArr As Global.System.Data.DataColumn
        
        Private dcDicuiImpDiffArr As Global.System.Data.DataColumn
        
        Private dcImpDiffArr As Global.System.Data.DataColumn
        
        Private dcSys_NumArc As Global.System.Data.DataColumn
        
        Private dcSys_Identity As Global.System.Data.DataColumn
        
        Private dcSys_NumDic As Global.System.Data.DataColumn
        
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcRipContab = MyBase.Columns("RipContab")
            Me.dcTotale_CompEs = MyBase.Columns("Totale_CompEs")
            Me.dcTotale_PagPer = MyBase.Columns("Totale_PagPer")
            Me.dcCalc_H = MyBase.Columns("Calc_H")
            Me.dcCalcImpAntIrap = MyBase.Columns("CalcImpAntIrap")
            Me.dcCalcImpAntIres = MyBase.Columns("CalcImpAntIres")
            Me.dcH_Plus_Imp = MyBase.Columns("H_Plus_Imp")
            Me.dcH_Plus_1 = MyBase.Columns("H_Plus_1")
            Me.dcH_Plus_2 = MyBase.Columns("H_Plus_2")
            Me.dcH_Plus_3 = MyBase.Columns("H_Plus_3")
            Me.dcH_Plus_Res = MyBase.Columns("H_Plus_Res")
            Me.dcH_Plus_Irap = MyBase.Columns("H_Plus_Irap")
            Me.dcH_1_Imp = MyBase.Columns("H_1_Imp")
            Me.dcH_1_1 = MyBase.Columns("H_1_1")
            Me.dcH_1_2 = MyBase.Columns("H_1_2")
            Me.dcH_1_3 = MyBase.Columns("H_1_3")
            Me.dcH_1_Res = MyBase.Columns("H_1_Res")
            Me.dcH_1_Irap = MyBase.Columns("H_1_Irap")
            Me.dcH_2_Imp = MyBase.Columns("H_2_Imp")
            Me.dcH_2_1 = MyBase.Columns("H_2_1")
            Me.dcH_2_2 = MyBase.Columns("H_2_2")
            Me.dcH_2_Res = MyBase.Columns("H_2_Res")
            Me.dcH_2_Irap = MyBase.Columns("H_2_Irap")
            Me.dcH_3_Imp = MyBase.Columns("H_3_Imp")
            Me.dcH_3_1 = MyBase.Columns("H_3_1")
            Me.dcH_3_Res = MyBase.Columns("H_3_Res")
            Me.dcH_3_Irap = MyBase.Columns("H_3_Irap")
            Me.dcH_Tot_Imp = MyBase.Columns("H_Tot_Imp")
            Me.dcH_Tot_1 = MyBase.Columns("H_Tot_1")
            Me.dcH_Tot_2 = MyBase.Columns("H_Tot_2")
            Me.dcH_Tot_3 = MyBase.Columns("H_Tot_3")
            Me.dcH_Tot_Res = MyBase.Columns("H_Tot_Res")
            Me.dcH_Tot_Irap = MyBase.Columns("H_Tot_Irap")
            Me.dcH_Annota1 = MyBase.Columns("H_Annota1")
            Me.dcH_Annota2 = MyBase.Columns("H_Annota2")
            Me.dcH_Plus_1_NoIrap = MyBase.Columns("H_Plus_1_NoIrap")
            Me.dcH_1_1_NoIrap = MyBase.Columns("H_1_1_NoIrap")
            Me.dcH_2_1_NoIrap = MyBase.Columns("H_2_1_NoIrap")
            Me.dcH_Tot_1_NoIrap = MyBase.Columns("H_Tot_1_NoIrap")
            Me.dcH_Plus_2_NoIrap = MyBase.Columns("H_Plus_2_NoIrap")
            Me.dcH_1_2_NoIrap = MyBase.Columns("H_1_2_NoIrap")
            Me.dcH_2_2_NoIrap = MyBase.Columns("H_2_2_NoIrap")
            Me.dcH_3_2_NoIrap = MyBase.Columns("H_3_2_NoIrap")
            Me.dcH_Tot_2_NoIrap = MyBase.Columns("H_Tot_2_NoIrap")
            Me.dcH_Plus_Imp_NoIrap = MyBase.Columns("H_Plus_Imp_NoIrap")
            Me.dcH_1_Imp_NoIrap = MyBase.Columns("H_1_Imp_NoIrap")
            Me.dcH_2_Imp_NoIrap = MyBase.Columns("H_2_Imp_NoIrap")
            Me.dcH_3_Imp_NoIrap = MyBase.Columns("H_3_Imp_NoIrap")
            Me.dcH_Plus_NoIrap = MyBase.Columns("H_Plus_NoIrap")
            Me.dcH_1_NoIrap = MyBase.Columns("H_1_NoIrap")
            Me.dcH_Tot_NoIrap = MyBase.Columns("H_Tot_NoIrap")
            Me.dcNoSoci_Tot_1 = MyBase.Columns("NoSoci_Tot_1")
            Me.dcNoSoci_PagPer = MyBase.Columns("NoSoci_PagPer")
            Me.dcProf_Tot_1 = MyBase.Columns("Prof_Tot_1")
            Me.dcProf_PagPer = MyBase.Columns("Prof_PagPer")
            Me.dcCoCoCo_Tot_1 = MyBase.Columns("CoCoCo_Tot_1")
            Me.dcCoCoCo_PagPer = MyBase.Columns("CoCoCo_PagPer")
            Me.dcSocCoCoCo_PagPer = MyBase.Columns("SocCoCoCo_PagPer")
            Me.dcSocCoCoCo_Tot_1 = MyBase.Columns("SocCoCoCo_Tot_1")
            Me.dcH_Ires0_CrePre = MyBase.Columns("H_Ires0_CrePre")
            Me.dcH_Ires0_River = MyBase.Columns("H_Ires0_River")
            Me.dcH_Ires0_EccRiv = MyBase.Columns("H_Ires0_EccRiv")
            Me.dcH_Ires0_CreCorr = MyBase.Columns("H_Ires0_CreCorr")
            Me.dcH_Ires0_EccCre = MyBase.Columns("H_Ires0_EccCre")
            Me.dcH_Ires1_CrePre = MyBase.Columns("H_Ires1_CrePre")
            Me.dcH_Ires1_River = MyBase.Columns("H_Ires1_River")
            Me.dcH_Ires1_EccRiv = MyBase.Columns("H_Ires1_EccRiv")
            Me.dcH_Ires1_CreCorr = MyBase.Columns("H_Ires1_CreCorr")
            Me.dcH_Ires1_EccCre = MyBase.Columns("H_Ires1_EccCre")
            Me.dcH_Ires2_CrePre = MyBase.Columns("H_Ires2_CrePre")
            Me.dcH_Ires2_River = MyBase.Columns("H_Ires2_River")
            Me.dcH_Ires2_EccRiv = MyBase.Columns("H_Ires2_EccRiv")
            Me.dcH_Ires2_CreCorr = MyBase.Columns("H_Ires2_CreCorr")
            Me.dcH_Ires2_EccCre = MyBase.Columns("H_Ires2_EccCre")
            Me.dcH_Ires3_Accant = MyBase.Columns("H_Ires3_Accant")
            Me.dcH_Ires3_CreCorr = MyBase.Columns("H_Ires3_CreCorr")
            Me.dcH_IresT_CrePre = MyBase.Columns("H_IresT_CrePre")
            Me.dcH_IresT_River = MyBase.Columns("H_IresT_River")
            Me.dcH_IresT_EccRiv = MyBase.Columns("H_IresT_EccRiv")
            Me.dcH_IresT_CreCorr = MyBase.Columns("H_IresT_CreCorr")
            Me.dcH_IresT_EccCre = MyBase.Columns("H_IresT_EccCre")
            Me.dcH_Irap0_CrePre = MyBase.Columns("H_Irap0_CrePre")
            Me.dcH_Irap0_River = MyBase.Columns("H_Irap0_River")
            Me.dcH_Irap0_EccRiv = MyBase.Columns("H_Irap0_EccRiv")
            Me.dcH_Irap0_CreCorr = MyBase.Columns("H_Irap0_CreCorr")
            Me.dcH_Irap0_EccCre = MyBase.Columns("H_Irap0_EccCre")
            Me.dcH_Irap1_CrePre = MyBase.Columns("H_Irap1_CrePre")
            Me.dcH_Irap1_River = MyBase.Columns("H_Irap1_River")
            Me.dcH_Irap1_EccRiv = MyBase.Columns("H_Irap1_EccRiv")
            Me.dcH_Irap1_CreCorr = MyBase.Columns("H_Irap1_CreCorr")
            Me.dcH_Irap1_EccCre = MyBase.Columns("H_Irap1_EccCre")
            Me.dcH_Irap2_CrePre = MyBase.Columns("H_Irap2_CrePre")
            Me.dcH_Irap2_River = MyBase.Columns("H_Irap2_River")
            Me.dcH_Irap2_EccRiv = MyBase.Columns("H_Irap2_EccRiv")
            Me.dcH_Irap2_CreCorr = MyBase.Columns("H_Irap2_CreCorr")
            Me.dcH_Irap2_EccCre = MyBase.Columns("H_Irap2_EccCre")
            Me.dcH_IrapT_CrePre = MyBase.Columns("H_IrapT_CrePre")
            Me.dcH_IrapT_River = MyBase.Columns("H_IrapT_River")
            Me.dcH_IrapT_EccRiv = MyBase.Columns("H_IrapT_EccRiv")
            Me.dcH_IrapT_CreCorr = MyBase.Columns("H_IrapT_CreCorr")
            Me.dcH_IrapT_EccCre = MyBase.Columns("H_IrapT_EccCre")
            Me.dcChkDiffArr = MyBase.Columns("ChkDiffArr")
            Me.dcDicuiImpDiffArr = MyBase.Columns("DicuiImpDiffArr")
            Me.dcImpDiffArr = MyBase.Columns("ImpDiffArr")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
    End Class
    
End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _IMP_016Row
        Inherits DataRowBase
        
        Private dtIMP_016 As _IMP_016DataTable
        
        Public ReadOnly Property H_Plus_1_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_1_NoIrapColumn), Me.dtIMP_016.H_Plus_1_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_1_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_1_NoIrapColumn), Me.dtIMP_016.H_1_1_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_1_1_NoIrapColumn), value, Me.dtIMP_016.H_1_1_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_1_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_1_NoIrapColumn), Me.dtIMP_016.H_1_1_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_2_1_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_2_1_NoIrapColumn), Me.dtIMP_016.H_2_1_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_2_1_NoIrapColumn), value, Me.dtIMP_016.H_2_1_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_2_1_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_2_1_NoIrapColumn), Me.dtIMP_016.H_2_1_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Tot_1_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Tot_1_NoIrapColumn), Me.dtIMP_016.H_Tot_1_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_Tot_1_NoIrapColumn), value, Me.dtIMP_016.H_Tot_1_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Tot_1_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Tot_1_NoIrapColumn), Me.dtIMP_016.H_Tot_1_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Plus_2_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_2_NoIrapColumn), Me.dtIMP_016.H_Plus_2_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_Plus_2_NoIrapColumn), value, Me.dtIMP_016.H_Plus_2_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_2_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_2_NoIrapColumn), Me.dtIMP_016.H_Plus_2_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_2_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_2_NoIrapColumn), Me.dtIMP_016.H_1_2_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_1_2_NoIrapColumn), value, Me.dtIMP_016.H_1_2_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_2_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_2_NoIrapColumn), Me.dtIMP_016.H_1_2_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_2_2_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_2_2_NoIrapColumn), Me.dtIMP_016.H_2_2_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_2_2_NoIrapColumn), value, Me.dtIMP_016.H_2_2_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_2_2_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_2_2_NoIrapColumn), Me.dtIMP_016.H_2_2_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_3_2_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_3_2_NoIrapColumn), Me.dtIMP_016.H_3_2_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_3_2_NoIrapColumn), value, Me.dtIMP_016.H_3_2_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_3_2_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_3_2_NoIrapColumn), Me.dtIMP_016.H_3_2_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Tot_2_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Tot_2_NoIrapColumn), Me.dtIMP_016.H_Tot_2_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_Tot_2_NoIrapColumn), value, Me.dtIMP_016.H_Tot_2_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Tot_2_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Tot_2_NoIrapColumn), Me.dtIMP_016.H_Tot_2_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Plus_Imp_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_Imp_NoIrapColumn), Me.dtIMP_016.H_Plus_Imp_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_Plus_Imp_NoIrapColumn), value, Me.dtIMP_016.H_Plus_Imp_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_Imp_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_Imp_NoIrapColumn), Me.dtIMP_016.H_Plus_Imp_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_Imp_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_Imp_NoIrapColumn), Me.dtIMP_016.H_1_Imp_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_1_Imp_NoIrapColumn), value, Me.dtIMP_016.H_1_Imp_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_Imp_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_Imp_NoIrapColumn), Me.dtIMP_016.H_1_Imp_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_2_Imp_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_2_Imp_NoIrapColumn), Me.dtIMP_016.H_2_Imp_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_2_Imp_NoIrapColumn), value, Me.dtIMP_016.H_2_Imp_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_2_Imp_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_2_Imp_NoIrapColumn), Me.dtIMP_016.H_2_Imp_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_3_Imp_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_3_Imp_NoIrapColumn), Me.dtIMP_016.H_3_Imp_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_3_Imp_NoIrapColumn), value, Me.dtIMP_016.H_3_Imp_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_3_Imp_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_3_Imp_NoIrapColumn), Me.dtIMP_016.H_3_Imp_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Plus_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_NoIrapColumn), Me.dtIMP_016.H_Plus_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_Plus_NoIrapColumn), value, Me.dtIMP_016.H_Plus_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Plus_NoIrapColumn), Me.dtIMP_016.H_Plus_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_NoIrapColumn), Me.dtIMP_016.H_1_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_1_NoIrapColumn), value, Me.dtIMP_016.H_1_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_1_NoIrapColumn), Me.dtIMP_016.H_1_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Tot_NoIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Tot_NoIrapColumn), Me.dtIMP_016.H_Tot_NoIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.H_Tot_NoIrapColumn), value, Me.dtIMP_016.H_Tot_NoIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Tot_NoIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.H_Tot_NoIrapColumn), Me.dtIMP_016.H_Tot_NoIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NoSoci_Tot_1() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.NoSoci_Tot_1Column), Me.dtIMP_016.NoSoci_Tot_1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.NoSoci_Tot_1Column), value, Me.dtIMP_016.NoSoci_Tot_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NoSoci_Tot_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.NoSoci_Tot_1Column), Me.dtIMP_016.NoSoci_Tot_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NoSoci_PagPer() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.NoSoci_PagPerColumn), Me.dtIMP_016.NoSoci_PagPerColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.NoSoci_PagPerColumn), value, Me.dtIMP_016.NoSoci_PagPerColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property NoSoci_PagPer(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.NoSoci_PagPerColumn), Me.dtIMP_016.NoSoci_PagPerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Prof_Tot_1() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.Prof_Tot_1Column), Me.dtIMP_016.Prof_Tot_1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.Prof_Tot_1Column), value, Me.dtIMP_016.Prof_Tot_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Prof_Tot_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.Prof_Tot_1Column), Me.dtIMP_016.Prof_Tot_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Prof_PagPer() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.Prof_PagPerColumn), Me.dtIMP_016.Prof_PagPerColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.Prof_PagPerColumn), value, Me.dtIMP_016.Prof_PagPerColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Prof_PagPer(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.Prof_PagPerColumn), Me.dtIMP_016.Prof_PagPerColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CoCoCo_Tot_1() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.CoCoCo_Tot_1Column), Me.dtIMP_016.CoCoCo_Tot_1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Decimal)(Me(Me.dtIMP_016.CoCoCo_Tot_1Column), value, Me.dtIMP_016.CoCoCo_Tot_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CoCoCo_Tot_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_016.CoCoCo_Tot_1Column), Me.dtIMP_016.CoCoCo_Tot_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraIMP_Dichiarazione
	Inherits DataSetBase
	
    Partial Public Class _IMP_016Row
        Inherits DataRowBase

        Public Property CoCoCo_PagPer As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.CoCoCo_PagPerColumn), dtIMP_016.CoCoCo_PagPerColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.CoCoCo_PagPerColumn), Value, dtIMP_016.CoCoCo_PagPerColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CoCoCo_PagPer(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.CoCoCo_PagPerColumn), dtIMP_016.CoCoCo_PagPerColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SocCoCoCo_PagPer As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.SocCoCoCo_PagPerColumn), dtIMP_016.SocCoCoCo_PagPerColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.SocCoCoCo_PagPerColumn), Value, dtIMP_016.SocCoCoCo_PagPerColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SocCoCoCo_PagPer(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.SocCoCoCo_PagPerColumn), dtIMP_016.SocCoCoCo_PagPerColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SocCoCoCo_Tot_1 As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.SocCoCoCo_Tot_1Column), dtIMP_016.SocCoCoCo_Tot_1Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.SocCoCoCo_Tot_1Column), Value, dtIMP_016.SocCoCoCo_Tot_1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SocCoCoCo_Tot_1(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.SocCoCoCo_Tot_1Column), dtIMP_016.SocCoCoCo_Tot_1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires0_CrePre As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_CrePreColumn), dtIMP_016.H_Ires0_CrePreColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires0_CrePreColumn), Value, dtIMP_016.H_Ires0_CrePreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires0_CrePre(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_CrePreColumn), dtIMP_016.H_Ires0_CrePreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires0_River As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_RiverColumn), dtIMP_016.H_Ires0_RiverColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires0_RiverColumn), Value, dtIMP_016.H_Ires0_RiverColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires0_River(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_RiverColumn), dtIMP_016.H_Ires0_RiverColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires0_EccRiv As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_EccRivColumn), dtIMP_016.H_Ires0_EccRivColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires0_EccRivColumn), Value, dtIMP_016.H_Ires0_EccRivColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires0_EccRiv(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_EccRivColumn), dtIMP_016.H_Ires0_EccRivColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires0_CreCorr As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_CreCorrColumn), dtIMP_016.H_Ires0_CreCorrColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires0_CreCorrColumn), Value, dtIMP_016.H_Ires0_CreCorrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires0_CreCorr(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_CreCorrColumn), dtIMP_016.H_Ires0_CreCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires0_EccCre As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_EccCreColumn), dtIMP_016.H_Ires0_EccCreColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires0_EccCreColumn), Value, dtIMP_016.H_Ires0_EccCreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires0_EccCre(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_EccCreColumn), dtIMP_016.H_Ires0_EccCreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires1_CrePre As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_CrePreColumn), dtIMP_016.H_Ires1_CrePreColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires1_CrePreColumn), Value, dtIMP_016.H_Ires1_CrePreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires1_CrePre(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_CrePreColumn), dtIMP_016.H_Ires1_CrePreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires1_River As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_RiverColumn), dtIMP_016.H_Ires1_RiverColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires1_RiverColumn), Value, dtIMP_016.H_Ires1_RiverColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires1_River(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_RiverColumn), dtIMP_016.H_Ires1_RiverColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires1_EccRiv As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_EccRivColumn), dtIMP_016.H_Ires1_EccRivColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires1_EccRivColumn), Value, dtIMP_016.H_Ires1_EccRivColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires1_EccRiv(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_EccRivColumn), dtIMP_016.H_Ires1_EccRivColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires1_CreCorr As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_CreCorrColumn), dtIMP_016.H_Ires1_CreCorrColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires1_CreCorrColumn), Value, dtIMP_016.H_Ires1_CreCorrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires1_CreCorr(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_CreCorrColumn), dtIMP_016.H_Ires1_CreCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires1_EccCre As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_EccCreColumn), dtIMP_016.H_Ires1_EccCreColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires1_EccCreColumn), Value, dtIMP_016.H_Ires1_EccCreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires1_EccCre(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_EccCreColumn), dtIMP_016.H_Ires1_EccCreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires2_CrePre As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_CrePreColumn), dtIMP_016.H_Ires2_CrePreColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires2_CrePreColumn), Value, dtIMP_016.H_Ires2_CrePreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires2_CrePre(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_CrePreColumn), dtIMP_016.H_Ires2_CrePreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires2_River As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_RiverColumn), dtIMP_016.H_Ires2_RiverColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires2_RiverColumn), Value, dtIMP_016.H_Ires2_RiverColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires2_River(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_RiverColumn), dtIMP_016.H_Ires2_RiverColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires2_EccRiv As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_EccRivColumn), dtIMP_016.H_Ires2_EccRivColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires2_EccRivColumn), Value, dtIMP_016.H_Ires2_EccRivColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires2_EccRiv(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_EccRivColumn), dtIMP_016.H_Ires2_EccRivColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires2_CreCorr As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_CreCorrColumn), dtIMP_016.H_Ires2_CreCorrColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires2_CreCorrColumn), Value, dtIMP_016.H_Ires2_CreCorrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires2_CreCorr(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_CreCorrColumn), dtIMP_016.H_Ires2_CreCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires2_EccCre As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_EccCreColumn), dtIMP_016.H_Ires2_EccCreColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires2_EccCreColumn), Value, dtIMP_016.H_Ires2_EccCreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires2_EccCre(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_EccCreColumn), dtIMP_016.H_Ires2_EccCreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires3_Accant As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires3_AccantColumn), dtIMP_016.H_Ires3_AccantColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires3_AccantColumn), Value, dtIMP_016.H_Ires3_AccantColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires3_Accant(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires3_AccantColumn), dtIMP_016.H_Ires3_AccantColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires3_CreCorr As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires3_CreCorrColumn), dtIMP_016.H_Ires3_CreCorrColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires3_CreCorrColumn), Value, dtIMP_016.H_Ires3_CreCorrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires3_CreCorr(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires3_CreCorrColumn), dtIMP_016.H_Ires3_CreCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_IresT_CrePre As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_IresT_CrePreColumn), dtIMP_016.H_IresT_CrePreColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_IresT_CrePreColumn), Value, dtIMP_016.H_IresT_CrePreColumn.ColumnName)
            End Set
        End Property


    End Class

End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_016Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


        Public ReadOnly Property H_IresT_CrePre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_CrePreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_IresT_CrePreColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_IresT_River As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_RiverColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_RiverColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_IresT_RiverColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_RiverColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_IresT_RiverColumn.ColumnName)
                Me(Me.dtIMP_016.H_IresT_RiverColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_IresT_River(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_RiverColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_RiverColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_IresT_RiverColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_IresT_EccRiv As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_EccRivColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_EccRivColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_IresT_EccRivColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_EccRivColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_IresT_EccRivColumn.ColumnName)
                Me(Me.dtIMP_016.H_IresT_EccRivColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_IresT_EccRiv(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_EccRivColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_EccRivColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_IresT_EccRivColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_IresT_CreCorr As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_CreCorrColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_CreCorrColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_IresT_CreCorrColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_CreCorrColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_IresT_CreCorrColumn.ColumnName)
                Me(Me.dtIMP_016.H_IresT_CreCorrColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_IresT_CreCorr(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_CreCorrColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_CreCorrColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_IresT_CreCorrColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_IresT_EccCre As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_EccCreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_EccCreColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_IresT_EccCreColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_EccCreColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_IresT_EccCreColumn.ColumnName)
                Me(Me.dtIMP_016.H_IresT_EccCreColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_IresT_EccCre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IresT_EccCreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IresT_EccCreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_IresT_EccCreColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap0_CrePre As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_CrePreColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap0_CrePreColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_CrePreColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap0_CrePreColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap0_CrePreColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap0_CrePre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_CrePreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap0_CrePreColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap0_River As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_RiverColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_RiverColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap0_RiverColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_RiverColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap0_RiverColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap0_RiverColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap0_River(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_RiverColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_RiverColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap0_RiverColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap0_EccRiv As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_EccRivColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_EccRivColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap0_EccRivColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_EccRivColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap0_EccRivColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap0_EccRivColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap0_EccRiv(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_EccRivColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_EccRivColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap0_EccRivColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap0_CreCorr As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_CreCorrColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_CreCorrColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap0_CreCorrColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_CreCorrColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap0_CreCorrColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap0_CreCorrColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap0_CreCorr(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_CreCorrColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_CreCorrColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap0_CreCorrColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap0_EccCre As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_EccCreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_EccCreColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap0_EccCreColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_EccCreColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap0_EccCreColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap0_EccCreColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap0_EccCre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap0_EccCreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap0_EccCreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap0_EccCreColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap1_CrePre As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_CrePreColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap1_CrePreColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_CrePreColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap1_CrePreColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap1_CrePreColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap1_CrePre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_CrePreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap1_CrePreColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap1_River As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_RiverColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_RiverColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap1_RiverColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_RiverColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap1_RiverColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap1_RiverColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap1_River(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_RiverColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_RiverColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap1_RiverColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap1_EccRiv As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_EccRivColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_EccRivColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap1_EccRivColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_EccRivColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap1_EccRivColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap1_EccRivColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap1_EccRiv(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_EccRivColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_EccRivColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap1_EccRivColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap1_CreCorr As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_CreCorrColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_CreCorrColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap1_CreCorrColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_CreCorrColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap1_CreCorrColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap1_CreCorrColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap1_CreCorr(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_CreCorrColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_CreCorrColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap1_CreCorrColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap1_EccCre As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_EccCreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_EccCreColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap1_EccCreColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_EccCreColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap1_EccCreColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap1_EccCreColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap1_EccCre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap1_EccCreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap1_EccCreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap1_EccCreColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap2_CrePre As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_CrePreColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap2_CrePreColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_CrePreColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap2_CrePreColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap2_CrePreColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap2_CrePre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_CrePreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap2_CrePreColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap2_River As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_RiverColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_RiverColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap2_RiverColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_RiverColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap2_RiverColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap2_RiverColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap2_River(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_RiverColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_RiverColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap2_RiverColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap2_EccRiv As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_EccRivColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_EccRivColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap2_EccRivColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_EccRivColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap2_EccRivColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap2_EccRivColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap2_EccRiv(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_EccRivColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_EccRivColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap2_EccRivColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap2_CreCorr As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_CreCorrColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_CreCorrColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap2_CreCorrColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_CreCorrColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap2_CreCorrColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap2_CreCorrColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap2_CreCorr(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_CreCorrColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_CreCorrColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap2_CreCorrColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_Irap2_EccCre As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_EccCreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_EccCreColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_Irap2_EccCreColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_EccCreColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_Irap2_EccCreColumn.ColumnName)
                Me(Me.dtIMP_016.H_Irap2_EccCreColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_Irap2_EccCre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_Irap2_EccCreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_Irap2_EccCreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_Irap2_EccCreColumn) = objValue

                Return decReturn
            End Get
        End Property

        Public Property H_IrapT_CrePre As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IrapT_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IrapT_CrePreColumn.ColumnName, False)
                Me(Me.dtIMP_016.H_IrapT_CrePreColumn) = objValue

                Return decReturn
            End Get

            Set(ByVal Value As Decimal)
                Dim objValue As Object = Me(Me.dtIMP_016.H_IrapT_CrePreColumn)
                SetField(objValue, Value, Me.dtIMP_016.H_IrapT_CrePreColumn.ColumnName)
                Me(Me.dtIMP_016.H_IrapT_CrePreColumn) = objValue
            End Set
        End Property

        Public ReadOnly Property H_IrapT_CrePre(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim objValue As Object = Me(Me.dtIMP_016.H_IrapT_CrePreColumn)
                Dim decReturn As Decimal = GetFieldDec(objValue, Me.dtIMP_016.H_IrapT_CrePreColumn.ColumnName, bolNegative)
                Me(Me.dtIMP_016.H_IrapT_CrePreColumn) = objValue

                Return decReturn
            End Get
        End Property


    End Class


End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_024Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtIMP_024 As _IMP_024DataTable
        
        Public Property ChiavePadre() As String
            Get 
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_024.ChiavePadreColumn), Me.dtIMP_024.ChiavePadreColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.ChiavePadreColumn), value, Me.dtIMP_024.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get 
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_024.ChiaveCustomColumn), Me.dtIMP_024.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.ChiaveCustomColumn), value, Me.dtIMP_024.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        
        Public Property RipContab() As String
            Get 
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_024.RipContabColumn), Me.dtIMP_024.RipContabColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.RipContabColumn), value, Me.dtIMP_024.RipContabColumn.ColumnName)
            End Set
        End Property
        
        Public Property Calc_H() As Short
            Get 
                Return MyBase.GetFieldShort(MyBase.Item(Me.dtIMP_024.Calc_HColumn), Me.dtIMP_024.Calc_HColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.Calc_HColumn), value, Me.dtIMP_024.Calc_HColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcImpDifIrap() As Short
            Get 
                Return MyBase.GetFieldShort(MyBase.Item(Me.dtIMP_024.CalcImpDifIrapColumn), Me.dtIMP_024.CalcImpDifIrapColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.CalcImpDifIrapColumn), value, Me.dtIMP_024.CalcImpDifIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property H_Plus_Imp() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_ImpColumn), Me.dtIMP_024.H_Plus_ImpColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_Plus_ImpColumn), value, Me.dtIMP_024.H_Plus_ImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_Imp(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_ImpColumn), Me.dtIMP_024.H_Plus_ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Plus_1() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_1Column), Me.dtIMP_024.H_Plus_1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_Plus_1Column), value, Me.dtIMP_024.H_Plus_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_1(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_1Column), Me.dtIMP_024.H_Plus_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Plus_2() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_2Column), Me.dtIMP_024.H_Plus_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_Plus_2Column), value, Me.dtIMP_024.H_Plus_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_2(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_2Column), Me.dtIMP_024.H_Plus_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Plus_3() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_3Column), Me.dtIMP_024.H_Plus_3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_Plus_3Column), value, Me.dtIMP_024.H_Plus_3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_3(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_3Column), Me.dtIMP_024.H_Plus_3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Plus_Res() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_ResColumn), Me.dtIMP_024.H_Plus_ResColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_Plus_ResColumn), value, Me.dtIMP_024.H_Plus_ResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_Res(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_ResColumn), Me.dtIMP_024.H_Plus_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_Plus_Irap() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_IrapColumn), Me.dtIMP_024.H_Plus_IrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_Plus_IrapColumn), value, Me.dtIMP_024.H_Plus_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_Plus_Irap(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_Plus_IrapColumn), Me.dtIMP_024.H_Plus_IrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_Imp() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_ImpColumn), Me.dtIMP_024.H_1_ImpColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_1_ImpColumn), value, Me.dtIMP_024.H_1_ImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_Imp(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_ImpColumn), Me.dtIMP_024.H_1_ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_1() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_1Column), Me.dtIMP_024.H_1_1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_1_1Column), value, Me.dtIMP_024.H_1_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_1(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_1Column), Me.dtIMP_024.H_1_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_2() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_2Column), Me.dtIMP_024.H_1_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_1_2Column), value, Me.dtIMP_024.H_1_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_2(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_2Column), Me.dtIMP_024.H_1_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_3() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_3Column), Me.dtIMP_024.H_1_3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_1_3Column), value, Me.dtIMP_024.H_1_3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_3(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_3Column), Me.dtIMP_024.H_1_3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_Res() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_ResColumn), Me.dtIMP_024.H_1_ResColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_1_ResColumn), value, Me.dtIMP_024.H_1_ResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_Res(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_ResColumn), Me.dtIMP_024.H_1_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_1_Irap() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_IrapColumn), Me.dtIMP_024.H_1_IrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_1_IrapColumn), value, Me.dtIMP_024.H_1_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_1_Irap(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_1_IrapColumn), Me.dtIMP_024.H_1_IrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_2_Imp() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_ImpColumn), Me.dtIMP_024.H_2_ImpColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_2_ImpColumn), value, Me.dtIMP_024.H_2_ImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_2_Imp(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_ImpColumn), Me.dtIMP_024.H_2_ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_2_1() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_1Column), Me.dtIMP_024.H_2_1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_2_1Column), value, Me.dtIMP_024.H_2_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_2_1(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_1Column), Me.dtIMP_024.H_2_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_2_2() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_2Column), Me.dtIMP_024.H_2_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_2_2Column), value, Me.dtIMP_024.H_2_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_2_2(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_2Column), Me.dtIMP_024.H_2_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_2_Res() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_ResColumn), Me.dtIMP_024.H_2_ResColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_2_ResColumn), value, Me.dtIMP_024.H_2_ResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_2_Res(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_ResColumn), Me.dtIMP_024.H_2_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_2_Irap() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_IrapColumn), Me.dtIMP_024.H_2_IrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_2_IrapColumn), value, Me.dtIMP_024.H_2_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_2_Irap(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_2_IrapColumn), Me.dtIMP_024.H_2_IrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_3_Imp() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_3_ImpColumn), Me.dtIMP_024.H_3_ImpColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_3_ImpColumn), value, Me.dtIMP_024.H_3_ImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_3_Imp(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_3_ImpColumn), Me.dtIMP_024.H_3_ImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property H_3_1() As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_3_1Column), Me.dtIMP_024.H_3_1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_024.H_3_1Column), value, Me.dtIMP_024.H_3_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property H_3_1(ByVal bolNegative As Boolean) As Decimal
            Get 
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_024.H_3_1Column), Me.dtIMP_024.H_3_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

#Region " Definizione delle Business Entity "

    Partial Public Class _IMP_035DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        Private dcChiavePadre As System.Data.DataColumn
        Private dcChiaveCustom As System.Data.DataColumn
        Private dcTrasfCont As System.Data.DataColumn
        Private dcQ_5_Calc As System.Data.DataColumn
        Private dcQ_5 As System.Data.DataColumn
        Private dcQ_6_Calc As System.Data.DataColumn
        Private dcQ_6 As System.Data.DataColumn
        Private dcQ_7_Calc As System.Data.DataColumn
        Private dcQ_7 As System.Data.DataColumn
        Private dcQ_8 As System.Data.DataColumn
        Private dcQ_53_Calc As System.Data.DataColumn
        Private dcQ_53 As System.Data.DataColumn
        Private dcQ_56_Calc As System.Data.DataColumn
        Private dcQ_56 As System.Data.DataColumn
        Private dcQ_58_Calc As System.Data.DataColumn
        Private dcQ_58 As System.Data.DataColumn
        Private dcCalcLeaseBkDed_01 As System.Data.DataColumn
        Private dcQuoLeaseBkDed_01 As System.Data.DataColumn
        Private dcQ_73Plus As System.Data.DataColumn
        Private dcQ_81_Calc As System.Data.DataColumn
        Private dcQ_81 As System.Data.DataColumn
        Private dcQ_83_Calc As System.Data.DataColumn
        Private dcQ_83 As System.Data.DataColumn
        Private dcQ_88 As System.Data.DataColumn
        Private dcQ_89_Calc As System.Data.DataColumn
        Private dcQ_89 As System.Data.DataColumn
        Private dcQ_90_Calc As System.Data.DataColumn
        Private dcQ_90 As System.Data.DataColumn
        Private dcQ_91 As System.Data.DataColumn
        Private dcQ_92_Calc As System.Data.DataColumn
        Private dcQ_92 As System.Data.DataColumn
        Private dcQ_93 As System.Data.DataColumn
        Private dcQ_94 As System.Data.DataColumn
        Private dcQ_101_Calc As System.Data.DataColumn
        Private dcQ_101 As System.Data.DataColumn
        Private dcQ_103_Calc As System.Data.DataColumn
        Private dcQ_103 As System.Data.DataColumn
        Private dcQ_CompAmmin_Calc As System.Data.DataColumn
        Private dcQ_CompAmmin As System.Data.DataColumn
        Private dcQ_CompCorrFut_Calc As System.Data.DataColumn
        Private dcQ_CompCorrFut As System.Data.DataColumn
        Private dcQ_105 As System.Data.DataColumn
        Private dcQ_109 As System.Data.DataColumn
        Private dcQ_110_Calc As System.Data.DataColumn
        Private dcQ_110 As System.Data.DataColumn
        Private dcQ_CompCorrPre_Calc As System.Data.DataColumn
        Private dcQ_CompCorrPre As System.Data.DataColumn
        Private dcQ_111 As System.Data.DataColumn
        Private dcQ_112 As System.Data.DataColumn
        Private dcQ_113 As System.Data.DataColumn
        Private dcQ_114 As System.Data.DataColumn
        Private dcQ_115 As System.Data.DataColumn
        Private dcQ_116 As System.Data.DataColumn
        Private dcQ_117 As System.Data.DataColumn
        Private dcQ_118 As System.Data.DataColumn
        Private dcQ_119 As System.Data.DataColumn
        Private dcQ_120 As System.Data.DataColumn
        Private dcQ_121 As System.Data.DataColumn
        Private dcQ_122 As System.Data.DataColumn
        Private dcQ_123 As System.Data.DataColumn
        Private dcQ_125 As System.Data.DataColumn
        Private dcQ_126 As System.Data.DataColumn
        Private dcQ_127 As System.Data.DataColumn
        Private dcQ_128 As System.Data.DataColumn
        Private dcQ_129 As System.Data.DataColumn
        Private dcQ_130 As System.Data.DataColumn
        Private dcQ_131 As System.Data.DataColumn
        Private dcQ_132 As System.Data.DataColumn
        Private dcQ_133 As System.Data.DataColumn
        Private dcQ_134_Calc As System.Data.DataColumn
        Private dcQ_134 As System.Data.DataColumn
        Private dcQ_135 As System.Data.DataColumn
        Private dcQ_136 As System.Data.DataColumn
        Private dcQ_137 As System.Data.DataColumn
        Private dcQ_138 As System.Data.DataColumn
        Private dcQ_139 As System.Data.DataColumn
        Private dcQ_140_Calc As System.Data.DataColumn
        Private dcQ_140 As System.Data.DataColumn
        Private dcQ_142_Calc As System.Data.DataColumn
        Private dcQ_142 As System.Data.DataColumn
        Private dcQ_143 As System.Data.DataColumn
        Private dcQ_154 As System.Data.DataColumn
        Private dcQ_156 As System.Data.DataColumn
        Private dcQ_157 As System.Data.DataColumn
        Private dcQ_158 As System.Data.DataColumn
        Private dcFille05 As System.Data.DataColumn
        Private dcQ_159 As System.Data.DataColumn
        Private dcRias01_Calc As System.Data.DataColumn
        Private dcQ_Rias01 As System.Data.DataColumn
        Private dcQ_Minu01Tot As System.Data.DataColumn
        Private dcQ_167 As System.Data.DataColumn
        Private dcQ_171 As System.Data.DataColumn
        Private dcQ_172 As System.Data.DataColumn
        Private dcQ_173 As System.Data.DataColumn
        Private dcQ_174 As System.Data.DataColumn
        Private dcQ_175 As System.Data.DataColumn
        Private dcQ_176 As System.Data.DataColumn
        Private dcRias02_Calc As System.Data.DataColumn
        Private dcQ_Rias02 As System.Data.DataColumn
        Private dcQ_Minu02Tot As System.Data.DataColumn
        Private dcQ_183 As System.Data.DataColumn
        Private dcQ_187 As System.Data.DataColumn
        Private dcQ_188 As System.Data.DataColumn
        Private dcQ_189 As System.Data.DataColumn
        Private dcQ_190 As System.Data.DataColumn
        Private dcQ_191 As System.Data.DataColumn
        Private dcQ_192 As System.Data.DataColumn
        Private dcQ_193 As System.Data.DataColumn
        Private dcQ_194 As System.Data.DataColumn
        Private dcQ_195 As System.Data.DataColumn
        Private dcQ_242_Calc As System.Data.DataColumn
        Private dcQ_242 As System.Data.DataColumn
        Private dcImpFutura As System.Data.DataColumn
        Private dcQ_245Min As System.Data.DataColumn
        Private dcImpIndEs As System.Data.DataColumn
        Private dcQ_171_Calc As System.Data.DataColumn
        Private dcAmmort_A_10_Calc As System.Data.DataColumn
        Private dcAmmort_A_10 As System.Data.DataColumn
        Private dcAmmort_B_10_Calc As System.Data.DataColumn
        Private dcAmmort_B_10 As System.Data.DataColumn
        Private dcImpFutura_Calc As System.Data.DataColumn
        Private dcImpIndEs_Calc As System.Data.DataColumn
        Private dcAmmSpRic_Calc As System.Data.DataColumn
        Private dcAmmSpRic As System.Data.DataColumn
        Private dcS_AmmMarchi As System.Data.DataColumn
        Private dcRecEccCalc As System.Data.DataColumn
        Private dcRecEcc As System.Data.DataColumn
        Private dcRip_01 As System.Data.DataColumn
        Private dcRip_02 As System.Data.DataColumn
        Private dcAcqBeni As System.Data.DataColumn
        Private dcAmmTerFab As System.Data.DataColumn
        Private dcS_AmmMarchi_Calc As System.Data.DataColumn
        Private dcSaldiAttivi_Calc As System.Data.DataColumn
        Private dcSaldiAttivi As System.Data.DataColumn
        Private dcRiassoImpia_Calc As System.Data.DataColumn
        Private dcRiassoImpia As System.Data.DataColumn
        Private dcRiassoFabbr_Calc As System.Data.DataColumn
        Private dcRiassoFabbr As System.Data.DataColumn
        Private dcRiassoBeniM_Calc As System.Data.DataColumn
        Private dcRiassoBeniM As System.Data.DataColumn
        Private dcRiassoMarch_Calc As System.Data.DataColumn
        Private dcRiassomarch As System.Data.DataColumn
        Private dcQ_RiassoMar_Calc As System.Data.DataColumn
        Private dcQ_Riassomarch As System.Data.DataColumn
        Private dcQ_AmmoBeni_Calc As System.Data.DataColumn
        Private dcQ_AmmoBeni As System.Data.DataColumn
        Private dcQ_AmmoMarc_Calc As System.Data.DataColumn
        Private dcQ_AmmoMarc As System.Data.DataColumn
        Private dcQ_RiasAmmo_Calc As System.Data.DataColumn
        Private dcQ_RiasAmmo As System.Data.DataColumn
        Private dcQ_RiasTerr_Calc As System.Data.DataColumn
        Private dcQ_RiasTerr As System.Data.DataColumn
        Private dcQ_RiasSaldi_Calc As System.Data.DataColumn
        Private dcQ_RiasSaldi As System.Data.DataColumn
        Private dcQ_BeniInde As System.Data.DataColumn
        Private dcQ_RiassQuo_Calc As System.Data.DataColumn
        Private dcQ_RiassQuo As System.Data.DataColumn
        Private dcAmmTerFab_Calc As System.Data.DataColumn
        Private dcQ_IndeDipDed As System.Data.DataColumn
        Private dcCalc_A_9_r2 As System.Data.DataColumn
        Private dcRiasso_A_9Min1 As System.Data.DataColumn
        Private dcCalc_A_9_r3 As System.Data.DataColumn
        Private dcRiasso_A_9Min1b As System.Data.DataColumn
        Private dcCalc_B_9_r2 As System.Data.DataColumn
        Private dcRiasso_B_9Min1 As System.Data.DataColumn
        Private dcCalc_B_9_r3 As System.Data.DataColumn
        Private dcRiasso_B_9Min1b As System.Data.DataColumn
        Private dcCalc_C_9_r2 As System.Data.DataColumn
        Private dcRiasso_C_9Min1 As System.Data.DataColumn
        Private dcCalc_C_9_r3 As System.Data.DataColumn
        Private dcRiasso_C_9Min1b As System.Data.DataColumn
        Private dcCalc_A_10_r2 As System.Data.DataColumn
        Private dcRiasso_A_10Min1 As System.Data.DataColumn
        Private dcCalc_A_10_r3 As System.Data.DataColumn
        Private dcRiasso_A_10Min1b As System.Data.DataColumn
        Private dcCalc_B_10_r2 As System.Data.DataColumn
        Private dcRiasso_B_10Min1 As System.Data.DataColumn
        Private dcCalc_B_10_r3 As System.Data.DataColumn
        Private dcRiasso_B_10Min1b As System.Data.DataColumn
        Private dcCalc_C_10_r2 As System.Data.DataColumn
        Private dcRiasso_C_10Min1 As System.Data.DataColumn
        Private dcCalc_C_10_r3 As System.Data.DataColumn
        Private dcRiasso_C_10Min1b As System.Data.DataColumn
        Private dcRiasso_A_12_c1_Calc As System.Data.DataColumn
        Private dcRiasso_A_12_c1 As System.Data.DataColumn
        Private dcRiasso_B_12_c1_Calc As System.Data.DataColumn
        Private dcRiasso_B_12_c1 As System.Data.DataColumn
        Private dcRiasso_C_12_c1_Calc As System.Data.DataColumn
        Private dcRiasso_C_12_c1 As System.Data.DataColumn
        Private dcRias01_Calc_N As System.Data.DataColumn
        Private dcQ_Rias01_N As System.Data.DataColumn
        Private dcQ_Plus01_N As System.Data.DataColumn
        Private dcQ_Minu01_N As System.Data.DataColumn
        Private dcQ_Minu01Tot_N As System.Data.DataColumn
        Private dcRias02_Calc_N As System.Data.DataColumn
        Private dcQ_Rias02_N As System.Data.DataColumn
        Private dcQ_Plus02_N As System.Data.DataColumn
        Private dcQ_Minu02_N As System.Data.DataColumn
        Private dcDiCuiAmmo_Calc_N As System.Data.DataColumn
        Private dcQ_Ammo02_N As System.Data.DataColumn
        Private dcQ_Minu02Tot_N As System.Data.DataColumn
        Private dcQ_Calc167a As System.Data.DataColumn
        Private dcQ_167a As System.Data.DataColumn
        Private dcAltriRicaviCont As System.Data.DataColumn
        Private dcRiassoCanoniFlag As System.Data.DataColumn
        Private dcRiassoCanoniCalc As System.Data.DataColumn
        Private dcRiassoCanoniMan As System.Data.DataColumn
        Private dcRiassoCanoniFlag2 As System.Data.DataColumn
        Private dcRiassoCanoniCalc2 As System.Data.DataColumn
        Private dcRiassoCanoniMan2 As System.Data.DataColumn
        Private dcImpContrMan As System.Data.DataColumn
        Private dcImpo01 As System.Data.DataColumn
        Private dcImpo02 As System.Data.DataColumn
        Private dcDesQ_8 As System.Data.DataColumn
        Private dcDesQ_94 As System.Data.DataColumn
        Private dcDesQ_105 As System.Data.DataColumn
        Private dcDesQ_143 As System.Data.DataColumn
        Private dcDesQ_159 As System.Data.DataColumn
        Private dcDesQ_167 As System.Data.DataColumn
        Private dcDesQ_176 As System.Data.DataColumn
        Private dcDesQ_183 As System.Data.DataColumn
        Private dcDesQ_195 As System.Data.DataColumn
        Private dcAltreVarAum As System.Data.DataColumn
        Private dcIE_VarAumQuoteCalc As System.Data.DataColumn
        Private dcIE_VarAumQuote As System.Data.DataColumn
        Private dcIE_AltreVar As System.Data.DataColumn
        Private dcOneriImpiegoB7 As System.Data.DataColumn
        Private dcValContAmmoImm As System.Data.DataColumn
        Private dcValContAmmoMat As System.Data.DataColumn
        Private dcValContContr As System.Data.DataColumn
        Private dcVarDimContr As System.Data.DataColumn
        Private dcVarAumMate As System.Data.DataColumn
        Private dcValContMate As System.Data.DataColumn
        Private dcValContRicavi As System.Data.DataColumn
        Private dcVarDimRicavi As System.Data.DataColumn
        Private dcValContLoca As System.Data.DataColumn
        Private dcVarContAlRic As System.Data.DataColumn
        Private dcVarDimAlRic As System.Data.DataColumn
        Private dcQuoAmmoSosp_Calc As System.Data.DataColumn
        Private dcQuoAmmoSosp As System.Data.DataColumn
        Private dcSys_NumArc As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
        Private dcSys_NumDic As System.Data.DataColumn

        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcTrasfCont = MyBase.Columns("TrasfCont")
            Me.dcQ_5_Calc = MyBase.Columns("Q_5_Calc")
            Me.dcQ_5 = MyBase.Columns("Q_5")
            Me.dcQ_6_Calc = MyBase.Columns("Q_6_Calc")
            Me.dcQ_6 = MyBase.Columns("Q_6")
            Me.dcQ_7_Calc = MyBase.Columns("Q_7_Calc")
            Me.dcQ_7 = MyBase.Columns("Q_7")
            Me.dcQ_8 = MyBase.Columns("Q_8")
            Me.dcQ_53_Calc = MyBase.Columns("Q_53_Calc")
            Me.dcQ_53 = MyBase.Columns("Q_53")
            Me.dcQ_56_Calc = MyBase.Columns("Q_56_Calc")
            Me.dcQ_56 = MyBase.Columns("Q_56")
            Me.dcQ_58_Calc = MyBase.Columns("Q_58_Calc")
            Me.dcQ_58 = MyBase.Columns("Q_58")
            Me.dcCalcLeaseBkDed_01 = MyBase.Columns("CalcLeaseBkDed_01")
            Me.dcQuoLeaseBkDed_01 = MyBase.Columns("QuoLeaseBkDed_01")
            Me.dcQ_73Plus = MyBase.Columns("Q_73Plus")
            Me.dcQ_81_Calc = MyBase.Columns("Q_81_Calc")
            Me.dcQ_81 = MyBase.Columns("Q_81")
            Me.dcQ_83_Calc = MyBase.Columns("Q_83_Calc")
            Me.dcQ_83 = MyBase.Columns("Q_83")
            Me.dcQ_88 = MyBase.Columns("Q_88")
            Me.dcQ_89_Calc = MyBase.Columns("Q_89_Calc")
            Me.dcQ_89 = MyBase.Columns("Q_89")
            Me.dcQ_90_Calc = MyBase.Columns("Q_90_Calc")
            Me.dcQ_90 = MyBase.Columns("Q_90")
            Me.dcQ_91 = MyBase.Columns("Q_91")
            Me.dcQ_92_Calc = MyBase.Columns("Q_92_Calc")
            Me.dcQ_92 = MyBase.Columns("Q_92")
            Me.dcQ_93 = MyBase.Columns("Q_93")
            Me.dcQ_94 = MyBase.Columns("Q_94")
            Me.dcQ_101_Calc = MyBase.Columns("Q_101_Calc")
            Me.dcQ_101 = MyBase.Columns("Q_101")
            Me.dcQ_103_Calc = MyBase.Columns("Q_103_Calc")
            Me.dcQ_103 = MyBase.Columns("Q_103")
            Me.dcQ_CompAmmin_Calc = MyBase.Columns("Q_CompAmmin_Calc")
            Me.dcQ_CompAmmin = MyBase.Columns("Q_CompAmmin")
            Me.dcQ_CompCorrFut_Calc = MyBase.Columns("Q_CompCorrFut_Calc")
            Me.dcQ_CompCorrFut = MyBase.Columns("Q_CompCorrFut")
            Me.dcQ_105 = MyBase.Columns("Q_105")
            Me.dcQ_109 = MyBase.Columns("Q_109")
            Me.dcQ_110_Calc = MyBase.Columns("Q_110_Calc")
            Me.dcQ_110 = MyBase.Columns("Q_110")
            Me.dcQ_CompCorrPre_Calc = MyBase.Columns("Q_CompCorrPre_Calc")
            Me.dcQ_CompCorrPre = MyBase.Columns("Q_CompCorrPre")
            Me.dcQ_111 = MyBase.Columns("Q_111")
            Me.dcQ_112 = MyBase.Columns("Q_112")
            Me.dcQ_113 = MyBase.Columns("Q_113")
            Me.dcQ_114 = MyBase.Columns("Q_114")
            Me.dcQ_115 = MyBase.Columns("Q_115")
            Me.dcQ_116 = MyBase.Columns("Q_116")
            Me.dcQ_117 = MyBase.Columns("Q_117")
            Me.dcQ_118 = MyBase.Columns("Q_118")
            Me.dcQ_119 = MyBase.Columns("Q_119")
            Me.dcQ_120 = MyBase.Columns("Q_120")
            Me.dcQ_121 = MyBase.Columns("Q_121")
            Me.dcQ_122 = MyBase.Columns("Q_122")
            Me.dcQ_123 = MyBase.Columns("Q_123")
            Me.dcQ_125 = MyBase.Columns("Q_125")
            Me.dcQ_126 = MyBase.Columns("Q_126")
            Me.dcQ_127 = MyBase.Columns("Q_127")
            Me.dcQ_128 = MyBase.Columns("Q_128")
            Me.dcQ_129 = MyBase.Columns("Q_129")
            Me.dcQ_130 = MyBase.Columns("Q_130")
            Me.dcQ_131 = MyBase.Columns("Q_131")
            Me.dcQ_132 = MyBase.Columns("Q_132")
            Me.dcQ_133 = MyBase.Columns("Q_133")
            Me.dcQ_134_Calc = MyBase.Columns("Q_134_Calc")
            Me.dcQ_134 = MyBase.Columns("Q_134")
            Me.dcQ_135 = MyBase.Columns("Q_135")
            Me.dcQ_136 = MyBase.Columns("Q_136")
            Me.dcQ_137 = MyBase.Columns("Q_137")
            Me.dcQ_138 = MyBase.Columns("Q_138")
            Me.dcQ_139 = MyBase.Columns("Q_139")
            Me.dcQ_140_Calc = MyBase.Columns("Q_140_Calc")
            Me.dcQ_140 = MyBase.Columns("Q_140")
            Me.dcQ_142_Calc = MyBase.Columns("Q_142_Calc")
            Me.dcQ_142 = MyBase.Columns("Q_142")
            Me.dcQ_143 = MyBase.Columns("Q_143")
            Me.dcQ_154 = MyBase.Columns("Q_154")
            Me.dcQ_156 = MyBase.Columns("Q_156")
            Me.dcQ_157 = MyBase.Columns("Q_157")
            Me.dcQ_158 = MyBase.Columns("Q_158")
            Me.dcFille05 = MyBase.Columns("Fille05")
            Me.dcQ_159 = MyBase.Columns("Q_159")
            Me.dcRias01_Calc = MyBase.Columns("Rias01_Calc")
            Me.dcQ_Rias01 = MyBase.Columns("Q_Rias01")
            Me.dcQ_Minu01Tot = MyBase.Columns("Q_Minu01Tot")
            Me.dcQ_167 = MyBase.Columns("Q_167")
            Me.dcQ_171 = MyBase.Columns("Q_171")
            Me.dcQ_172 = MyBase.Columns("Q_172")
            Me.dcQ_173 = MyBase.Columns("Q_173")
            Me.dcQ_174 = MyBase.Columns("Q_174")
            Me.dcQ_175 = MyBase.Columns("Q_175")
            Me.dcQ_176 = MyBase.Columns("Q_176")
            Me.dcRias02_Calc = MyBase.Columns("Rias02_Calc")
            Me.dcQ_Rias02 = MyBase.Columns("Q_Rias02")
            Me.dcQ_Minu02Tot = MyBase.Columns("Q_Minu02Tot")
            Me.dcQ_183 = MyBase.Columns("Q_183")
            Me.dcQ_187 = MyBase.Columns("Q_187")
            Me.dcQ_188 = MyBase.Columns("Q_188")
            Me.dcQ_189 = MyBase.Columns("Q_189")
            Me.dcQ_190 = MyBase.Columns("Q_190")
            Me.dcQ_191 = MyBase.Columns("Q_191")
            Me.dcQ_192 = MyBase.Columns("Q_192")
            Me.dcQ_193 = MyBase.Columns("Q_193")
            Me.dcQ_194 = MyBase.Columns("Q_194")
            Me.dcQ_195 = MyBase.Columns("Q_195")
            Me.dcQ_242_Calc = MyBase.Columns("Q_242_Calc")
            Me.dcQ_242 = MyBase.Columns("Q_242")
            Me.dcImpFutura = MyBase.Columns("ImpFutura")
            Me.dcQ_245Min = MyBase.Columns("Q_245Min")
            Me.dcImpIndEs = MyBase.Columns("ImpIndEs")
            Me.dcQ_171_Calc = MyBase.Columns("Q_171_Calc")
            Me.dcAmmort_A_10_Calc = MyBase.Columns("Ammort_A_10_Calc")
            Me.dcAmmort_A_10 = MyBase.Columns("Ammort_A_10")
            Me.dcAmmort_B_10_Calc = MyBase.Columns("Ammort_B_10_Calc")
            Me.dcAmmort_B_10 = MyBase.Columns("Ammort_B_10")
            Me.dcImpFutura_Calc = MyBase.Columns("ImpFutura_Calc")
            Me.dcImpIndEs_Calc = MyBase.Columns("ImpIndEs_Calc")
            Me.dcAmmSpRic_Calc = MyBase.Columns("AmmSpRic_Calc")
            Me.dcAmmSpRic = MyBase.Columns("AmmSpRic")
            Me.dcS_AmmMarchi = MyBase.Columns("S_AmmMarchi")
            Me.dcRecEccCalc = MyBase.Columns("RecEccCalc")
            Me.dcRecEcc = MyBase.Columns("RecEcc")
            Me.dcRip_01 = MyBase.Columns("Rip_01")
            Me.dcRip_02 = MyBase.Columns("Rip_02")
            Me.dcAcqBeni = MyBase.Columns("AcqBeni")
            Me.dcAmmTerFab = MyBase.Columns("AmmTerFab")
            Me.dcS_AmmMarchi_Calc = MyBase.Columns("S_AmmMarchi_Calc")
            Me.dcSaldiAttivi_Calc = MyBase.Columns("SaldiAttivi_Calc")
            Me.dcSaldiAttivi = MyBase.Columns("SaldiAttivi")
            Me.dcRiassoImpia_Calc = MyBase.Columns("RiassoImpia_Calc")
            Me.dcRiassoImpia = MyBase.Columns("RiassoImpia")
            Me.dcRiassoFabbr_Calc = MyBase.Columns("RiassoFabbr_Calc")
            Me.dcRiassoFabbr = MyBase.Columns("RiassoFabbr")
            Me.dcRiassoBeniM_Calc = MyBase.Columns("RiassoBeniM_Calc")
            Me.dcRiassoBeniM = MyBase.Columns("RiassoBeniM")
            Me.dcRiassoMarch_Calc = MyBase.Columns("RiassoMarch_Calc")
            Me.dcRiassomarch = MyBase.Columns("Riassomarch")
            Me.dcQ_RiassoMar_Calc = MyBase.Columns("Q_RiassoMar_Calc")
            Me.dcQ_Riassomarch = MyBase.Columns("Q_Riassomarch")
            Me.dcQ_AmmoBeni_Calc = MyBase.Columns("Q_AmmoBeni_Calc")
            Me.dcQ_AmmoBeni = MyBase.Columns("Q_AmmoBeni")
            Me.dcQ_AmmoMarc_Calc = MyBase.Columns("Q_AmmoMarc_Calc")
            Me.dcQ_AmmoMarc = MyBase.Columns("Q_AmmoMarc")
            Me.dcQ_RiasAmmo_Calc = MyBase.Columns("Q_RiasAmmo_Calc")
            Me.dcQ_RiasAmmo = MyBase.Columns("Q_RiasAmmo")
            Me.dcQ_RiasTerr_Calc = MyBase.Columns("Q_RiasTerr_Calc")
            Me.dcQ_RiasTerr = MyBase.Columns("Q_RiasTerr")
            Me.dcQ_RiasSaldi_Calc = MyBase.Columns("Q_RiasSaldi_Calc")
            Me.dcQ_RiasSaldi = MyBase.Columns("Q_RiasSaldi")
            Me.dcQ_BeniInde = MyBase.Columns("Q_BeniInde")
            Me.dcQ_RiassQuo_Calc = MyBase.Columns("Q_RiassQuo_Calc")
            Me.dcQ_RiassQuo = MyBase.Columns("Q_RiassQuo")
            Me.dcAmmTerFab_Calc = MyBase.Columns("AmmTerFab_Calc")
            Me.dcQ_IndeDipDed = MyBase.Columns("Q_IndeDipDed")
            Me.dcCalc_A_9_r2 = MyBase.Columns("Calc_A_9_r2")
            Me.dcRiasso_A_9Min1 = MyBase.Columns("Riasso_A_9Min1")
            Me.dcCalc_A_9_r3 = MyBase.Columns("Calc_A_9_r3")
            Me.dcRiasso_A_9Min1b = MyBase.Columns("Riasso_A_9Min1b")
            Me.dcCalc_B_9_r2 = MyBase.Columns("Calc_B_9_r2")
            Me.dcRiasso_B_9Min1 = MyBase.Columns("Riasso_B_9Min1")
            Me.dcCalc_B_9_r3 = MyBase.Columns("Calc_B_9_r3")
            Me.dcRiasso_B_9Min1b = MyBase.Columns("Riasso_B_9Min1b")
            Me.dcCalc_C_9_r2 = MyBase.Columns("Calc_C_9_r2")
            Me.dcRiasso_C_9Min1 = MyBase.Columns("Riasso_C_9Min1")
            Me.dcCalc_C_9_r3 = MyBase.Columns("Calc_C_9_r3")
            Me.dcRiasso_C_9Min1b = MyBase.Columns("Riasso_C_9Min1b")
            Me.dcCalc_A_10_r2 = MyBase.Columns("Calc_A_10_r2")
            Me.dcRiasso_A_10Min1 = MyBase.Columns("Riasso_A_10Min1")
            Me.dcCalc_A_10_r3 = MyBase.Columns("Calc_A_10_r3")
            Me.dcRiasso_A_10Min1b = MyBase.Columns("Riasso_A_10Min1b")
            Me.dcCalc_B_10_r2 = MyBase.Columns("Calc_B_10_r2")
            Me.dcRiasso_B_10Min1 = MyBase.Columns("Riasso_B_10Min1")
            Me.dcCalc_B_10_r3 = MyBase.Columns("Calc_B_10_r3")
            Me.dcRiasso_B_10Min1b = MyBase.Columns("Riasso_B_10Min1b")
            Me.dcCalc_C_10_r2 = MyBase.Columns("Calc_C_10_r2")
            Me.dcRiasso_C_10Min1 = MyBase.Columns("Riasso_C_10Min1")
            Me.dcCalc_C_10_r3 = MyBase.Columns("Calc_C_10_r3")
            Me.dcRiasso_C_10Min1b = MyBase.Columns("Riasso_C_10Min1b")
            Me.dcRiasso_A_12_c1_Calc = MyBase.Columns("Riasso_A_12_c1_Calc")
            Me.dcRiasso_A_12_c1 = MyBase.Columns("Riasso_A_12_c1")
            Me.dcRiasso_B_12_c1_Calc = MyBase.Columns("Riasso_B_12_c1_Calc")
            Me.dcRiasso_B_12_c1 = MyBase.Columns("Riasso_B_12_c1")
            Me.dcRiasso_C_12_c1_Calc = MyBase.Columns("Riasso_C_12_c1_Calc")
            Me.dcRiasso_C_12_c1 = MyBase.Columns("Riasso_C_12_c1")
            Me.dcRias01_Calc_N = MyBase.Columns("Rias01_Calc_N")
            Me.dcQ_Rias01_N = MyBase.Columns("Q_Rias01_N")
            Me.dcQ_Plus01_N = MyBase.Columns("Q_Plus01_N")
            Me.dcQ_Minu01_N = MyBase.Columns("Q_Minu01_N")
            Me.dcQ_Minu01Tot_N = MyBase.Columns("Q_Minu01Tot_N")
            Me.dcRias02_Calc_N = MyBase.Columns("Rias02_Calc_N")
            Me.dcQ_Rias02_N = MyBase.Columns("Q_Rias02_N")
            Me.dcQ_Plus02_N = MyBase.Columns("Q_Plus02_N")
            Me.dcQ_Minu02_N = MyBase.Columns("Q_Minu02_N")
            Me.dcDiCuiAmmo_Calc_N = MyBase.Columns("DiCuiAmmo_Calc_N")
            Me.dcQ_Ammo02_N = MyBase.Columns("Q_Ammo02_N")
            Me.dcQ_Minu02Tot_N = MyBase.Columns("Q_Minu02Tot_N")
            Me.dcQ_Calc167a = MyBase.Columns("Q_Calc167a")
            Me.dcQ_167a = MyBase.Columns("Q_167a")
            Me.dcAltriRicaviCont = MyBase.Columns("AltriRicaviCont")
            Me.dcRiassoCanoniFlag = MyBase.Columns("RiassoCanoniFlag")
            Me.dcRiassoCanoniCalc = MyBase.Columns("RiassoCanoniCalc")
            Me.dcRiassoCanoniMan = MyBase.Columns("RiassoCanoniMan")
            Me.dcRiassoCanoniFlag2 = MyBase.Columns("RiassoCanoniFlag2")
            Me.dcRiassoCanoniCalc2 = MyBase.Columns("RiassoCanoniCalc2")
            Me.dcRiassoCanoniMan2 = MyBase.Columns("RiassoCanoniMan2")
            Me.dcImpContrMan = MyBase.Columns("ImpContrMan")
            Me.dcImpo01 = MyBase.Columns("Impo01")
            Me.dcImpo02 = MyBase.Columns("Impo02")
            Me.dcDesQ_8 = MyBase.Columns("DesQ_8")
            Me.dcDesQ_94 = MyBase.Columns("DesQ_94")
            Me.dcDesQ_105 = MyBase.Columns("DesQ_105")
            Me.dcDesQ_143 = MyBase.Columns("DesQ_143")
            Me.dcDesQ_159 = MyBase.Columns("DesQ_159")
            Me.dcDesQ_167 = MyBase.Columns("DesQ_167")
            Me.dcDesQ_176 = MyBase.Columns("DesQ_176")
            Me.dcDesQ_183 = MyBase.Columns("DesQ_183")
            Me.dcDesQ_195 = MyBase.Columns("DesQ_195")
            Me.dcAltreVarAum = MyBase.Columns("AltreVarAum")
            Me.dcIE_VarAumQuoteCalc = MyBase.Columns("IE_VarAumQuoteCalc")
            Me.dcIE_VarAumQuote = MyBase.Columns("IE_VarAumQuote")
            Me.dcIE_AltreVar = MyBase.Columns("IE_AltreVar")
            Me.dcOneriImpiegoB7 = MyBase.Columns("OneriImpiegoB7")
            Me.dcValContAmmoImm = MyBase.Columns("ValContAmmoImm")
            Me.dcValContAmmoMat = MyBase.Columns("ValContAmmoMat")
            Me.dcValContContr = MyBase.Columns("ValContContr")
            Me.dcVarDimContr = MyBase.Columns("VarDimContr")
            Me.dcVarAumMate = MyBase.Columns("VarAumMate")
            Me.dcValContMate = MyBase.Columns("ValContMate")
            Me.dcValContRicavi = MyBase.Columns("ValContRicavi")
            Me.dcVarDimRicavi = MyBase.Columns("VarDimRicavi")
            Me.dcValContLoca = MyBase.Columns("ValContLoca")
            Me.dcVarContAlRic = MyBase.Columns("VarContAlRic")
            Me.dcVarDimAlRic = MyBase.Columns("VarDimAlRic")
            Me.dcQuoAmmoSosp_Calc = MyBase.Columns("QuoAmmoSosp_Calc")
            Me.dcQuoAmmoSosp = MyBase.Columns("QuoAmmoSosp")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

    End Class

#End Region

End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _IMP_035DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Private Sub InitClass()
            Me.dcFLAG = New System.Data.DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            Me.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New System.Data.DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            Me.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New System.Data.DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            Me.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            Me.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadre = New System.Data.DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadre.MaxLength = 6
            Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcChiavePadre)
            Me.dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcChiaveCustom)
            Me.dcTrasfCont = New System.Data.DataColumn("TrasfCont", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTrasfCont.MaxLength = 1
            Me.Columns.Add(Me.dcTrasfCont)
            Me.dcQ_5_Calc = New System.Data.DataColumn("Q_5_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_5_Calc)
            Me.dcQ_5 = New System.Data.DataColumn("Q_5", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_5)
            Me.dcQ_6_Calc = New System.Data.DataColumn("Q_6_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_6_Calc)
            Me.dcQ_6 = New System.Data.DataColumn("Q_6", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_6)
            Me.dcQ_7_Calc = New System.Data.DataColumn("Q_7_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_7_Calc)
            Me.dcQ_7 = New System.Data.DataColumn("Q_7", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_7)
            Me.dcQ_8 = New System.Data.DataColumn("Q_8", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_8)
            Me.dcQ_53_Calc = New System.Data.DataColumn("Q_53_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_53_Calc)
            Me.dcQ_53 = New System.Data.DataColumn("Q_53", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_53)
            Me.dcQ_56_Calc = New System.Data.DataColumn("Q_56_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_56_Calc)
            Me.dcQ_56 = New System.Data.DataColumn("Q_56", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_56)
            Me.dcQ_58_Calc = New System.Data.DataColumn("Q_58_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_58_Calc)
            Me.dcQ_58 = New System.Data.DataColumn("Q_58", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_58)
            Me.dcCalcLeaseBkDed_01 = New System.Data.DataColumn("CalcLeaseBkDed_01", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalcLeaseBkDed_01)
            Me.dcQuoLeaseBkDed_01 = New System.Data.DataColumn("QuoLeaseBkDed_01", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQuoLeaseBkDed_01)
            Me.dcQ_73Plus = New System.Data.DataColumn("Q_73Plus", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_73Plus)
            Me.dcQ_81_Calc = New System.Data.DataColumn("Q_81_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_81_Calc)
            Me.dcQ_81 = New System.Data.DataColumn("Q_81", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_81)
            Me.dcQ_83_Calc = New System.Data.DataColumn("Q_83_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_83_Calc)
            Me.dcQ_83 = New System.Data.DataColumn("Q_83", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_83)
            Me.dcQ_88 = New System.Data.DataColumn("Q_88", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_88)
            Me.dcQ_89_Calc = New System.Data.DataColumn("Q_89_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_89_Calc)
            Me.dcQ_89 = New System.Data.DataColumn("Q_89", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_89)
            Me.dcQ_90_Calc = New System.Data.DataColumn("Q_90_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_90_Calc)
            Me.dcQ_90 = New System.Data.DataColumn("Q_90", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_90)
            Me.dcQ_91 = New System.Data.DataColumn("Q_91", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_91)
            Me.dcQ_92_Calc = New System.Data.DataColumn("Q_92_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_92_Calc)
            Me.dcQ_92 = New System.Data.DataColumn("Q_92", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_92)
            Me.dcQ_93 = New System.Data.DataColumn("Q_93", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_93)
            Me.dcQ_94 = New System.Data.DataColumn("Q_94", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_94)
            Me.dcQ_101_Calc = New System.Data.DataColumn("Q_101_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_101_Calc)
            Me.dcQ_101 = New System.Data.DataColumn("Q_101", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_101)
            Me.dcQ_103_Calc = New System.Data.DataColumn("Q_103_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_103_Calc)
            Me.dcQ_103 = New System.Data.DataColumn("Q_103", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_103)
            Me.dcQ_CompAmmin_Calc = New System.Data.DataColumn("Q_CompAmmin_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_CompAmmin_Calc)
            Me.dcQ_CompAmmin = New System.Data.DataColumn("Q_CompAmmin", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_CompAmmin)
            Me.dcQ_CompCorrFut_Calc = New System.Data.DataColumn("Q_CompCorrFut_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_CompCorrFut_Calc)
            Me.dcQ_CompCorrFut = New System.Data.DataColumn("Q_CompCorrFut", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_CompCorrFut)
            Me.dcQ_105 = New System.Data.DataColumn("Q_105", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_105)
            Me.dcQ_109 = New System.Data.DataColumn("Q_109", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_109)
            Me.dcQ_110_Calc = New System.Data.DataColumn("Q_110_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_110_Calc)
            Me.dcQ_110 = New System.Data.DataColumn("Q_110", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_110)
            Me.dcQ_CompCorrPre_Calc = New System.Data.DataColumn("Q_CompCorrPre_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_CompCorrPre_Calc)
            Me.dcQ_CompCorrPre = New System.Data.DataColumn("Q_CompCorrPre", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_CompCorrPre)
            Me.dcQ_111 = New System.Data.DataColumn("Q_111", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_111)
            Me.dcQ_112 = New System.Data.DataColumn("Q_112", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_112)
            Me.dcQ_113 = New System.Data.DataColumn("Q_113", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_113)
            Me.dcQ_114 = New System.Data.DataColumn("Q_114", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_114)
            Me.dcQ_115 = New System.Data.DataColumn("Q_115", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_115)
            Me.dcQ_116 = New System.Data.DataColumn("Q_116", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_116)
            Me.dcQ_117 = New System.Data.DataColumn("Q_117", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_117)
            Me.dcQ_118 = New System.Data.DataColumn("Q_118", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_118)
            Me.dcQ_119 = New System.Data.DataColumn("Q_119", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_119)
            Me.dcQ_120 = New System.Data.DataColumn("Q_120", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_120)
            Me.dcQ_121 = New System.Data.DataColumn("Q_121", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_121)
            Me.dcQ_122 = New System.Data.DataColumn("Q_122", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_122)
            Me.dcQ_123 = New System.Data.DataColumn("Q_123", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_123)
            Me.dcQ_125 = New System.Data.DataColumn("Q_125", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_125)
            Me.dcQ_126 = New System.Data.DataColumn("Q_126", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_126)
            Me.dcQ_127 = New System.Data.DataColumn("Q_127", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_127)
            Me.dcQ_128 = New System.Data.DataColumn("Q_128", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_128)
            Me.dcQ_129 = New System.Data.DataColumn("Q_129", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_129)
            Me.dcQ_130 = New System.Data.DataColumn("Q_130", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_130)
            Me.dcQ_131 = New System.Data.DataColumn("Q_131", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_131)
            Me.dcQ_132 = New System.Data.DataColumn("Q_132", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_132)
            Me.dcQ_133 = New System.Data.DataColumn("Q_133", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_133)
            Me.dcQ_134_Calc = New System.Data.DataColumn("Q_134_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_134_Calc)
            Me.dcQ_134 = New System.Data.DataColumn("Q_134", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_134)
            Me.dcQ_135 = New System.Data.DataColumn("Q_135", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_135)
            Me.dcQ_136 = New System.Data.DataColumn("Q_136", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_136)
            Me.dcQ_137 = New System.Data.DataColumn("Q_137", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_137)
            Me.dcQ_138 = New System.Data.DataColumn("Q_138", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_138)
            Me.dcQ_139 = New System.Data.DataColumn("Q_139", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_139)
            Me.dcQ_140_Calc = New System.Data.DataColumn("Q_140_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_140_Calc)
            Me.dcQ_140 = New System.Data.DataColumn("Q_140", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_140)
            Me.dcQ_142_Calc = New System.Data.DataColumn("Q_142_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_142_Calc)
            Me.dcQ_142 = New System.Data.DataColumn("Q_142", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_142)
            Me.dcQ_143 = New System.Data.DataColumn("Q_143", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_143)
            Me.dcQ_154 = New System.Data.DataColumn("Q_154", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_154)
            Me.dcQ_156 = New System.Data.DataColumn("Q_156", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_156)
            Me.dcQ_157 = New System.Data.DataColumn("Q_157", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_157)
            Me.dcQ_158 = New System.Data.DataColumn("Q_158", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_158)
            Me.dcFille05 = New System.Data.DataColumn("Fille05", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFille05.MaxLength = 60
            Me.Columns.Add(Me.dcFille05)
            Me.dcQ_159 = New System.Data.DataColumn("Q_159", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_159)
            Me.dcRias01_Calc = New System.Data.DataColumn("Rias01_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRias01_Calc)
            Me.dcQ_Rias01 = New System.Data.DataColumn("Q_Rias01", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Rias01)
            Me.dcQ_Minu01Tot = New System.Data.DataColumn("Q_Minu01Tot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Minu01Tot)
            Me.dcQ_167 = New System.Data.DataColumn("Q_167", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_167)
            Me.dcQ_171 = New System.Data.DataColumn("Q_171", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_171)
            Me.dcQ_172 = New System.Data.DataColumn("Q_172", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_172)
            Me.dcQ_173 = New System.Data.DataColumn("Q_173", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_173)
            Me.dcQ_174 = New System.Data.DataColumn("Q_174", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_174)
            Me.dcQ_175 = New System.Data.DataColumn("Q_175", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_175)
            Me.dcQ_176 = New System.Data.DataColumn("Q_176", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_176)
            Me.dcRias02_Calc = New System.Data.DataColumn("Rias02_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRias02_Calc)
            Me.dcQ_Rias02 = New System.Data.DataColumn("Q_Rias02", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Rias02)
            Me.dcQ_Minu02Tot = New System.Data.DataColumn("Q_Minu02Tot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Minu02Tot)
            Me.dcQ_183 = New System.Data.DataColumn("Q_183", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_183)
            Me.dcQ_187 = New System.Data.DataColumn("Q_187", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_187)
            Me.dcQ_188 = New System.Data.DataColumn("Q_188", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_188)
            Me.dcQ_189 = New System.Data.DataColumn("Q_189", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_189)
            Me.dcQ_190 = New System.Data.DataColumn("Q_190", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_190)
            Me.dcQ_191 = New System.Data.DataColumn("Q_191", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_191)
            Me.dcQ_192 = New System.Data.DataColumn("Q_192", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_192)
            Me.dcQ_193 = New System.Data.DataColumn("Q_193", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_193)
            Me.dcQ_194 = New System.Data.DataColumn("Q_194", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_194)
            Me.dcQ_195 = New System.Data.DataColumn("Q_195", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_195)
            Me.dcQ_242_Calc = New System.Data.DataColumn("Q_242_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_242_Calc)
            Me.dcQ_242 = New System.Data.DataColumn("Q_242", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_242)
            Me.dcImpFutura = New System.Data.DataColumn("ImpFutura", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcImpFutura)
            Me.dcQ_245Min = New System.Data.DataColumn("Q_245Min", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_245Min)
            Me.dcImpIndEs = New System.Data.DataColumn("ImpIndEs", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcImpIndEs)
            Me.dcQ_171_Calc = New System.Data.DataColumn("Q_171_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_171_Calc)
            Me.dcAmmort_A_10_Calc = New System.Data.DataColumn("Ammort_A_10_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcAmmort_A_10_Calc)
            Me.dcAmmort_A_10 = New System.Data.DataColumn("Ammort_A_10", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcAmmort_A_10)
            Me.dcAmmort_B_10_Calc = New System.Data.DataColumn("Ammort_B_10_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcAmmort_B_10_Calc)
            Me.dcAmmort_B_10 = New System.Data.DataColumn("Ammort_B_10", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcAmmort_B_10)
            Me.dcImpFutura_Calc = New System.Data.DataColumn("ImpFutura_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcImpFutura_Calc)
            Me.dcImpIndEs_Calc = New System.Data.DataColumn("ImpIndEs_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcImpIndEs_Calc)
            Me.dcAmmSpRic_Calc = New System.Data.DataColumn("AmmSpRic_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcAmmSpRic_Calc)
            Me.dcAmmSpRic = New System.Data.DataColumn("AmmSpRic", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcAmmSpRic)
            Me.dcS_AmmMarchi = New System.Data.DataColumn("S_AmmMarchi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcS_AmmMarchi)
            Me.dcRecEccCalc = New System.Data.DataColumn("RecEccCalc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRecEccCalc)
            Me.dcRecEcc = New System.Data.DataColumn("RecEcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRecEcc)
            Me.dcRip_01 = New System.Data.DataColumn("Rip_01", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRip_01)
            Me.dcRip_02 = New System.Data.DataColumn("Rip_02", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRip_02)
            Me.dcAcqBeni = New System.Data.DataColumn("AcqBeni", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcAcqBeni)
            Me.dcAmmTerFab = New System.Data.DataColumn("AmmTerFab", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcAmmTerFab)
            Me.dcS_AmmMarchi_Calc = New System.Data.DataColumn("S_AmmMarchi_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcS_AmmMarchi_Calc)
            Me.dcSaldiAttivi_Calc = New System.Data.DataColumn("SaldiAttivi_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcSaldiAttivi_Calc)
            Me.dcSaldiAttivi = New System.Data.DataColumn("SaldiAttivi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcSaldiAttivi)
            Me.dcRiassoImpia_Calc = New System.Data.DataColumn("RiassoImpia_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiassoImpia_Calc)
            Me.dcRiassoImpia = New System.Data.DataColumn("RiassoImpia", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiassoImpia)
            Me.dcRiassoFabbr_Calc = New System.Data.DataColumn("RiassoFabbr_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiassoFabbr_Calc)
            Me.dcRiassoFabbr = New System.Data.DataColumn("RiassoFabbr", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiassoFabbr)
            Me.dcRiassoBeniM_Calc = New System.Data.DataColumn("RiassoBeniM_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiassoBeniM_Calc)
            Me.dcRiassoBeniM = New System.Data.DataColumn("RiassoBeniM", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiassoBeniM)
            Me.dcRiassoMarch_Calc = New System.Data.DataColumn("RiassoMarch_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiassoMarch_Calc)
            Me.dcRiassomarch = New System.Data.DataColumn("Riassomarch", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiassomarch)
            Me.dcQ_RiassoMar_Calc = New System.Data.DataColumn("Q_RiassoMar_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_RiassoMar_Calc)
            Me.dcQ_Riassomarch = New System.Data.DataColumn("Q_Riassomarch", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Riassomarch)
            Me.dcQ_AmmoBeni_Calc = New System.Data.DataColumn("Q_AmmoBeni_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_AmmoBeni_Calc)
            Me.dcQ_AmmoBeni = New System.Data.DataColumn("Q_AmmoBeni", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_AmmoBeni)
            Me.dcQ_AmmoMarc_Calc = New System.Data.DataColumn("Q_AmmoMarc_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_AmmoMarc_Calc)
            Me.dcQ_AmmoMarc = New System.Data.DataColumn("Q_AmmoMarc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_AmmoMarc)
            Me.dcQ_RiasAmmo_Calc = New System.Data.DataColumn("Q_RiasAmmo_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_RiasAmmo_Calc)
            Me.dcQ_RiasAmmo = New System.Data.DataColumn("Q_RiasAmmo", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_RiasAmmo)
            Me.dcQ_RiasTerr_Calc = New System.Data.DataColumn("Q_RiasTerr_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_RiasTerr_Calc)
            Me.dcQ_RiasTerr = New System.Data.DataColumn("Q_RiasTerr", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_RiasTerr)
            Me.dcQ_RiasSaldi_Calc = New System.Data.DataColumn("Q_RiasSaldi_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_RiasSaldi_Calc)
            Me.dcQ_RiasSaldi = New System.Data.DataColumn("Q_RiasSaldi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_RiasSaldi)
            Me.dcQ_BeniInde = New System.Data.DataColumn("Q_BeniInde", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_BeniInde)
            Me.dcQ_RiassQuo_Calc = New System.Data.DataColumn("Q_RiassQuo_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_RiassQuo_Calc)
            Me.dcQ_RiassQuo = New System.Data.DataColumn("Q_RiassQuo", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_RiassQuo)
            Me.dcAmmTerFab_Calc = New System.Data.DataColumn("AmmTerFab_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcAmmTerFab_Calc)
            Me.dcQ_IndeDipDed = New System.Data.DataColumn("Q_IndeDipDed", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IndeDipDed)
            Me.dcCalc_A_9_r2 = New System.Data.DataColumn("Calc_A_9_r2", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalc_A_9_r2)
            Me.dcRiasso_A_9Min1 = New System.Data.DataColumn("Riasso_A_9Min1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_A_9Min1)
            Me.dcCalc_A_9_r3 = New System.Data.DataColumn("Calc_A_9_r3", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalc_A_9_r3)
            Me.dcRiasso_A_9Min1b = New System.Data.DataColumn("Riasso_A_9Min1b", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_A_9Min1b)
            Me.dcCalc_B_9_r2 = New System.Data.DataColumn("Calc_B_9_r2", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalc_B_9_r2)
            Me.dcRiasso_B_9Min1 = New System.Data.DataColumn("Riasso_B_9Min1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_B_9Min1)
            Me.dcCalc_B_9_r3 = New System.Data.DataColumn("Calc_B_9_r3", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalc_B_9_r3)
            Me.dcRiasso_B_9Min1b = New System.Data.DataColumn("Riasso_B_9Min1b", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_B_9Min1b)
            Me.dcCalc_C_9_r2 = New System.Data.DataColumn("Calc_C_9_r2", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalc_C_9_r2)
            Me.dcRiasso_C_9Min1 = New System.Data.DataColumn("Riasso_C_9Min1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_C_9Min1)
            Me.dcCalc_C_9_r3 = New System.Data.DataColumn("Calc_C_9_r3", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalc_C_9_r3)
            Me.dcRiasso_C_9Min1b = New System.Data.DataColumn("Riasso_C_9Min1b", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_C_9Min1b)
            Me.dcCalc_A_10_r2 = New System.Data.DataColumn("Calc_A_10_r2", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalc_A_10_r2)
            Me.dcRiasso_A_10Min1 = New System.Data.DataColumn("Riasso_A_10Min1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_A_10Min1)
            Me.dcCalc_A_10_r3 = New System.Data.DataColumn("Calc_A_10_r3", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalc_A_10_r3)
            Me.dcRiasso_A_10Min1b = New System.Data.DataColumn("Riasso_A_10Min1b", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_A_10Min1b)
            Me.dcCalc_B_10_r2 = New System.Data.DataColumn("Calc_B_10_r2", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalc_B_10_r2)
            Me.dcRiasso_B_10Min1 = New System.Data.DataColumn("Riasso_B_10Min1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_B_10Min1)
            Me.dcCalc_B_10_r3 = New System.Data.DataColumn("Calc_B_10_r3", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalc_B_10_r3)
            Me.dcRiasso_B_10Min1b = New System.Data.DataColumn("Riasso_B_10Min1b", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_B_10Min1b)
            Me.dcCalc_C_10_r2 = New System.Data.DataColumn("Calc_C_10_r2", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalc_C_10_r2)
            Me.dcRiasso_C_10Min1 = New System.Data.DataColumn("Riasso_C_10Min1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_C_10Min1)
            Me.dcCalc_C_10_r3 = New System.Data.DataColumn("Calc_C_10_r3", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalc_C_10_r3)
            Me.dcRiasso_C_10Min1b = New System.Data.DataColumn("Riasso_C_10Min1b", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_C_10Min1b)
            Me.dcRiasso_A_12_c1_Calc = New System.Data.DataColumn("Riasso_A_12_c1_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_A_12_c1_Calc)
            Me.dcRiasso_A_12_c1 = New System.Data.DataColumn("Riasso_A_12_c1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_A_12_c1)
            Me.dcRiasso_B_12_c1_Calc = New System.Data.DataColumn("Riasso_B_12_c1_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_B_12_c1_Calc)
            Me.dcRiasso_B_12_c1 = New System.Data.DataColumn("Riasso_B_12_c1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_B_12_c1)
            Me.dcRiasso_C_12_c1_Calc = New System.Data.DataColumn("Riasso_C_12_c1_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_C_12_c1_Calc)
            Me.dcRiasso_C_12_c1 = New System.Data.DataColumn("Riasso_C_12_c1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiasso_C_12_c1)
            Me.dcRias01_Calc_N = New System.Data.DataColumn("Rias01_Calc_N", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRias01_Calc_N)
            Me.dcQ_Rias01_N = New System.Data.DataColumn("Q_Rias01_N", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Rias01_N)
            Me.dcQ_Plus01_N = New System.Data.DataColumn("Q_Plus01_N", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Plus01_N)
            Me.dcQ_Minu01_N = New System.Data.DataColumn("Q_Minu01_N", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Minu01_N)
            Me.dcQ_Minu01Tot_N = New System.Data.DataColumn("Q_Minu01Tot_N", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Minu01Tot_N)
            Me.dcRias02_Calc_N = New System.Data.DataColumn("Rias02_Calc_N", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRias02_Calc_N)
            Me.dcQ_Rias02_N = New System.Data.DataColumn("Q_Rias02_N", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Rias02_N)
            Me.dcQ_Plus02_N = New System.Data.DataColumn("Q_Plus02_N", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Plus02_N)
            Me.dcQ_Minu02_N = New System.Data.DataColumn("Q_Minu02_N", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Minu02_N)
            Me.dcDiCuiAmmo_Calc_N = New System.Data.DataColumn("DiCuiAmmo_Calc_N", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcDiCuiAmmo_Calc_N)
            Me.dcQ_Ammo02_N = New System.Data.DataColumn("Q_Ammo02_N", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Ammo02_N)
            Me.dcQ_Minu02Tot_N = New System.Data.DataColumn("Q_Minu02Tot_N", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Minu02Tot_N)
            Me.dcQ_Calc167a = New System.Data.DataColumn("Q_Calc167a", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Calc167a)
            Me.dcQ_167a = New System.Data.DataColumn("Q_167a", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_167a)
            Me.dcAltriRicaviCont = New System.Data.DataColumn("AltriRicaviCont", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcAltriRicaviCont)
            Me.dcRiassoCanoniFlag = New System.Data.DataColumn("RiassoCanoniFlag", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiassoCanoniFlag)
            Me.dcRiassoCanoniCalc = New System.Data.DataColumn("RiassoCanoniCalc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiassoCanoniCalc)
            Me.dcRiassoCanoniMan = New System.Data.DataColumn("RiassoCanoniMan", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiassoCanoniMan)
            Me.dcRiassoCanoniFlag2 = New System.Data.DataColumn("RiassoCanoniFlag2", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiassoCanoniFlag2)
            Me.dcRiassoCanoniCalc2 = New System.Data.DataColumn("RiassoCanoniCalc2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiassoCanoniCalc2)
            Me.dcRiassoCanoniMan2 = New System.Data.DataColumn("RiassoCanoniMan2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRiassoCanoniMan2)
            Me.dcImpContrMan = New System.Data.DataColumn("ImpContrMan", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcImpContrMan)
            Me.dcImpo01 = New System.Data.DataColumn("Impo01", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcImpo01)
            Me.dcImpo02 = New System.Data.DataColumn("Impo02", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcImpo02)
            Me.dcDesQ_8 = New System.Data.DataColumn("DesQ_8", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesQ_8.MaxLength = 100
            Me.Columns.Add(Me.dcDesQ_8)
            Me.dcDesQ_94 = New System.Data.DataColumn("DesQ_94", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesQ_94.MaxLength = 100
            Me.Columns.Add(Me.dcDesQ_94)
            Me.dcDesQ_105 = New System.Data.DataColumn("DesQ_105", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesQ_105.MaxLength = 100
            Me.Columns.Add(Me.dcDesQ_105)
            Me.dcDesQ_143 = New System.Data.DataColumn("DesQ_143", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesQ_143.MaxLength = 100
            Me.Columns.Add(Me.dcDesQ_143)
            Me.dcDesQ_159 = New System.Data.DataColumn("DesQ_159", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesQ_159.MaxLength = 100
            Me.Columns.Add(Me.dcDesQ_159)
            Me.dcDesQ_167 = New System.Data.DataColumn("DesQ_167", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesQ_167.MaxLength = 100
            Me.Columns.Add(Me.dcDesQ_167)
            Me.dcDesQ_176 = New System.Data.DataColumn("DesQ_176", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesQ_176.MaxLength = 100
            Me.Columns.Add(Me.dcDesQ_176)
            Me.dcDesQ_183 = New System.Data.DataColumn("DesQ_183", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesQ_183.MaxLength = 100
            Me.Columns.Add(Me.dcDesQ_183)
            Me.dcDesQ_195 = New System.Data.DataColumn("DesQ_195", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesQ_195.MaxLength = 100
            Me.Columns.Add(Me.dcDesQ_195)
            Me.dcAltreVarAum = New System.Data.DataColumn("AltreVarAum", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcAltreVarAum)
            Me.dcIE_VarAumQuoteCalc = New System.Data.DataColumn("IE_VarAumQuoteCalc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcIE_VarAumQuoteCalc)
            Me.dcIE_VarAumQuote = New System.Data.DataColumn("IE_VarAumQuote", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcIE_VarAumQuote)
            Me.dcIE_AltreVar = New System.Data.DataColumn("IE_AltreVar", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcIE_AltreVar)
            Me.dcOneriImpiegoB7 = New System.Data.DataColumn("OneriImpiegoB7", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcOneriImpiegoB7)
            Me.dcValContAmmoImm = New System.Data.DataColumn("ValContAmmoImm", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcValContAmmoImm)
            Me.dcValContAmmoMat = New System.Data.DataColumn("ValContAmmoMat", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcValContAmmoMat)
            Me.dcValContContr = New System.Data.DataColumn("ValContContr", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcValContContr)
            Me.dcVarDimContr = New System.Data.DataColumn("VarDimContr", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcVarDimContr)
            Me.dcVarAumMate = New System.Data.DataColumn("VarAumMate", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcVarAumMate)
            Me.dcValContMate = New System.Data.DataColumn("ValContMate", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcValContMate)
            Me.dcValContRicavi = New System.Data.DataColumn("ValContRicavi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcValContRicavi)
            Me.dcVarDimRicavi = New System.Data.DataColumn("VarDimRicavi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcVarDimRicavi)
            Me.dcValContLoca = New System.Data.DataColumn("ValContLoca", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcValContLoca)
            Me.dcVarContAlRic = New System.Data.DataColumn("VarContAlRic", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcVarContAlRic)
            Me.dcVarDimAlRic = New System.Data.DataColumn("VarDimAlRic", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcVarDimAlRic)
            Me.dcQuoAmmoSosp_Calc = New System.Data.DataColumn("QuoAmmoSosp_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQuoAmmoSosp_Calc)
            Me.dcQuoAmmoSosp = New System.Data.DataColumn("QuoAmmoSosp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQuoAmmoSosp)
            Me.dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 5
            Me.Columns.Add(Me.dcSys_NumArc)
            Me.dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            Me.Columns.Add(Me.dcSys_NumDic)
            Me.Constraints.Add(New System.Data.UniqueConstraint("UqcIMP_035", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))
        End Sub

    End Class

End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _IMP_035Row
        Inherits DataRowBase
        
        Private dtIMP_035 As _IMP_035DataTable
        
        Public Property Rias02_Calc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Rias02_CalcColumn), Me.dtIMP_035.Rias02_CalcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Rias02_CalcColumn), value, Me.dtIMP_035.Rias02_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_Rias02() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Rias02Column), Me.dtIMP_035.Q_Rias02Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_Rias02Column), value, Me.dtIMP_035.Q_Rias02Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_Rias02(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Rias02Column), Me.dtIMP_035.Q_Rias02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_Minu02Tot() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Minu02TotColumn), Me.dtIMP_035.Q_Minu02TotColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_Minu02TotColumn), value, Me.dtIMP_035.Q_Minu02TotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_Minu02Tot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_Minu02TotColumn), Me.dtIMP_035.Q_Minu02TotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_183() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_183Column), Me.dtIMP_035.Q_183Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_183Column), value, Me.dtIMP_035.Q_183Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_183(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_183Column), Me.dtIMP_035.Q_183Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_187() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_187Column), Me.dtIMP_035.Q_187Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_187Column), value, Me.dtIMP_035.Q_187Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_187(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_187Column), Me.dtIMP_035.Q_187Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_188() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_188Column), Me.dtIMP_035.Q_188Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_188Column), value, Me.dtIMP_035.Q_188Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_188(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_188Column), Me.dtIMP_035.Q_188Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_189() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_189Column), Me.dtIMP_035.Q_189Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_189Column), value, Me.dtIMP_035.Q_189Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_189(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_189Column), Me.dtIMP_035.Q_189Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_190() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_190Column), Me.dtIMP_035.Q_190Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_190Column), value, Me.dtIMP_035.Q_190Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_190(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_190Column), Me.dtIMP_035.Q_190Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_191() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_191Column), Me.dtIMP_035.Q_191Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_191Column), value, Me.dtIMP_035.Q_191Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_191(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_191Column), Me.dtIMP_035.Q_191Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_192() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_192Column), Me.dtIMP_035.Q_192Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_192Column), value, Me.dtIMP_035.Q_192Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_192(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_192Column), Me.dtIMP_035.Q_192Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_193() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_193Column), Me.dtIMP_035.Q_193Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_193Column), value, Me.dtIMP_035.Q_193Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_193(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_193Column), Me.dtIMP_035.Q_193Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_194() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_194Column), Me.dtIMP_035.Q_194Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_194Column), value, Me.dtIMP_035.Q_194Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_194(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_194Column), Me.dtIMP_035.Q_194Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_195() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_195Column), Me.dtIMP_035.Q_195Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_195Column), value, Me.dtIMP_035.Q_195Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_195(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_195Column), Me.dtIMP_035.Q_195Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_242_Calc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Q_242_CalcColumn), Me.dtIMP_035.Q_242_CalcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_242_CalcColumn), value, Me.dtIMP_035.Q_242_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_242() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_242Column), Me.dtIMP_035.Q_242Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_242Column), value, Me.dtIMP_035.Q_242Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_242(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_242Column), Me.dtIMP_035.Q_242Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpFutura() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.ImpFuturaColumn), Me.dtIMP_035.ImpFuturaColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.ImpFuturaColumn), value, Me.dtIMP_035.ImpFuturaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpFutura(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.ImpFuturaColumn), Me.dtIMP_035.ImpFuturaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_245Min() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_245MinColumn), Me.dtIMP_035.Q_245MinColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_245MinColumn), value, Me.dtIMP_035.Q_245MinColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_245Min(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Q_245MinColumn), Me.dtIMP_035.Q_245MinColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpIndEs() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.ImpIndEsColumn), Me.dtIMP_035.ImpIndEsColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.ImpIndEsColumn), value, Me.dtIMP_035.ImpIndEsColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpIndEs(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.ImpIndEsColumn), Me.dtIMP_035.ImpIndEsColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_171_Calc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Q_171_CalcColumn), Me.dtIMP_035.Q_171_CalcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Q_171_CalcColumn), value, Me.dtIMP_035.Q_171_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Ammort_A_10_Calc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Ammort_A_10_CalcColumn), Me.dtIMP_035.Ammort_A_10_CalcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Ammort_A_10_CalcColumn), value, Me.dtIMP_035.Ammort_A_10_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Ammort_A_10() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Ammort_A_10Column), Me.dtIMP_035.Ammort_A_10Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Ammort_A_10Column), value, Me.dtIMP_035.Ammort_A_10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Ammort_A_10(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Ammort_A_10Column), Me.dtIMP_035.Ammort_A_10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Ammort_B_10_Calc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.Ammort_B_10_CalcColumn), Me.dtIMP_035.Ammort_B_10_CalcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Ammort_B_10_CalcColumn), value, Me.dtIMP_035.Ammort_B_10_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Ammort_B_10() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Ammort_B_10Column), Me.dtIMP_035.Ammort_B_10Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.Ammort_B_10Column), value, Me.dtIMP_035.Ammort_B_10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Ammort_B_10(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dtIMP_035.Ammort_B_10Column), Me.dtIMP_035.Ammort_B_10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpFutura_Calc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.ImpFutura_CalcColumn), Me.dtIMP_035.ImpFutura_CalcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.ImpFutura_CalcColumn), value, Me.dtIMP_035.ImpFutura_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property ImpIndEs_Calc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_035.ImpIndEs_CalcColumn), Me.dtIMP_035.ImpIndEs_CalcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtIMP_035.ImpIndEs_CalcColumn), value, Me.dtIMP_035.ImpIndEs_CalcColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_035Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property AmmSpRic_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.AmmSpRic_CalcColumn), Me.dtIMP_035.AmmSpRic_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.AmmSpRic_CalcColumn), value, Me.dtIMP_035.AmmSpRic_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property AmmSpRic() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.AmmSpRicColumn), Me.dtIMP_035.AmmSpRicColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.AmmSpRicColumn), value, Me.dtIMP_035.AmmSpRicColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AmmSpRic(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.AmmSpRicColumn), Me.dtIMP_035.AmmSpRicColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S_AmmMarchi() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.S_AmmMarchiColumn), Me.dtIMP_035.S_AmmMarchiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.S_AmmMarchiColumn), value, Me.dtIMP_035.S_AmmMarchiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S_AmmMarchi(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.S_AmmMarchiColumn), Me.dtIMP_035.S_AmmMarchiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RecEccCalc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.RecEccCalcColumn), Me.dtIMP_035.RecEccCalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.RecEccCalcColumn), value, Me.dtIMP_035.RecEccCalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property RecEcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RecEccColumn), Me.dtIMP_035.RecEccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.RecEccColumn), value, Me.dtIMP_035.RecEccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RecEcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RecEccColumn), Me.dtIMP_035.RecEccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Rip_01() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.Rip_01Column), Me.dtIMP_035.Rip_01Column.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.Rip_01Column), value, Me.dtIMP_035.Rip_01Column.ColumnName)
            End Set
        End Property
        
        Public Property Rip_02() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.Rip_02Column), Me.dtIMP_035.Rip_02Column.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.Rip_02Column), value, Me.dtIMP_035.Rip_02Column.ColumnName)
            End Set
        End Property
        
        Public Property AcqBeni() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.AcqBeniColumn), Me.dtIMP_035.AcqBeniColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.AcqBeniColumn), value, Me.dtIMP_035.AcqBeniColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AcqBeni(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.AcqBeniColumn), Me.dtIMP_035.AcqBeniColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AmmTerFab() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.AmmTerFabColumn), Me.dtIMP_035.AmmTerFabColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.AmmTerFabColumn), value, Me.dtIMP_035.AmmTerFabColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AmmTerFab(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.AmmTerFabColumn), Me.dtIMP_035.AmmTerFabColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S_AmmMarchi_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.S_AmmMarchi_CalcColumn), Me.dtIMP_035.S_AmmMarchi_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.S_AmmMarchi_CalcColumn), value, Me.dtIMP_035.S_AmmMarchi_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property SaldiAttivi_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.SaldiAttivi_CalcColumn), Me.dtIMP_035.SaldiAttivi_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.SaldiAttivi_CalcColumn), value, Me.dtIMP_035.SaldiAttivi_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property SaldiAttivi() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.SaldiAttiviColumn), Me.dtIMP_035.SaldiAttiviColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.SaldiAttiviColumn), value, Me.dtIMP_035.SaldiAttiviColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SaldiAttivi(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.SaldiAttiviColumn), Me.dtIMP_035.SaldiAttiviColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiassoImpia_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.RiassoImpia_CalcColumn), Me.dtIMP_035.RiassoImpia_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.RiassoImpia_CalcColumn), value, Me.dtIMP_035.RiassoImpia_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiassoImpia() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RiassoImpiaColumn), Me.dtIMP_035.RiassoImpiaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.RiassoImpiaColumn), value, Me.dtIMP_035.RiassoImpiaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiassoImpia(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RiassoImpiaColumn), Me.dtIMP_035.RiassoImpiaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiassoFabbr_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.RiassoFabbr_CalcColumn), Me.dtIMP_035.RiassoFabbr_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.RiassoFabbr_CalcColumn), value, Me.dtIMP_035.RiassoFabbr_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiassoFabbr() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RiassoFabbrColumn), Me.dtIMP_035.RiassoFabbrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.RiassoFabbrColumn), value, Me.dtIMP_035.RiassoFabbrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiassoFabbr(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RiassoFabbrColumn), Me.dtIMP_035.RiassoFabbrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiassoBeniM_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.RiassoBeniM_CalcColumn), Me.dtIMP_035.RiassoBeniM_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.RiassoBeniM_CalcColumn), value, Me.dtIMP_035.RiassoBeniM_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiassoBeniM() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RiassoBeniMColumn), Me.dtIMP_035.RiassoBeniMColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.RiassoBeniMColumn), value, Me.dtIMP_035.RiassoBeniMColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiassoBeniM(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RiassoBeniMColumn), Me.dtIMP_035.RiassoBeniMColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiassoMarch_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.RiassoMarch_CalcColumn), Me.dtIMP_035.RiassoMarch_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.RiassoMarch_CalcColumn), value, Me.dtIMP_035.RiassoMarch_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Riassomarch() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RiassomarchColumn), Me.dtIMP_035.RiassomarchColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.RiassomarchColumn), value, Me.dtIMP_035.RiassomarchColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Riassomarch(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.RiassomarchColumn), Me.dtIMP_035.RiassomarchColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_RiassoMar_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.Q_RiassoMar_CalcColumn), Me.dtIMP_035.Q_RiassoMar_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.Q_RiassoMar_CalcColumn), value, Me.dtIMP_035.Q_RiassoMar_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_Riassomarch() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.Q_RiassomarchColumn), Me.dtIMP_035.Q_RiassomarchColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.Q_RiassomarchColumn), value, Me.dtIMP_035.Q_RiassomarchColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_Riassomarch(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.Q_RiassomarchColumn), Me.dtIMP_035.Q_RiassomarchColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_AmmoBeni_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.Q_AmmoBeni_CalcColumn), Me.dtIMP_035.Q_AmmoBeni_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.Q_AmmoBeni_CalcColumn), value, Me.dtIMP_035.Q_AmmoBeni_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_AmmoBeni() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.Q_AmmoBeniColumn), Me.dtIMP_035.Q_AmmoBeniColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.Q_AmmoBeniColumn), value, Me.dtIMP_035.Q_AmmoBeniColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_AmmoBeni(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.Q_AmmoBeniColumn), Me.dtIMP_035.Q_AmmoBeniColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_AmmoMarc_Calc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_035.Q_AmmoMarc_CalcColumn), Me.dtIMP_035.Q_AmmoMarc_CalcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_035.Q_AmmoMarc_CalcColumn), value, Me.dtIMP_035.Q_AmmoMarc_CalcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_AmmoMarc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.Q_AmmoMarcColumn), Me.dtIMP_035.Q_AmmoMarcColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_035.Q_AmmoMarcColumn), value, Me.dtIMP_035.Q_AmmoMarcColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_AmmoMarc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_035.Q_AmmoMarcColumn), Me.dtIMP_035.Q_AmmoMarcColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _IMP_044Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtIMP_044 As _IMP_044DataTable
        
        Public Property SpeDedParziale As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpeDedParzialeColumn), dtIMP_044.SpeDedParzialeColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.SpeDedParzialeColumn), value, dtIMP_044.SpeDedParzialeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SpeDedParziale(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpeDedParzialeColumn), dtIMP_044.SpeDedParzialeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SpeDedParziale75 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpeDedParziale75Column), dtIMP_044.SpeDedParziale75Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.SpeDedParziale75Column), value, dtIMP_044.SpeDedParziale75Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SpeDedParziale75(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpeDedParziale75Column), dtIMP_044.SpeDedParziale75Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RicGestCaratt As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.RicGestCarattColumn), dtIMP_044.RicGestCarattColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.RicGestCarattColumn), value, dtIMP_044.RicGestCarattColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RicGestCaratt(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.RicGestCarattColumn), dtIMP_044.RicGestCarattColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RapprLimDed As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.RapprLimDedColumn), dtIMP_044.RapprLimDedColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.RapprLimDedColumn), value, dtIMP_044.RapprLimDedColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RapprLimDed(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.RapprLimDedColumn), dtIMP_044.RapprLimDedColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SpeAlb As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpeAlbColumn), dtIMP_044.SpeAlbColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.SpeAlbColumn), value, dtIMP_044.SpeAlbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SpeAlb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpeAlbColumn), dtIMP_044.SpeAlbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SpeAlbDed As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpeAlbDedColumn), dtIMP_044.SpeAlbDedColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.SpeAlbDedColumn), value, dtIMP_044.SpeAlbDedColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SpeAlbDed(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpeAlbDedColumn), dtIMP_044.SpeAlbDedColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RegForfSucc As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtIMP_044.RegForfSuccColumn), dtIMP_044.RegForfSuccColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.RegForfSuccColumn), value, dtIMP_044.RegForfSuccColumn.ColumnName)
            End Set
        End Property
        
        Public Property SpPubblicita As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpPubblicitaColumn), dtIMP_044.SpPubblicitaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.SpPubblicitaColumn), value, dtIMP_044.SpPubblicitaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SpPubblicita(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.SpPubblicitaColumn), dtIMP_044.SpPubblicitaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CompPosDivAltAPF As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.CompPosDivAltAPFColumn), dtIMP_044.CompPosDivAltAPFColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.CompPosDivAltAPFColumn), value, dtIMP_044.CompPosDivAltAPFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CompPosDivAltAPF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.CompPosDivAltAPFColumn), dtIMP_044.CompPosDivAltAPFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CompNegDivAltAPF As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.CompNegDivAltAPFColumn), dtIMP_044.CompNegDivAltAPFColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.CompNegDivAltAPFColumn), value, dtIMP_044.CompNegDivAltAPFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CompNegDivAltAPF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_044.CompNegDivAltAPFColumn), dtIMP_044.CompNegDivAltAPFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CausaEsclStudi As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dtIMP_044.CausaEsclStudiColumn), dtIMP_044.CausaEsclStudiColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6|7|10|13|14".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CausaEsclStudi della tabella IMP_044", value.ToString))
                Else
                    MyBase.SetField(MyBase.Item(dtIMP_044.CausaEsclStudiColumn), value, dtIMP_044.CausaEsclStudiColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Sys_NumArc As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtIMP_044.Sys_NumArcColumn), dtIMP_044.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.Sys_NumArcColumn), value, dtIMP_044.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_Identity As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(dtIMP_044.Sys_IdentityColumn), dtIMP_044.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.Sys_IdentityColumn), value, dtIMP_044.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumDic As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(dtIMP_044.Sys_NumDicColumn), dtIMP_044.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtIMP_044.Sys_NumDicColumn), value, dtIMP_044.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
        
        Public Property _IMP_001RowParent As _IMP_001Row
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("IMP_001IMP_044")),_IMP_001Row)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("IMP_001IMP_044"))
            End Set
        End Property
    End Class
    
End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_072DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Friend Sub New()
            MyBase.New("IMP_072")
            Me.InitClass
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 5
            Me.ProgramNs = "obbedor"
        End Sub
        
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 5
            Me.ProgramNs = "obbedor"
        End Sub
        
    End Class
    
End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_072DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Public ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property ProvenienzaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvenienza
            End Get
        End Property

        Public ReadOnly Property ForzaQuadroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcForzaQuadro
            End Get
        End Property

        Public ReadOnly Property Calc_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_F
            End Get
        End Property

        Public ReadOnly Property F1CodifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF1Codif
            End Get
        End Property

        Public ReadOnly Property F1DesAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF1DesAt
            End Get
        End Property

        Public ReadOnly Property CausaEsclStudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCausaEsclStudi
            End Get
        End Property

        Public ReadOnly Property SocAgricolaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocAgricola
            End Get
        End Property

        Public ReadOnly Property IASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIAS
            End Get
        End Property

        Public ReadOnly Property RimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRim
            End Get
        End Property

        Public ReadOnly Property OpeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOpe
            End Get
        End Property

        Public ReadOnly Property UtileLordoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtileLordo
            End Get
        End Property

        Public ReadOnly Property IrapLorda_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIrapLorda_Flag
            End Get
        End Property

        Public ReadOnly Property IrapLordaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIrapLorda
            End Get
        End Property

        Public ReadOnly Property PerditaLordoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerditaLordo
            End Get
        End Property

        Public ReadOnly Property CompPos_AmmortUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompPos_AmmortUnico
            End Get
        End Property

        Public ReadOnly Property CompPos_RettifUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompPos_RettifUnico
            End Get
        End Property

        Public ReadOnly Property CompPos_AccantUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompPos_AccantUnico
            End Get
        End Property

        Public ReadOnly Property CompPos_TotUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompPos_TotUnico
            End Get
        End Property

        Public ReadOnly Property PlusvAut_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvAut_c1
            End Get
        End Property

        Public ReadOnly Property PlusvAutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvAut
            End Get
        End Property

        Public ReadOnly Property ContrAutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcContrAut
            End Get
        End Property

        Public ReadOnly Property RJ15_flagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRJ15_flag
            End Get
        End Property

        Public ReadOnly Property TonnageTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTonnageTax
            End Get
        End Property

        Public ReadOnly Property SocAgr1093Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocAgr1093
            End Get
        End Property

        Public ReadOnly Property SocAgr1094Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocAgr1094
            End Get
        End Property

        Public ReadOnly Property CorrIVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCorrIVA
            End Get
        End Property

        Public ReadOnly Property RedDetTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRedDetTOT
            End Get
        End Property

        Public ReadOnly Property ReddTerreniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddTerreni
            End Get
        End Property

        Public ReadOnly Property ReddFabbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddFabb
            End Get
        End Property

        Public ReadOnly Property TerrFabbr_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTerrFabbr_Flag
            End Get
        End Property

        Public ReadOnly Property ReddImmobiliTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddImmobiliTOT
            End Get
        End Property

        Public ReadOnly Property SpeImmobiliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeImmobili
            End Get
        End Property

        Public ReadOnly Property RicAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRicAltro
            End Get
        End Property

        Public ReadOnly Property AdegParStudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAdegParStudi
            End Get
        End Property

        Public ReadOnly Property RicNoAnnotatiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRicNoAnnotati
            End Get
        End Property

        Public ReadOnly Property Rim92_92b_93_94Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRim92_92b_93_94
            End Get
        End Property

        Public ReadOnly Property CompAmmNoCorrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompAmmNoCorr
            End Get
        End Property

        Public ReadOnly Property AltriIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriInt
            End Get
        End Property

        Public ReadOnly Property FlagArt96Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagArt96
            End Get
        End Property

        Public ReadOnly Property IntArt_96_61Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntArt_96_61
            End Get
        End Property

        Public ReadOnly Property IntTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntTOT
            End Get
        End Property

        Public ReadOnly Property AltreImpIndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreImpInd
            End Get
        End Property

        Public ReadOnly Property OneriIndedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOneriInded
            End Get
        End Property

        Public ReadOnly Property OneriDedReddColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOneriDedRedd
            End Get
        End Property

        Public ReadOnly Property OneriAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOneriAltro
            End Get
        End Property

        Public ReadOnly Property Oneri_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOneri_c1
            End Get
        End Property

        Public ReadOnly Property OneriTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOneriTOT
            End Get
        End Property

        Public ReadOnly Property DiCuiLeasingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiCuiLeasing
            End Get
        End Property

        Public ReadOnly Property SpeseArt164Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeseArt164
            End Get
        End Property

        Public ReadOnly Property AltreMinusvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreMinusv
            End Get
        End Property

        Public ReadOnly Property DiCuiAreaFinanzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiCuiAreaFinanz
            End Get
        End Property

        Public ReadOnly Property MinusvNegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMinusvNeg
            End Get
        End Property

        Public ReadOnly Property MinusvTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMinusvTOT
            End Get
        End Property

        Public ReadOnly Property MinusvEsentiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMinusvEsenti
            End Get
        End Property

        Public ReadOnly Property AmmNoDed102bisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAmmNoDed102bis
            End Get
        End Property

        Public ReadOnly Property AmmNoDed_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAmmNoDed_c1
            End Get
        End Property

        Public ReadOnly Property AmmNoDed104Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAmmNoDed104
            End Get
        End Property

        Public ReadOnly Property AltriAmmoIndedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriAmmoInded
            End Get
        End Property

        Public ReadOnly Property FlagAmmIndedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagAmmInded
            End Get
        End Property

        Public ReadOnly Property AmmNoDedTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAmmNoDedTOT
            End Get
        End Property

        Public ReadOnly Property VariazExArt_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVariazExArt_c1
            End Get
        End Property

        Public ReadOnly Property VariazExArt_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVariazExArt_c2
            End Get
        End Property

        Public ReadOnly Property VariazExArt_c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVariazExArt_c3
            End Get
        End Property

        Public ReadOnly Property FlagExArt118e123Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagExArt118e123
            End Get
        End Property

        Public ReadOnly Property VariazExArt_TOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVariazExArt_TOT
            End Get
        End Property

        Public ReadOnly Property RapprLimDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRapprLimDed
            End Get
        End Property

        Public ReadOnly Property SpesePiuEsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpesePiuEs
            End Get
        End Property

        Public ReadOnly Property AltreSpSostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreSpSost
            End Get
        End Property

        Public ReadOnly Property AltreSpeseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreSpese
            End Get
        End Property

        Public ReadOnly Property SpeseRapp_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeseRapp_c1
            End Get
        End Property

        Public ReadOnly Property SpeseRapp_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeseRapp_c2
            End Get
        End Property

        Public ReadOnly Property SpeseTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeseTOT
            End Get
        End Property

        Public ReadOnly Property SpManutenzioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpManutenzione
            End Get
        End Property

        Public ReadOnly Property Art105_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcArt105_c1
            End Get
        End Property

        Public ReadOnly Property Art106_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcArt106_c2
            End Get
        End Property

        Public ReadOnly Property AltriAccSvalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriAccSval
            End Get
        End Property

        Public ReadOnly Property AccSvalTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccSvalTOT
            End Get
        End Property

        Public ReadOnly Property SinistriAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSinistriAltro
            End Get
        End Property

        Public ReadOnly Property SinistriC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSinistriC3
            End Get
        End Property

        Public ReadOnly Property Sinistri_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSinistri_c2
            End Get
        End Property

        Public ReadOnly Property SinistriTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSinistriTOT
            End Get
        End Property

        Public ReadOnly Property SpEccQuotaDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpEccQuotaDed
            End Get
        End Property

        Public ReadOnly Property DiffCambiAumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiffCambiAum
            End Get
        End Property

        Public ReadOnly Property P_SedeManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcP_SedeMan
            End Get
        End Property

        Public ReadOnly Property P_RimanenzaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcP_Rimanenza
            End Get
        End Property

        Public ReadOnly Property P_OpereColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcP_Opere
            End Get
        End Property

        Public ReadOnly Property P_SedeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcP_Sede
            End Get
        End Property

        Public ReadOnly Property VarDivAumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDivAum
            End Get
        End Property

        Public ReadOnly Property NoROLFiscAumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoROLFiscAum
            End Get
        End Property

        Public ReadOnly Property QuoLeaseBk_03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQuoLeaseBk_03
            End Get
        End Property

        Public ReadOnly Property QuoPlusvCessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQuoPlusvCess
            End Get
        End Property

        Public ReadOnly Property AltriEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriEsPrec
            End Get
        End Property

        Public ReadOnly Property SpeTrasfContabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeTrasfContab
            End Get
        End Property

        Public ReadOnly Property SpeTrasfArt95c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeTrasfArt95c4
            End Get
        End Property

        Public ReadOnly Property Aum_RidCoopFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAum_RidCoopFlag
            End Get
        End Property

        Public ReadOnly Property Aum_RidSommaAlgCoopColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAum_RidSommaAlgCoop
            End Get
        End Property

        Public ReadOnly Property SterilCoopAumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSterilCoopAum
            End Get
        End Property

        Public ReadOnly Property DaAltAProspettoLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDaAltAProspettoL
            End Get
        End Property

        Public ReadOnly Property VarAumCod01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod01
            End Get
        End Property

        Public ReadOnly Property VarAumVal01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal01
            End Get
        End Property

        Public ReadOnly Property VarAumCod03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod03
            End Get
        End Property

        Public ReadOnly Property VarAumVal03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal03
            End Get
        End Property

        Public ReadOnly Property VarAumCod04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod04
            End Get
        End Property

        Public ReadOnly Property VarAumVal04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal04
            End Get
        End Property

        Public ReadOnly Property VarAumCod05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod05
            End Get
        End Property

        Public ReadOnly Property VarAumVal05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal05
            End Get
        End Property

        Public ReadOnly Property VarAumCod06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod06
            End Get
        End Property

        Public ReadOnly Property VarAumVal06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal06
            End Get
        End Property

        Public ReadOnly Property VarAumCod07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod07
            End Get
        End Property

        Public ReadOnly Property VarAumVal07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal07
            End Get
        End Property

        Public ReadOnly Property VarAumCod08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod08
            End Get
        End Property

        Public ReadOnly Property VarAumVal08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal08
            End Get
        End Property

        Public ReadOnly Property VarAumCod10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod10
            End Get
        End Property

        Public ReadOnly Property VarAumVal10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal10
            End Get
        End Property

        Public ReadOnly Property VarAumCod11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod11
            End Get
        End Property

        Public ReadOnly Property VarAumVal11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal11
            End Get
        End Property

        Public ReadOnly Property VarAumCod12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod12
            End Get
        End Property

        Public ReadOnly Property VarAumVal12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal12
            End Get
        End Property

        Public ReadOnly Property VarAumCod13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod13
            End Get
        End Property

        Public ReadOnly Property VarAumVal13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal13
            End Get
        End Property

        Public ReadOnly Property VarAumCod14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod14
            End Get
        End Property

        Public ReadOnly Property VarAumVal14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal14
            End Get
        End Property

        Public ReadOnly Property VarAumCod15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod15
            End Get
        End Property

        Public ReadOnly Property VarAumVal15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal15
            End Get
        End Property

        Public ReadOnly Property VarAumCod16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod16
            End Get
        End Property

        Public ReadOnly Property VarAumVal16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal16
            End Get
        End Property

        Public ReadOnly Property VarAumCod17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod17
            End Get
        End Property

        Public ReadOnly Property VarAumVal17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal17
            End Get
        End Property

        Public ReadOnly Property VarAumCod24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod24
            End Get
        End Property

        Public ReadOnly Property VarAumVal24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal24
            End Get
        End Property

        Public ReadOnly Property VarAumCod25Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod25
            End Get
        End Property

        Public ReadOnly Property VarAumVal25Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal25
            End Get
        End Property

        Public ReadOnly Property VarAumCod29Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod29
            End Get
        End Property

        Public ReadOnly Property VarAumVal29Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal29
            End Get
        End Property

        Public ReadOnly Property VarAumCod30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod30
            End Get
        End Property

        Public ReadOnly Property VarAumVal30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal30
            End Get
        End Property

        Public ReadOnly Property VarAumCod31Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod31
            End Get
        End Property

        Public ReadOnly Property VarAumVal31Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal31
            End Get
        End Property

        Public ReadOnly Property VarAumCod32Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod32
            End Get
        End Property

        Public ReadOnly Property VarAumVal32Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal32
            End Get
        End Property

        Public ReadOnly Property VarAumCod33Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod33
            End Get
        End Property

        Public ReadOnly Property VarAumVal33Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal33
            End Get
        End Property

        Public ReadOnly Property VarAumCod34Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod34
            End Get
        End Property

        Public ReadOnly Property VarAumVal34Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal34
            End Get
        End Property

        Public ReadOnly Property VarAumCod35Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod35
            End Get
        End Property

        Public ReadOnly Property VarAumVal35Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal35
            End Get
        End Property

        Public ReadOnly Property VarAumCod39Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod39
            End Get
        End Property

        Public ReadOnly Property VarAumVal39Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal39
            End Get
        End Property

        Public ReadOnly Property VarAumCod40Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod40
            End Get
        End Property

        Public ReadOnly Property VarAumVal40Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal40
            End Get
        End Property

        Public ReadOnly Property VarAumCod41Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod41
            End Get
        End Property

        Public ReadOnly Property Art106_c2_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcArt106_c2_Flag
            End Get
        End Property

        Public ReadOnly Property VarAumVal41Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal41
            End Get
        End Property

        Public ReadOnly Property VarAumCod42Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod42
            End Get
        End Property

        Public ReadOnly Property VarAumVal42Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal42
            End Get
        End Property

        Public ReadOnly Property VarAumCod43Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod43
            End Get
        End Property

        Public ReadOnly Property VarAumVal43Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal43
            End Get
        End Property

        Public ReadOnly Property VarAumCod44Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod44
            End Get
        End Property

        Public ReadOnly Property VarAumVal44Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal44
            End Get
        End Property

        Public ReadOnly Property VarAumCod45Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod45
            End Get
        End Property

        Public ReadOnly Property FlagVarAumVal45Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagVarAumVal45
            End Get
        End Property

        Public ReadOnly Property VarAumVal45Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal45
            End Get
        End Property

        Public ReadOnly Property VarAumCod46Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod46
            End Get
        End Property

        Public ReadOnly Property VarAumVal46Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal46
            End Get
        End Property

        Public ReadOnly Property VarAumCod47Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod47
            End Get
        End Property

        Public ReadOnly Property VarAumVal47Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal47
            End Get
        End Property

        Public ReadOnly Property VarAumCod48Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod48
            End Get
        End Property

        Public ReadOnly Property VarAumVal48Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal48
            End Get
        End Property

        Public ReadOnly Property VarAumCod49Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod49
            End Get
        End Property

        Public ReadOnly Property VarAumVal49Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal49
            End Get
        End Property

        Public ReadOnly Property VarAumCod50Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod50
            End Get
        End Property

        Public ReadOnly Property VarAumVal50Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal50
            End Get
        End Property

        Public ReadOnly Property VarAumCod52Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod52
            End Get
        End Property

        Public ReadOnly Property VarAumDaRT_flagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumDaRT_flag
            End Get
        End Property

        Public ReadOnly Property VarAumVal52Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal52
            End Get
        End Property

        Public ReadOnly Property VarAumCod56Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod56
            End Get
        End Property

        Public ReadOnly Property VarAumVal56Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal56
            End Get
        End Property

        Public ReadOnly Property VarAumCod57Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod57
            End Get
        End Property

        Public ReadOnly Property VarAumVal57Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal57
            End Get
        End Property

        Public ReadOnly Property VarAumCod58Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod58
            End Get
        End Property

        Public ReadOnly Property VarAumVal58Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal58
            End Get
        End Property

        Public ReadOnly Property VarAumCod59Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod59
            End Get
        End Property

        Public ReadOnly Property VarAumVal59Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal59
            End Get
        End Property

        Public ReadOnly Property VarAumCod60Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod60
            End Get
        End Property

        Public ReadOnly Property VarAumVal60Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal60
            End Get
        End Property

        Public ReadOnly Property VarAumCod62Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod62
            End Get
        End Property

        Public ReadOnly Property VarAumVal62Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal62
            End Get
        End Property

        Public ReadOnly Property VarAumCod63Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod63
            End Get
        End Property

        Public ReadOnly Property VarAumVal63Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal63
            End Get
        End Property

        Public ReadOnly Property VarAumCod99Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod99
            End Get
        End Property

        Public ReadOnly Property VarAumVal99Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal99
            End Get
        End Property

        Public ReadOnly Property AltreVarAumTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreVarAumTOT
            End Get
        End Property

        Public ReadOnly Property VarAumTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumTOT
            End Get
        End Property

        Public ReadOnly Property PlusvDim_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvDim_c1
            End Get
        End Property

        Public ReadOnly Property PlusvDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvDim
            End Get
        End Property

        Public ReadOnly Property ContrDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcContrDim
            End Get
        End Property

        Public ReadOnly Property UtiParColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPar
            End Get
        End Property

        Public ReadOnly Property PMarittime_flagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPMarittime_flag
            End Get
        End Property

        Public ReadOnly Property PerdMarittUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdMarittUnico
            End Get
        End Property

        Public ReadOnly Property UtiTraspUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiTraspUnico
            End Get
        End Property

        Public ReadOnly Property ProvImmNoStrumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvImmNoStrum
            End Get
        End Property

        Public ReadOnly Property Util95c6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtil95c6
            End Get
        End Property

        Public ReadOnly Property Comp95c5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp95c5
            End Get
        End Property

        Public ReadOnly Property Comp95c5_NoSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp95c5_NoSoc
            End Get
        End Property

        Public ReadOnly Property Comp95c5_ProfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp95c5_Prof
            End Get
        End Property

        Public ReadOnly Property Comp95c5_CoCoCoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp95c5_CoCoCo
            End Get
        End Property

        Public ReadOnly Property UtiCompTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiCompTOT
            End Get
        End Property

        Public ReadOnly Property Sval_106TOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSval_106TOT
            End Get
        End Property

        Public ReadOnly Property RisSinistriAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisSinistriAltro
            End Get
        End Property

        Public ReadOnly Property RisSinistriC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisSinistriC3
            End Get
        End Property

        Public ReadOnly Property RisSinistriPerPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisSinistriPerPrec
            End Get
        End Property

        Public ReadOnly Property RisTecniche_c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisTecniche_c3
            End Get
        End Property

        Public ReadOnly Property RisSinistriTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisSinistriTOT
            End Get
        End Property

        Public ReadOnly Property SpeNewCostDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeNewCostDed
            End Get
        End Property

        Public ReadOnly Property SpesePiuEsDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpesePiuEsDim
            End Get
        End Property

        Public ReadOnly Property AltreSpeseDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreSpeseDim
            End Get
        End Property

        Public ReadOnly Property SpRapprDedC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpRapprDedC1
            End Get
        End Property

        Public ReadOnly Property SpRapprDedC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpRapprDedC2
            End Get
        End Property

        Public ReadOnly Property SpRapprDedC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpRapprDedC4
            End Get
        End Property

        Public ReadOnly Property ProvNoCompAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvNoCompAltro
            End Get
        End Property

        Public ReadOnly Property ProvNoCompDaRQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvNoCompDaRQ
            End Get
        End Property

        Public ReadOnly Property ProvNoCompUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvNoCompUnico
            End Get
        End Property

        Public ReadOnly Property DiffCambiDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiffCambiDim
            End Get
        End Property

        Public ReadOnly Property PlusvPartEs_DivSuccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvPartEs_DivSucc
            End Get
        End Property

        Public ReadOnly Property PlusvPartEs_BlackLisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvPartEs_BlackLis
            End Get
        End Property

        Public ReadOnly Property PlusvPartEs_UnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvPartEs_Unico
            End Get
        End Property

        Public ReadOnly Property DivIncassatiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDivIncassati
            End Get
        End Property

        Public ReadOnly Property DivEsclusi_DivSuccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDivEsclusi_DivSucc
            End Get
        End Property

        Public ReadOnly Property DivInc_BlackListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDivInc_BlackList
            End Get
        End Property

        Public ReadOnly Property DivEscl_BlackListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDivEscl_BlackList
            End Get
        End Property

        Public ReadOnly Property UtiliInt_BlackListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiliInt_BlackList
            End Get
        End Property

        Public ReadOnly Property EsclInt_BlackListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEsclInt_BlackList
            End Get
        End Property

        Public ReadOnly Property DivEsclusi_BlackListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDivEsclusi_BlackList
            End Get
        End Property

        Public ReadOnly Property IntEsclusi_BlackListColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntEsclusi_BlackList
            End Get
        End Property

        Public ReadOnly Property DivEsclusi_UnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDivEsclusi_Unico
            End Get
        End Property

        Public ReadOnly Property UtiPrivUnicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPrivUnico
            End Get
        End Property

        Public ReadOnly Property ReddAgevDaCTRLTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddAgevDaCTRLT
            End Get
        End Property

        Public ReadOnly Property ReddEsenteAltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddEsenteAltro
            End Get
        End Property

        Public ReadOnly Property BonusCapEsenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBonusCapEsente
            End Get
        End Property

        Public ReadOnly Property PatentBox_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPatentBox_c2
            End Get
        End Property

        Public ReadOnly Property EsenteImpSocC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEsenteImpSocC3
            End Get
        End Property

        Public ReadOnly Property EsenteImpSocC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEsenteImpSocC4
            End Get
        End Property

        Public ReadOnly Property EsNaviPescaC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEsNaviPescaC5
            End Get
        End Property

        Public ReadOnly Property FinEticaDetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFinEticaDet
            End Get
        End Property

        Public ReadOnly Property ReddEsenteTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddEsenteTOT
            End Get
        End Property

        Public ReadOnly Property CompNegSC_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompNegSC_SP
            End Get
        End Property

        Public ReadOnly Property RimanenzaSC_SPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRimanenzaSC_SP
            End Get
        End Property

        Public ReadOnly Property IFRS9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIFRS9
            End Get
        End Property

        Public ReadOnly Property CompNegTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompNegTOT
            End Get
        End Property

        Public ReadOnly Property RimanOp_SP_ENCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRimanOp_SP_ENC
            End Get
        End Property

        Public ReadOnly Property NumGGItaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumGGIta
            End Get
        End Property

        Public ReadOnly Property NumGGEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumGGEst
            End Get
        End Property

        Public ReadOnly Property C06SpeseManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC06SpeseMan
            End Get
        End Property

        Public ReadOnly Property C07AbPrincColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC07AbPrinc
            End Get
        End Property

        Public ReadOnly Property C08C1093Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcC08C1093
            End Get
        End Property

        Public ReadOnly Property C08C1094Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcC08C1094
            End Get
        End Property

        Public ReadOnly Property BILANCI_Ric85Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBILANCI_Ric85
            End Get
        End Property

        Public ReadOnly Property DedCarbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDedCarb
            End Get
        End Property

        Public ReadOnly Property VarDivSucc99Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDivSucc99
            End Get
        End Property

        Public ReadOnly Property NoROLFiscDimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoROLFiscDim
            End Get
        End Property

        Public ReadOnly Property ImpIndirEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpIndirEsPrec
            End Get
        End Property
    End Class

End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_072DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property QuotaPlusv_c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQuotaPlusv_c3
            End Get
        End Property
        
        Public ReadOnly Property ContrRat_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcContrRat_c1
            End Get
        End Property
        
        Public ReadOnly Property QuotaContr_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQuotaContr_c2
            End Get
        End Property
        
        Public ReadOnly Property AmmNoDedBeniMatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAmmNoDedBeniMat
            End Get
        End Property
        
        Public ReadOnly Property AmmNoDedBeniNoMatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAmmNoDedBeniNoMat
            End Get
        End Property
        
        Public ReadOnly Property BeniInf516EuroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBeniInf516Euro
            End Get
        End Property
        
        Public ReadOnly Property SpeRappIndedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeRappInded
            End Get
        End Property
        
        Public ReadOnly Property SpeRappDed100Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeRappDed100
            End Get
        End Property
        
        Public ReadOnly Property SpeDedParzialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeDedParziale
            End Get
        End Property
        
        Public ReadOnly Property SpeDedParziale75Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeDedParziale75
            End Get
        End Property
        
        Public ReadOnly Property RicGestCarattColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRicGestCaratt
            End Get
        End Property
        
        Public ReadOnly Property QuoDedSpRapprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQuoDedSpRappr
            End Get
        End Property
        
        Public ReadOnly Property SpeAlbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeAlb
            End Get
        End Property
        
        Public ReadOnly Property SpeAlbDed75Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeAlbDed75
            End Get
        End Property
        
        Public ReadOnly Property SpeseNewCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeseNewCost
            End Get
        End Property
        
        Public ReadOnly Property CostiIndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCostiInd
            End Get
        End Property
        
        Public ReadOnly Property RegForfSuccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRegForfSucc
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod65Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod65
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal65Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal65
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod66Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod66
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal66Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal66
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod79Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod79
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal79Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal79
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod80Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod80
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal80Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal80
            End Get
        End Property
        
        Public ReadOnly Property EsenteDocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEsenteDoc
            End Get
        End Property
        
        Public ReadOnly Property EsenteNaviIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEsenteNaviInt
            End Get
        End Property
        
        Public ReadOnly Property EsenteNaviIntPlusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEsenteNaviIntPlus
            End Get
        End Property
        
        Public ReadOnly Property F119_c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF119_c1
            End Get
        End Property
        
        Public ReadOnly Property F119_c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF119_c2
            End Get
        End Property
        
        Public ReadOnly Property F119_c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF119_c3
            End Get
        End Property
        
        Public ReadOnly Property F119_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF119_c4
            End Get
        End Property
        
        Public ReadOnly Property F120_c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF120_c4
            End Get
        End Property
        
        Public ReadOnly Property F120_c5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF120_c5
            End Get
        End Property
        
        Public ReadOnly Property F120_c6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF120_c6
            End Get
        End Property
        
        Public ReadOnly Property F120_c7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcF120_c7
            End Get
        End Property
        
        Public ReadOnly Property F121_NoTrasAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF121_NoTrasAtt
            End Get
        End Property
        
        Public ReadOnly Property F121_TrasAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF121_TrasAtt
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod18
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal18
            End Get
        End Property
        
        Public ReadOnly Property CompPosDivALTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompPosDivALTA
            End Get
        End Property
        
        Public ReadOnly Property C10CompNeg_PFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC10CompNeg_PF
            End Get
        End Property
        
        Public ReadOnly Property SpeNewCostDedFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeNewCostDedFlag
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal13_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal13_Flag
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod81Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod81
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal81Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal81
            End Get
        End Property
        
        Public ReadOnly Property CalcoloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcolo
            End Get
        End Property
        
        Public ReadOnly Property CalcoloImpAntIRESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcoloImpAntIRES
            End Get
        End Property
        
        Public ReadOnly Property IntPassFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPassFin
            End Get
        End Property
        
        Public ReadOnly Property IntPassFinContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPassFinCont
            End Get
        End Property
        
        Public ReadOnly Property IntPassFinCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPassFinColl
            End Get
        End Property
        
        Public ReadOnly Property IntPassFinControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPassFinControl
            End Get
        End Property
        
        Public ReadOnly Property IntPassFinSottColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPassFinSott
            End Get
        End Property
        
        Public ReadOnly Property IntPassCanLeasingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPassCanLeasing
            End Get
        End Property
        
        Public ReadOnly Property IntPassImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPassImm
            End Get
        End Property
        
        Public ReadOnly Property IntMoraPassSocBenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntMoraPassSocBen
            End Get
        End Property
        
        Public ReadOnly Property IntMoraPassSocSciColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntMoraPassSocSci
            End Get
        End Property
        
        Public ReadOnly Property TotaleDetFinPassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotaleDetFinPass
            End Get
        End Property
        
        Public ReadOnly Property TotOneriPassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotOneriPass
            End Get
        End Property
        
        Public ReadOnly Property CreIscrImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreIscrImm
            End Get
        End Property
        
        Public ReadOnly Property CreIscrImpContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreIscrImpCont
            End Get
        End Property
        
        Public ReadOnly Property CreIscrImpCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreIscrImpColl
            End Get
        End Property
        
        Public ReadOnly Property CreIscrImpControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreIscrImpControl
            End Get
        End Property
        
        Public ReadOnly Property CreIscrImpSottColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreIscrImpSott
            End Get
        End Property
        
        Public ReadOnly Property CreIscrAltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreIscrAltri
            End Get
        End Property
        
        Public ReadOnly Property TitIscrImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTitIscrImp
            End Get
        End Property
        
        Public ReadOnly Property TitIscrAttCircColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTitIscrAttCirc
            End Get
        End Property
        
        Public ReadOnly Property ProvDivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvDiv
            End Get
        End Property
        
        Public ReadOnly Property ProvDivImpContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvDivImpCont
            End Get
        End Property
        
        Public ReadOnly Property ProvDivImpCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvDivImpColl
            End Get
        End Property
        
        Public ReadOnly Property ProvDivImpControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvDivImpControl
            End Get
        End Property
        
        Public ReadOnly Property ProvDivImpSottColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvDivImpSott
            End Get
        End Property
        
        Public ReadOnly Property ProvDivImpAltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvDivImpAltri
            End Get
        End Property
        
        Public ReadOnly Property TotaleDetIntAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotaleDetIntAtt
            End Get
        End Property
        
        Public ReadOnly Property OneriAttiviColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOneriAttivi
            End Get
        End Property
        
        Public ReadOnly Property ProvAttiviPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvAttiviPrec
            End Get
        End Property
        
        Public ReadOnly Property IntDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntDed
            End Get
        End Property
        
        Public ReadOnly Property EccIndedPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccIndedPrec
            End Get
        End Property
        
        Public ReadOnly Property IntOnePassSocBenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntOnePassSocBen
            End Get
        End Property
        
        Public ReadOnly Property IntOnePassSocSciColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntOnePassSocSci
            End Get
        End Property
        
        Public ReadOnly Property AltriIntPassiviColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriIntPassivi
            End Get
        End Property
        
        Public ReadOnly Property OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOneri
            End Get
        End Property
        
        Public ReadOnly Property EccRolEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRolEsPrec
            End Get
        End Property
        
        Public ReadOnly Property DiffValCostProdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDiffValCostProd
            End Get
        End Property
        
        Public ReadOnly Property AmmImmobImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAmmImmobImm
            End Get
        End Property
        
        Public ReadOnly Property AmmImmobMatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAmmImmobMat
            End Get
        End Property
        
        Public ReadOnly Property CanoniLeasingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCanoniLeasing
            End Get
        End Property
        
        Public ReadOnly Property FlagRettFiscRFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagRettFiscRF
            End Get
        End Property
        
        Public ReadOnly Property RettFiscRFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRettFiscRF
            End Get
        End Property
        
        Public ReadOnly Property PlusvSoprAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvSoprAtt
            End Get
        End Property
        
        Public ReadOnly Property ProvSpeImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvSpeImm
            End Get
        End Property
        
        Public ReadOnly Property CompAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompAmm
            End Get
        End Property
        
        Public ReadOnly Property OnFiscContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOnFiscContr
            End Get
        End Property
        
        Public ReadOnly Property OnUtSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOnUtSoc
            End Get
        End Property
        
        Public ReadOnly Property SpeseUltPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeseUltPer
            End Get
        End Property
        
        Public ReadOnly Property VarRimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarRim
            End Get
        End Property
        
        Public ReadOnly Property SpeManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeMan
            End Get
        End Property
        
        Public ReadOnly Property SvalAccMinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSvalAccMin
            End Get
        End Property
        
        Public ReadOnly Property RegForfSocAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRegForfSocAgr
            End Get
        End Property
        
        Public ReadOnly Property SpeseMezziTraspColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeseMezziTrasp
            End Get
        End Property
        
        Public ReadOnly Property SpeCompNegQuoDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeCompNegQuoDed
            End Get
        End Property
        
        Public ReadOnly Property SpeCompNegLimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSpeCompNegLim
            End Get
        End Property
        
        Public ReadOnly Property RegForfAutotraspColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRegForfAutotrasp
            End Get
        End Property
        
        Public ReadOnly Property NolOccNaviTraspColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNolOccNaviTrasp
            End Get
        End Property
        
        Public ReadOnly Property RegForfAttProdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRegForfAttProd
            End Get
        End Property
        
        Public ReadOnly Property ImpMarTonnageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpMarTonnage
            End Get
        End Property
        
        Public ReadOnly Property PlusvCessAzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvCessAz
            End Get
        End Property
        
        Public ReadOnly Property AltriProvNoCompReddColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriProvNoCompRedd
            End Get
        End Property
        
        Public ReadOnly Property DedForfImpCarbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDedForfImpCarb
            End Get
        End Property
        
        Public ReadOnly Property ContrViadottoGenovaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcContrViadottoGenova
            End Get
        End Property
        
        Public ReadOnly Property ContrAltriCompNegColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcContrAltriCompNeg
            End Get
        End Property
        
        Public ReadOnly Property AltreRettFiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreRettFisc
            End Get
        End Property
        
        Public ReadOnly Property DivSocEstContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDivSocEstCont
            End Get
        End Property
        
        Public ReadOnly Property TrasfAzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTrasfAz
            End Get
        End Property
        
        Public ReadOnly Property TotaleProspRolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotaleProspRol
            End Get
        End Property
        
        Public ReadOnly Property RolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRol
            End Get
        End Property
        
        Public ReadOnly Property RolDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRolDed
            End Get
        End Property
        
        Public ReadOnly Property EccROLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccROL
            End Get
        End Property
        
        Public ReadOnly Property RolEccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRolEcc
            End Get
        End Property
        
        Public ReadOnly Property IntPassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPass
            End Get
        End Property
        
        Public ReadOnly Property EccIndedChiusuraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccIndedChiusura
            End Get
        End Property
        
        Public ReadOnly Property EccIndedCorrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccIndedCorr
            End Get
        End Property
        
        Public ReadOnly Property IntAttSuccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntAttSucc
            End Get
        End Property
        
        Public ReadOnly Property AccIresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccIres
            End Get
        End Property
        
        Public ReadOnly Property FlagCreIresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagCreIres
            End Get
        End Property
        
        Public ReadOnly Property CreIresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreIres
            End Get
        End Property
        
        Public ReadOnly Property CreIresPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreIresPrec
            End Get
        End Property
        
        Public ReadOnly Property RivIresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRivIres
            End Get
        End Property
        
        Public ReadOnly Property EccRivIresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRivIres
            End Get
        End Property
        
        Public ReadOnly Property EccCreIresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccCreIres
            End Get
        End Property
        
        Public ReadOnly Property CredCessAttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCredCessAtt
            End Get
        End Property
        
        Public ReadOnly Property EccROLNoTrasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccROLNoTras
            End Get
        End Property
        
        Public ReadOnly Property ChkDiffArrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChkDiffArr
            End Get
        End Property
        
        Public ReadOnly Property ImpDiffArrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpDiffArr
            End Get
        End Property
        
        Public ReadOnly Property IntPassFinAltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntPassFinAltri
            End Get
        End Property
        
        Public ReadOnly Property RisOp5PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisOp5Per
            End Get
        End Property
        
        Public ReadOnly Property RisOp4PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisOp4Per
            End Get
        End Property
        
        Public ReadOnly Property RisOp3PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisOp3Per
            End Get
        End Property
        
        Public ReadOnly Property RisOp2PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisOp2Per
            End Get
        End Property
        
        Public ReadOnly Property EccRol4PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRol4Per
            End Get
        End Property
        
        Public ReadOnly Property EccRol3PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRol3Per
            End Get
        End Property
        
        Public ReadOnly Property EccRol2PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRol2Per
            End Get
        End Property
        
        Public ReadOnly Property EccRolPrecPErColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEccRolPrecPEr
            End Get
        End Property
        
        Public ReadOnly Property IntAttNoTrasConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntAttNoTrasCons
            End Get
        End Property
        
        Public ReadOnly Property IntAttTrasConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntAttTrasCons
            End Get
        End Property
        
        Public ReadOnly Property Int17062016_FlagCorrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcInt17062016_FlagCorr
            End Get
        End Property
        
        Public ReadOnly Property Int17062016_CorrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcInt17062016_Corr
            End Get
        End Property
        
        Public ReadOnly Property F122_ROLResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF122_ROLRes
            End Get
        End Property
        
        Public ReadOnly Property F122_IntPassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF122_IntPass
            End Get
        End Property
        
        Public ReadOnly Property F122_IntPassDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF122_IntPassDed
            End Get
        End Property
        
        Public ReadOnly Property F122_EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF122_Ecc
            End Get
        End Property
        
        Public ReadOnly Property F122_IntPassDed_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF122_IntPassDed_Flag
            End Get
        End Property
        
        Public ReadOnly Property FlagVarDimVal81Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagVarDimVal81
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod67Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod67
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal67Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal67
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod68Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod68
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal68Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal68
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod85Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod85
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal85Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal85
            End Get
        End Property
        
        Public ReadOnly Property AV_ImpSostC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAV_ImpSostC1
            End Get
        End Property
        
        Public ReadOnly Property AV_ImpSostTrustColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAV_ImpSostTrust
            End Get
        End Property
        
        Public ReadOnly Property SvalCredPrec_BilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSvalCredPrec_Bil
            End Get
        End Property
        
        Public ReadOnly Property SvalCredPrec_FiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSvalCredPrec_Fisc
            End Get
        End Property
        
        Public ReadOnly Property SvalCredPrec_DiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSvalCredPrec_Diff
            End Get
        End Property
        
        Public ReadOnly Property AccInd_VarCreditiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccInd_VarCrediti
            End Get
        End Property
        
        Public ReadOnly Property PlusvDedCessAzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPlusvDedCessAz
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod69Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod69
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal69Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal69
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod86Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod86
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal86Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal86
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod88Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod88
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal88Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal88
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod89Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod89
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal89Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal89
            End Get
        End Property
        
        Public ReadOnly Property S113_RecACEInnTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS113_RecACEInnTot
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod91Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod91
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal91Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal91
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod92Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod92
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal92Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal92
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod93Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod93
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal93Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal93
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod94Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod94
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal94Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal94
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod51Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod51
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal51Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal51
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod70Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod70
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal70Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal70
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod71Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod71
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal71Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal71
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod51Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod51
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal51Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal51
            End Get
        End Property
        
        Public ReadOnly Property ImpInd_EsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpInd_EsPrec
            End Get
        End Property
        
        Public ReadOnly Property VarAumCod72Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumCod72
            End Get
        End Property
        
        Public ReadOnly Property VarAumVal72Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAumVal72
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod74Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod74
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal74Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal74
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod95Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod95
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal95Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal95
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod96Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod96
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal96Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal96
            End Get
        End Property
        
        Public ReadOnly Property IntRipDalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntRipDal
            End Get
        End Property
        
        Public ReadOnly Property F122_ROLCONTanteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF122_ROLCONTante
            End Get
        End Property
        
        Public ReadOnly Property F122_ROLCONTdalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF122_ROLCONTdal
            End Get
        End Property
        
        Public ReadOnly Property F121_Tras_AnteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF121_Tras_Ante
            End Get
        End Property
        
        Public ReadOnly Property F121_Tras_DalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcF121_Tras_Dal
            End Get
        End Property
        
        Public ReadOnly Property Sys_NumArcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        
        Public ReadOnly Property Sys_IdentityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        Public ReadOnly Property Sys_NumDicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property
        
        Public ReadOnly Property ReddAttTrasfTerrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddAttTrasfTerr
            End Get
        End Property
        
        Public ReadOnly Property VarDimCod97Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimCod97
            End Get
        End Property
        
        Public ReadOnly Property VarDimVal97Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarDimVal97
            End Get
        End Property
        
        Public ReadOnly Property IMU_IMI_IMIS_DedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIMU_IMI_IMIS_Ded
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _IMP_072Row
            Get
                Return CType(Me.Rows(index),_IMP_072Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _IMP_072DataTable = CType(MyBase.Clone,_IMP_072DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_IMP_072Row() As _IMP_072Row
            Return CType(Me.NewRow,_IMP_072Row)
        End Function
        
        Public Sub Remove_IMP_072Row(ByVal row As _IMP_072Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_IMP_072Row(ByVal row As _IMP_072Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _IMP_072Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_IMP_072Row)
        End Function
        
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _IMP_072Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}),_IMP_072Row)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _IMP_072Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtIMP_072 As _IMP_072DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dtIMP_072 = CType(Me.Table,_IMP_072DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dtIMP_072.FLAGColumn
                Dim val As Object = Me.Item(col)
                Dim ret As String = Me.GetFieldString(val, Me.dtIMP_072.FLAGColumn.ColumnName)
                Me.Item(col) = val
                Return ret
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dtIMP_072.FLAGColumn
                Dim val As Object = Me.Item(col)
                Me.SetField(val, value, Me.dtIMP_072.FLAGColumn.ColumnName)
                Me.Item(col) = val
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dtIMP_072.DatVarColumn
                Dim val As Object = Me.Item(col)
                Dim ret As String = Me.GetFieldString(val, Me.dtIMP_072.DatVarColumn.ColumnName)
                Me.Item(col) = val
                Return ret
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dtIMP_072.DatVarColumn
                Dim val As Object = Me.Item(col)
                Me.SetField(val, value, Me.dtIMP_072.DatVarColumn.ColumnName)
                Me.Item(col) = val
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dtIMP_072.OraVarColumn
                Dim val As Object = Me.Item(col)
                Dim ret As String = Me.GetFieldString(val, Me.dtIMP_072.OraVarColumn.ColumnName)
                Me.Item(col) = val
                Return ret
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dtIMP_072.OraVarColumn
                Dim val As Object = Me.Item(col)
                Me.SetField(val, value, Me.dtIMP_072.OraVarColumn.ColumnName)
                Me.Item(col) = val
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Dim col As Global.System.Data.DataColumn = Me.dtIMP_072.FlagEditColumn
                Dim val As Object = Me.Item(col)
                Dim ret As String = Me.GetFieldString(val, Me.dtIMP_072.FlagEditColumn.ColumnName)
                Me.Item(col) = val
                Return ret
            End Get
            Set
                Dim col As Global.System.Data.DataColumn = Me.dtIMP_072.FlagEditColumn
                Dim val As Object = Me.Item(col)
                Me.SetField(val, value, Me.dtIMP_072.FlagEditColumn.ColumnName)
                Me.Item(col) = val
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraIMP_Dichiarazione
	Inherits DataSetBase
	
	Partial Public Class _IMP_072Row
		Inherits DataRowBase
		
		Public Property VarAumDaRT_flag() As Short
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumDaRT_flagColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Short = Me.GetFieldShort(obj, dtIMP_072.VarAumDaRT_flagColumn.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Short)
				Dim dc As DataColumn = dtIMP_072.VarAumDaRT_flagColumn
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumDaRT_flagColumn.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal52() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal52Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal52Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal52Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal52Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal52(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal52Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal52Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumCod56() As String
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumCod56Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As String = Me.GetFieldString(obj, dtIMP_072.VarAumCod56Column.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As String)
				Dim dc As DataColumn = dtIMP_072.VarAumCod56Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumCod56Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal56() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal56Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal56Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal56Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal56Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal56(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal56Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal56Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumCod57() As String
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumCod57Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As String = Me.GetFieldString(obj, dtIMP_072.VarAumCod57Column.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As String)
				Dim dc As DataColumn = dtIMP_072.VarAumCod57Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumCod57Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal57() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal57Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal57Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal57Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal57Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal57(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal57Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal57Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumCod58() As String
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumCod58Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As String = Me.GetFieldString(obj, dtIMP_072.VarAumCod58Column.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As String)
				Dim dc As DataColumn = dtIMP_072.VarAumCod58Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumCod58Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal58() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal58Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal58Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal58Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal58Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal58(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal58Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal58Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumCod59() As String
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumCod59Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As String = Me.GetFieldString(obj, dtIMP_072.VarAumCod59Column.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As String)
				Dim dc As DataColumn = dtIMP_072.VarAumCod59Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumCod59Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal59() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal59Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal59Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal59Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal59Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal59(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal59Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal59Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumCod60() As String
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumCod60Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As String = Me.GetFieldString(obj, dtIMP_072.VarAumCod60Column.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As String)
				Dim dc As DataColumn = dtIMP_072.VarAumCod60Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumCod60Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal60() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal60Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal60Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal60Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal60Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal60(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal60Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal60Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumCod62() As String
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumCod62Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As String = Me.GetFieldString(obj, dtIMP_072.VarAumCod62Column.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As String)
				Dim dc As DataColumn = dtIMP_072.VarAumCod62Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumCod62Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal62() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal62Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal62Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal62Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal62Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal62(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal62Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal62Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumCod63() As String
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumCod63Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As String = Me.GetFieldString(obj, dtIMP_072.VarAumCod63Column.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As String)
				Dim dc As DataColumn = dtIMP_072.VarAumCod63Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumCod63Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal63() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal63Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal63Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal63Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal63Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal63(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal63Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal63Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumCod99() As String
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumCod99Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As String = Me.GetFieldString(obj, dtIMP_072.VarAumCod99Column.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As String)
				Dim dc As DataColumn = dtIMP_072.VarAumCod99Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumCod99Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property VarAumVal99() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal99Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal99Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumVal99Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumVal99Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumVal99(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumVal99Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumVal99Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property AltreVarAumTOT() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.AltreVarAumTOTColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.AltreVarAumTOTColumn.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.AltreVarAumTOTColumn
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.AltreVarAumTOTColumn.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property AltreVarAumTOT(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.AltreVarAumTOTColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.AltreVarAumTOTColumn.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property VarAumTOT() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumTOTColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumTOTColumn.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.VarAumTOTColumn
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.VarAumTOTColumn.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property VarAumTOT(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.VarAumTOTColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.VarAumTOTColumn.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property PlusvDim_c1() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.PlusvDim_c1Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.PlusvDim_c1Column.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.PlusvDim_c1Column
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.PlusvDim_c1Column.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property PlusvDim_c1(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.PlusvDim_c1Column
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.PlusvDim_c1Column.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property PlusvDim() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.PlusvDimColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.PlusvDimColumn.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.PlusvDimColumn
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.PlusvDimColumn.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property PlusvDim(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.PlusvDimColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.PlusvDimColumn.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property ContrDim() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.ContrDimColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.ContrDimColumn.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.ContrDimColumn
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.ContrDimColumn.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property ContrDim(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.ContrDimColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.ContrDimColumn.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property UtiPar() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.UtiParColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.UtiParColumn.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.UtiParColumn
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.UtiParColumn.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property UtiPar(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.UtiParColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.UtiParColumn.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
		Public Property PMarittime_flag() As Short
			Get 
    Dim dc As DataColumn = dtIMP_072.PMarittime_flagColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Short = Me.GetFieldShort(obj, dtIMP_072.PMarittime_flagColumn.ColumnName)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Short)
				Dim dc As DataColumn = dtIMP_072.PMarittime_flagColumn
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.PMarittime_flagColumn.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public Property PerdMarittUnico() As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.PerdMarittUnicoColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.PerdMarittUnicoColumn.ColumnName, False)
    Me.Item(dc) = obj
    Return ret
  
			End Get
			Set(value As Long)
				Dim dc As DataColumn = dtIMP_072.PerdMarittUnicoColumn
    Dim obj As Object = Me.Item(dc)
    Me.SetField(obj, value, dtIMP_072.PerdMarittUnicoColumn.ColumnName)
    Me.Item(dc) = obj
			End Set
		End Property
		
		Public ReadOnly Property PerdMarittUnico(ByVal bolNegative As Boolean) As Long
			Get 
    Dim dc As DataColumn = dtIMP_072.PerdMarittUnicoColumn
    Dim obj As Object = Me.Item(dc)
    Dim ret As Long = Me.GetFieldlong(obj, dtIMP_072.PerdMarittUnicoColumn.ColumnName, bolNegative)
    Me.Item(dc) = obj
    Return ret
  
			End Get
		End Property
		
	End Class
	
End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_072Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property VarDimVal15() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal15Column), Me.dtIMP_072.VarDimVal15Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal15Column), value, Me.dtIMP_072.VarDimVal15Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal15(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal15Column), Me.dtIMP_072.VarDimVal15Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod16() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod16Column), Me.dtIMP_072.VarDimCod16Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod16Column), value, Me.dtIMP_072.VarDimCod16Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal16() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal16Column), Me.dtIMP_072.VarDimVal16Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal16Column), value, Me.dtIMP_072.VarDimVal16Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal16(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal16Column), Me.dtIMP_072.VarDimVal16Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod17() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod17Column), Me.dtIMP_072.VarDimCod17Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod17Column), value, Me.dtIMP_072.VarDimCod17Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal17() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal17Column), Me.dtIMP_072.VarDimVal17Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal17Column), value, Me.dtIMP_072.VarDimVal17Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal17(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal17Column), Me.dtIMP_072.VarDimVal17Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod18() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod18Column), Me.dtIMP_072.VarDimCod18Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod18Column), value, Me.dtIMP_072.VarDimCod18Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal18() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal18Column), Me.dtIMP_072.VarDimVal18Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal18Column), value, Me.dtIMP_072.VarDimVal18Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal18(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal18Column), Me.dtIMP_072.VarDimVal18Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod19() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod19Column), Me.dtIMP_072.VarDimCod19Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod19Column), value, Me.dtIMP_072.VarDimCod19Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal19() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal19Column), Me.dtIMP_072.VarDimVal19Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal19Column), value, Me.dtIMP_072.VarDimVal19Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal19(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal19Column), Me.dtIMP_072.VarDimVal19Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod20() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod20Column), Me.dtIMP_072.VarDimCod20Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod20Column), value, Me.dtIMP_072.VarDimCod20Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal20() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal20Column), Me.dtIMP_072.VarDimVal20Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal20Column), value, Me.dtIMP_072.VarDimVal20Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal20(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal20Column), Me.dtIMP_072.VarDimVal20Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod21() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod21Column), Me.dtIMP_072.VarDimCod21Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod21Column), value, Me.dtIMP_072.VarDimCod21Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal21() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal21Column), Me.dtIMP_072.VarDimVal21Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal21Column), value, Me.dtIMP_072.VarDimVal21Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal21(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal21Column), Me.dtIMP_072.VarDimVal21Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod22() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod22Column), Me.dtIMP_072.VarDimCod22Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod22Column), value, Me.dtIMP_072.VarDimCod22Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal22() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal22Column), Me.dtIMP_072.VarDimVal22Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal22Column), value, Me.dtIMP_072.VarDimVal22Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal22(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal22Column), Me.dtIMP_072.VarDimVal22Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod24() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod24Column), Me.dtIMP_072.VarDimCod24Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod24Column), value, Me.dtIMP_072.VarDimCod24Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimCod25() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod25Column), Me.dtIMP_072.VarDimCod25Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod25Column), value, Me.dtIMP_072.VarDimCod25Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal25() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal25Column), Me.dtIMP_072.VarDimVal25Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal25Column), value, Me.dtIMP_072.VarDimVal25Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal25(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal25Column), Me.dtIMP_072.VarDimVal25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod27() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod27Column), Me.dtIMP_072.VarDimCod27Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod27Column), value, Me.dtIMP_072.VarDimCod27Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal27() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal27Column), Me.dtIMP_072.VarDimVal27Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal27Column), value, Me.dtIMP_072.VarDimVal27Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal27(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal27Column), Me.dtIMP_072.VarDimVal27Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod28() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod28Column), Me.dtIMP_072.VarDimCod28Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod28Column), value, Me.dtIMP_072.VarDimCod28Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal28() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal28Column), Me.dtIMP_072.VarDimVal28Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal28Column), value, Me.dtIMP_072.VarDimVal28Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal28(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal28Column), Me.dtIMP_072.VarDimVal28Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod29() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod29Column), Me.dtIMP_072.VarDimCod29Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod29Column), value, Me.dtIMP_072.VarDimCod29Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal29() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal29Column), Me.dtIMP_072.VarDimVal29Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal29Column), value, Me.dtIMP_072.VarDimVal29Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal29(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal29Column), Me.dtIMP_072.VarDimVal29Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod30() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod30Column), Me.dtIMP_072.VarDimCod30Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod30Column), value, Me.dtIMP_072.VarDimCod30Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal30() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal30Column), Me.dtIMP_072.VarDimVal30Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal30Column), value, Me.dtIMP_072.VarDimVal30Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarDimVal30(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal30Column), Me.dtIMP_072.VarDimVal30Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod31() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_072.VarDimCod31Column), Me.dtIMP_072.VarDimCod31Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimCod31Column), value, Me.dtIMP_072.VarDimCod31Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal31() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtIMP_072.VarDimVal31Column), Me.dtIMP_072.VarDimVal31Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtIMP_072.VarDimVal31Column), value, Me.dtIMP_072.VarDimVal31Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_072Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property VarDimCod51() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod51Column), Me.dtIMP_072.VarDimCod51Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod51Column), value, Me.dtIMP_072.VarDimCod51Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal51() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal51Column), Me.dtIMP_072.VarDimVal51Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal51Column), value, Me.dtIMP_072.VarDimVal51Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo VarDimVal51 erroghiando segno.
        '''</summary>
        Public ReadOnly Property VarDimVal51(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal51Column), Me.dtIMP_072.VarDimVal51Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpInd_EsPrec() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_072.ImpInd_EsPrecColumn), Me.dtIMP_072.ImpInd_EsPrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.ImpInd_EsPrecColumn), value, Me.dtIMP_072.ImpInd_EsPrecColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo ImpInd_EsPrec erroghiando segno.
        '''</summary>
        Public ReadOnly Property ImpInd_EsPrec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_072.ImpInd_EsPrecColumn), Me.dtIMP_072.ImpInd_EsPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarAumCod72() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarAumCod72Column), Me.dtIMP_072.VarAumCod72Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarAumCod72Column), value, Me.dtIMP_072.VarAumCod72Column.ColumnName)
            End Set
        End Property
        
        Public Property VarAumVal72() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarAumVal72Column), Me.dtIMP_072.VarAumVal72Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarAumVal72Column), value, Me.dtIMP_072.VarAumVal72Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo VarAumVal72 erroghiando segno.
        '''</summary>
        Public ReadOnly Property VarAumVal72(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarAumVal72Column), Me.dtIMP_072.VarAumVal72Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod74() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod74Column), Me.dtIMP_072.VarDimCod74Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod74Column), value, Me.dtIMP_072.VarDimCod74Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal74() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal74Column), Me.dtIMP_072.VarDimVal74Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal74Column), value, Me.dtIMP_072.VarDimVal74Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo VarDimVal74 erroghiando segno.
        '''</summary>
        Public ReadOnly Property VarDimVal74(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal74Column), Me.dtIMP_072.VarDimVal74Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod95() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod95Column), Me.dtIMP_072.VarDimCod95Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod95Column), value, Me.dtIMP_072.VarDimCod95Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal95() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal95Column), Me.dtIMP_072.VarDimVal95Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal95Column), value, Me.dtIMP_072.VarDimVal95Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo VarDimVal95 erroghiando segno.
        '''</summary>
        Public ReadOnly Property VarDimVal95(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal95Column), Me.dtIMP_072.VarDimVal95Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod96() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod96Column), Me.dtIMP_072.VarDimCod96Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod96Column), value, Me.dtIMP_072.VarDimCod96Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal96() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal96Column), Me.dtIMP_072.VarDimVal96Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal96Column), value, Me.dtIMP_072.VarDimVal96Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo VarDimVal96 erroghiando segno.
        '''</summary>
        Public ReadOnly Property VarDimVal96(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal96Column), Me.dtIMP_072.VarDimVal96Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IntRipDal() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_072.IntRipDalColumn), Me.dtIMP_072.IntRipDalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.IntRipDalColumn), value, Me.dtIMP_072.IntRipDalColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo IntRipDal erroghiando segno.
        '''</summary>
        Public ReadOnly Property IntRipDal(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_072.IntRipDalColumn), Me.dtIMP_072.IntRipDalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F122_ROLCONTante() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_072.F122_ROLCONTanteColumn), Me.dtIMP_072.F122_ROLCONTanteColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.F122_ROLCONTanteColumn), value, Me.dtIMP_072.F122_ROLCONTanteColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo F122_ROLCONTante erroghiando segno.
        '''</summary>
        Public ReadOnly Property F122_ROLCONTante(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_072.F122_ROLCONTanteColumn), Me.dtIMP_072.F122_ROLCONTanteColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F122_ROLCONTdal() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_072.F122_ROLCONTdalColumn), Me.dtIMP_072.F122_ROLCONTdalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.F122_ROLCONTdalColumn), value, Me.dtIMP_072.F122_ROLCONTdalColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo F122_ROLCONTdal erroghiando segno.
        '''</summary>
        Public ReadOnly Property F122_ROLCONTdal(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtIMP_072.F122_ROLCONTdalColumn), Me.dtIMP_072.F122_ROLCONTdalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F121_Tras_Ante() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.F121_Tras_AnteColumn), Me.dtIMP_072.F121_Tras_AnteColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.F121_Tras_AnteColumn), value, Me.dtIMP_072.F121_Tras_AnteColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo F121_Tras_Ante erroghiando segno.
        '''</summary>
        Public ReadOnly Property F121_Tras_Ante(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.F121_Tras_AnteColumn), Me.dtIMP_072.F121_Tras_AnteColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property F121_Tras_Dal() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.F121_Tras_DalColumn), Me.dtIMP_072.F121_Tras_DalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.F121_Tras_DalColumn), value, Me.dtIMP_072.F121_Tras_DalColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo F121_Tras_Dal erroghiando segno.
        '''</summary>
        Public ReadOnly Property F121_Tras_Dal(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.F121_Tras_DalColumn), Me.dtIMP_072.F121_Tras_DalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.Sys_NumArcColumn), Me.dtIMP_072.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.Sys_NumArcColumn), value, Me.dtIMP_072.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dtIMP_072.Sys_IdentityColumn), Me.dtIMP_072.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.Sys_IdentityColumn), value, Me.dtIMP_072.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dtIMP_072.Sys_NumDicColumn), Me.dtIMP_072.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.Sys_NumDicColumn), value, Me.dtIMP_072.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
        
        Public Property ReddAttTrasfTerr() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.ReddAttTrasfTerrColumn), Me.dtIMP_072.ReddAttTrasfTerrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.ReddAttTrasfTerrColumn), value, Me.dtIMP_072.ReddAttTrasfTerrColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo ReddAttTrasfTerr erroghiando segno.
        '''</summary>
        Public ReadOnly Property ReddAttTrasfTerr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.ReddAttTrasfTerrColumn), Me.dtIMP_072.ReddAttTrasfTerrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarDimCod97() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtIMP_072.VarDimCod97Column), Me.dtIMP_072.VarDimCod97Column.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimCod97Column), value, Me.dtIMP_072.VarDimCod97Column.ColumnName)
            End Set
        End Property
        
        Public Property VarDimVal97() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal97Column), Me.dtIMP_072.VarDimVal97Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.VarDimVal97Column), value, Me.dtIMP_072.VarDimVal97Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo VarDimVal97 erroghiando segno.
        '''</summary>
        Public ReadOnly Property VarDimVal97(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.VarDimVal97Column), Me.dtIMP_072.VarDimVal97Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IMU_IMI_IMIS_Ded() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.IMU_IMI_IMIS_DedColumn), Me.dtIMP_072.IMU_IMI_IMIS_DedColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtIMP_072.IMU_IMI_IMIS_DedColumn), value, Me.dtIMP_072.IMU_IMI_IMIS_DedColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        '''Restituisce il valore del campo IMU_IMI_IMIS_Ded erroghiando segno.
        '''</summary>
        Public ReadOnly Property IMU_IMI_IMIS_Ded(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtIMP_072.IMU_IMI_IMIS_DedColumn), Me.dtIMP_072.IMU_IMI_IMIS_DedColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Function GetIMP_280Rows() As _IMP_280Row()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("IMP_072IMP_280")),_IMP_280Row())
        End Function
        
        Public Property _IMP_001RowParent() As _IMP_001Row
            Get
                Return CType(MyBase.GetParentRow(Me.Table.ParentRelations("IMP_001IMP_072")),_IMP_001Row)
            End Get
            Set
                MyBase.SetParentRow(value, Me.Table.ParentRelations("IMP_001IMP_072"))
            End Set
        End Property
    End Class
    
End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtIMP_088 As _IMP_088DataTable
        
        Public Property ChkLst_SimIrapUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_SimIrapUnNecColumn), Me.dtIMP_088.ChkLst_SimIrapUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_SimIrapUnNecColumn), Value, Me.dtIMP_088.ChkLst_SimIrapUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_DebCreVYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_DebCreVYesColumn), Me.dtIMP_088.ChkLst_DebCreVYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_DebCreVYesColumn), Value, Me.dtIMP_088.ChkLst_DebCreVYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_DebCreVNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_DebCreVNoColumn), Me.dtIMP_088.ChkLst_DebCreVNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_DebCreVNoColumn), Value, Me.dtIMP_088.ChkLst_DebCreVNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_DebCreVUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_DebCreVUnNecColumn), Me.dtIMP_088.ChkLst_DebCreVUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_DebCreVUnNecColumn), Value, Me.dtIMP_088.ChkLst_DebCreVUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_VerQuaVYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_VerQuaVYesColumn), Me.dtIMP_088.ChkLst_VerQuaVYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_VerQuaVYesColumn), Value, Me.dtIMP_088.ChkLst_VerQuaVYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_VerQuaVNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_VerQuaVNoColumn), Me.dtIMP_088.ChkLst_VerQuaVNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_VerQuaVNoColumn), Value, Me.dtIMP_088.ChkLst_VerQuaVNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_VerQuaVUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_VerQuaVUnNecColumn), Me.dtIMP_088.ChkLst_VerQuaVUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_VerQuaVUnNecColumn), Value, Me.dtIMP_088.ChkLst_VerQuaVUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ConvYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_ConvYesColumn), Me.dtIMP_088.ChkLst_ConvYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_ConvYesColumn), Value, Me.dtIMP_088.ChkLst_ConvYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ConvNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_ConvNoColumn), Me.dtIMP_088.ChkLst_ConvNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_ConvNoColumn), Value, Me.dtIMP_088.ChkLst_ConvNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_ConvUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_ConvUnNecColumn), Me.dtIMP_088.ChkLst_ConvUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_ConvUnNecColumn), Value, Me.dtIMP_088.ChkLst_ConvUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarConv() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.DatVarConvColumn), Me.dtIMP_088.DatVarConvColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.DatVarConvColumn), Value, Me.dtIMP_088.DatVarConvColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarConv() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.OraVarConvColumn), Me.dtIMP_088.OraVarConvColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.OraVarConvColumn), Value, Me.dtIMP_088.OraVarConvColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AnagYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_AnagYesColumn), Me.dtIMP_088.ChkLst_AnagYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_AnagYesColumn), Value, Me.dtIMP_088.ChkLst_AnagYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AnagNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_AnagNoColumn), Me.dtIMP_088.ChkLst_AnagNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_AnagNoColumn), Value, Me.dtIMP_088.ChkLst_AnagNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_AnagUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_AnagUnNecColumn), Me.dtIMP_088.ChkLst_AnagUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_AnagUnNecColumn), Value, Me.dtIMP_088.ChkLst_AnagUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVarOmn() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.DatVarOmnColumn), Me.dtIMP_088.DatVarOmnColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.DatVarOmnColumn), Value, Me.dtIMP_088.DatVarOmnColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVarOmn() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.OraVarOmnColumn), Me.dtIMP_088.OraVarOmnColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.OraVarOmnColumn), Value, Me.dtIMP_088.OraVarOmnColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraVerYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraVerYesColumn), Me.dtIMP_088.ChkLst_TraVerYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraVerYesColumn), Value, Me.dtIMP_088.ChkLst_TraVerYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraVerNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraVerNoColumn), Me.dtIMP_088.ChkLst_TraVerNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraVerNoColumn), Value, Me.dtIMP_088.ChkLst_TraVerNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraVerUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraVerUnNecColumn), Me.dtIMP_088.ChkLst_TraVerUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraVerUnNecColumn), Value, Me.dtIMP_088.ChkLst_TraVerUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataF24() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.Var_DataF24Column), Me.dtIMP_088.Var_DataF24Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.Var_DataF24Column), Value, Me.dtIMP_088.Var_DataF24Column.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraF24() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.Var_OraF24Column), Me.dtIMP_088.Var_OraF24Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.Var_OraF24Column), Value, Me.dtIMP_088.Var_OraF24Column.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraContYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraContYesColumn), Me.dtIMP_088.ChkLst_TraContYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraContYesColumn), Value, Me.dtIMP_088.ChkLst_TraContYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraContNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraContNoColumn), Me.dtIMP_088.ChkLst_TraContNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraContNoColumn), Value, Me.dtIMP_088.ChkLst_TraContNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraContUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraContUnNecColumn), Me.dtIMP_088.ChkLst_TraContUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraContUnNecColumn), Value, Me.dtIMP_088.ChkLst_TraContUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataContab() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.Var_DataContabColumn), Me.dtIMP_088.Var_DataContabColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.Var_DataContabColumn), Value, Me.dtIMP_088.Var_DataContabColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraContab() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.Var_OraContabColumn), Me.dtIMP_088.Var_OraContabColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.Var_OraContabColumn), Value, Me.dtIMP_088.Var_OraContabColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraPagheYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraPagheYesColumn), Me.dtIMP_088.ChkLst_TraPagheYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraPagheYesColumn), Value, Me.dtIMP_088.ChkLst_TraPagheYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraPagheNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraPagheNoColumn), Me.dtIMP_088.ChkLst_TraPagheNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraPagheNoColumn), Value, Me.dtIMP_088.ChkLst_TraPagheNoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraPagheUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraPagheUnNecColumn), Me.dtIMP_088.ChkLst_TraPagheUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraPagheUnNecColumn), Value, Me.dtIMP_088.ChkLst_TraPagheUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataPaghe() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.Var_DataPagheColumn), Me.dtIMP_088.Var_DataPagheColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.Var_DataPagheColumn), Value, Me.dtIMP_088.Var_DataPagheColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraPaghe() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.Var_OraPagheColumn), Me.dtIMP_088.Var_OraPagheColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.Var_OraPagheColumn), Value, Me.dtIMP_088.Var_OraPagheColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraUniYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraUniYesColumn), Me.dtIMP_088.ChkLst_TraUniYesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraUniYesColumn), Value, Me.dtIMP_088.ChkLst_TraUniYesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_TraUniNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_TraUniNoColumn), Me.dtIMP_088.ChkLst_TraUniNoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_TraUniNoColumn), Value, Me.dtIMP_088.ChkLst_TraUniNoColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _IMP_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ChkLst_TraUniUnNec() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_TraUniUnNecColumn), Me.dtIMP_088.ChkLst_TraUniUnNecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_TraUniUnNecColumn), value, Me.dtIMP_088.ChkLst_TraUniUnNecColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataUnico() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.Var_DataUnicoColumn), Me.dtIMP_088.Var_DataUnicoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.Var_DataUnicoColumn), value, Me.dtIMP_088.Var_DataUnicoColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraUnico() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.Var_OraUnicoColumn), Me.dtIMP_088.Var_OraUnicoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.Var_OraUnicoColumn), value, Me.dtIMP_088.Var_OraUnicoColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_DataIrap() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.Var_DataIrapColumn), Me.dtIMP_088.Var_DataIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.Var_DataIrapColumn), value, Me.dtIMP_088.Var_DataIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_OraIrap() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.Var_OraIrapColumn), Me.dtIMP_088.Var_OraIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.Var_OraIrapColumn), value, Me.dtIMP_088.Var_OraIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro01Cod() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro01CodColumn), Me.dtIMP_088.ChkLst_Altro01CodColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro01CodColumn), value, Me.dtIMP_088.ChkLst_Altro01CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro01Dex() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro01DexColumn), Me.dtIMP_088.ChkLst_Altro01DexColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro01DexColumn), value, Me.dtIMP_088.ChkLst_Altro01DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro01Yes() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro01YesColumn), Me.dtIMP_088.ChkLst_Altro01YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro01YesColumn), value, Me.dtIMP_088.ChkLst_Altro01YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro01No() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro01NoColumn), Me.dtIMP_088.ChkLst_Altro01NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro01NoColumn), value, Me.dtIMP_088.ChkLst_Altro01NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro02Cod() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro02CodColumn), Me.dtIMP_088.ChkLst_Altro02CodColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro02CodColumn), value, Me.dtIMP_088.ChkLst_Altro02CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro02Dex() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro02DexColumn), Me.dtIMP_088.ChkLst_Altro02DexColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro02DexColumn), value, Me.dtIMP_088.ChkLst_Altro02DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro02Yes() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro02YesColumn), Me.dtIMP_088.ChkLst_Altro02YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro02YesColumn), value, Me.dtIMP_088.ChkLst_Altro02YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro02No() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro02NoColumn), Me.dtIMP_088.ChkLst_Altro02NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro02NoColumn), value, Me.dtIMP_088.ChkLst_Altro02NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro03Cod() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro03CodColumn), Me.dtIMP_088.ChkLst_Altro03CodColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro03CodColumn), value, Me.dtIMP_088.ChkLst_Altro03CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro03Dex() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro03DexColumn), Me.dtIMP_088.ChkLst_Altro03DexColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro03DexColumn), value, Me.dtIMP_088.ChkLst_Altro03DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro03Yes() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro03YesColumn), Me.dtIMP_088.ChkLst_Altro03YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro03YesColumn), value, Me.dtIMP_088.ChkLst_Altro03YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro03No() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro03NoColumn), Me.dtIMP_088.ChkLst_Altro03NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro03NoColumn), value, Me.dtIMP_088.ChkLst_Altro03NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro04Cod() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro04CodColumn), Me.dtIMP_088.ChkLst_Altro04CodColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro04CodColumn), value, Me.dtIMP_088.ChkLst_Altro04CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro04Dex() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro04DexColumn), Me.dtIMP_088.ChkLst_Altro04DexColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro04DexColumn), value, Me.dtIMP_088.ChkLst_Altro04DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro04Yes() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro04YesColumn), Me.dtIMP_088.ChkLst_Altro04YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro04YesColumn), value, Me.dtIMP_088.ChkLst_Altro04YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro04No() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro04NoColumn), Me.dtIMP_088.ChkLst_Altro04NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro04NoColumn), value, Me.dtIMP_088.ChkLst_Altro04NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro05Cod() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro05CodColumn), Me.dtIMP_088.ChkLst_Altro05CodColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro05CodColumn), value, Me.dtIMP_088.ChkLst_Altro05CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro05Dex() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro05DexColumn), Me.dtIMP_088.ChkLst_Altro05DexColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro05DexColumn), value, Me.dtIMP_088.ChkLst_Altro05DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro05Yes() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro05YesColumn), Me.dtIMP_088.ChkLst_Altro05YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro05YesColumn), value, Me.dtIMP_088.ChkLst_Altro05YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro05No() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro05NoColumn), Me.dtIMP_088.ChkLst_Altro05NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro05NoColumn), value, Me.dtIMP_088.ChkLst_Altro05NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro06Cod() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro06CodColumn), Me.dtIMP_088.ChkLst_Altro06CodColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro06CodColumn), value, Me.dtIMP_088.ChkLst_Altro06CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro06Dex() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro06DexColumn), Me.dtIMP_088.ChkLst_Altro06DexColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro06DexColumn), value, Me.dtIMP_088.ChkLst_Altro06DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro06Yes() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro06YesColumn), Me.dtIMP_088.ChkLst_Altro06YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro06YesColumn), value, Me.dtIMP_088.ChkLst_Altro06YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro06No() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro06NoColumn), Me.dtIMP_088.ChkLst_Altro06NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro06NoColumn), value, Me.dtIMP_088.ChkLst_Altro06NoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro07Cod() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro07CodColumn), Me.dtIMP_088.ChkLst_Altro07CodColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro07CodColumn), value, Me.dtIMP_088.ChkLst_Altro07CodColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro07Dex() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro07DexColumn), Me.dtIMP_088.ChkLst_Altro07DexColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro07DexColumn), value, Me.dtIMP_088.ChkLst_Altro07DexColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro07Yes() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro07YesColumn), Me.dtIMP_088.ChkLst_Altro07YesColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro07YesColumn), value, Me.dtIMP_088.ChkLst_Altro07YesColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChkLst_Altro07No() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtIMP_088.ChkLst_Altro07NoColumn), Me.dtIMP_088.ChkLst_Altro07NoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_088.ChkLst_Altro07NoColumn), value, Me.dtIMP_088.ChkLst_Altro07NoColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_280Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtIMP_280 As _IMP_280DataTable
        
        Public ReadOnly Property SpeTrasf(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.SpeTrasfColumn), Me.dtIMP_280.SpeTrasfColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpIndirEsCorr() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.ImpIndirEsCorrColumn), Me.dtIMP_280.ImpIndirEsCorrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.ImpIndirEsCorrColumn), value, Me.dtIMP_280.ImpIndirEsCorrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpIndirEsCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.ImpIndirEsCorrColumn), Me.dtIMP_280.ImpIndirEsCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IMU_IRAP_Ded() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.IMU_IRAP_DedColumn), Me.dtIMP_280.IMU_IRAP_DedColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.IMU_IRAP_DedColumn), value, Me.dtIMP_280.IMU_IRAP_DedColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IMU_IRAP_Ded(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.IMU_IRAP_DedColumn), Me.dtIMP_280.IMU_IRAP_DedColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DedAuto() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.DedAutoColumn), Me.dtIMP_280.DedAutoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.DedAutoColumn), value, Me.dtIMP_280.DedAutoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DedAuto(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.DedAutoColumn), Me.dtIMP_280.DedAutoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CostiEsCorr() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.CostiEsCorrColumn), Me.dtIMP_280.CostiEsCorrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.CostiEsCorrColumn), value, Me.dtIMP_280.CostiEsCorrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CostiEsCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.CostiEsCorrColumn), Me.dtIMP_280.CostiEsCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DivInded() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.DivIndedColumn), Me.dtIMP_280.DivIndedColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.DivIndedColumn), value, Me.dtIMP_280.DivIndedColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DivInded(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.DivIndedColumn), Me.dtIMP_280.DivIndedColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DivBlackList_Ind() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.DivBlackList_IndColumn), Me.dtIMP_280.DivBlackList_IndColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.DivBlackList_IndColumn), value, Me.dtIMP_280.DivBlackList_IndColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DivBlackList_Ind(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.DivBlackList_IndColumn), Me.dtIMP_280.DivBlackList_IndColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Ind_RicAltro() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.Ind_RicAltroColumn), Me.dtIMP_280.Ind_RicAltroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.Ind_RicAltroColumn), value, Me.dtIMP_280.Ind_RicAltroColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Ind_RicAltro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.Ind_RicAltroColumn), Me.dtIMP_280.Ind_RicAltroColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Ind_RicRemTit() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.Ind_RicRemTitColumn), Me.dtIMP_280.Ind_RicRemTitColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.Ind_RicRemTitColumn), value, Me.dtIMP_280.Ind_RicRemTitColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Ind_RicRemTit(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.Ind_RicRemTitColumn), Me.dtIMP_280.Ind_RicRemTitColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IntPass_Ind() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.IntPass_IndColumn), Me.dtIMP_280.IntPass_IndColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.IntPass_IndColumn), value, Me.dtIMP_280.IntPass_IndColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IntPass_Ind(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.IntPass_IndColumn), Me.dtIMP_280.IntPass_IndColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SpRappr() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.SpRapprColumn), Me.dtIMP_280.SpRapprColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.SpRapprColumn), value, Me.dtIMP_280.SpRapprColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SpRappr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.SpRapprColumn), Me.dtIMP_280.SpRapprColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RicaviLettF() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.RicaviLettFColumn), Me.dtIMP_280.RicaviLettFColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.RicaviLettFColumn), value, Me.dtIMP_280.RicaviLettFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RicaviLettF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.RicaviLettFColumn), Me.dtIMP_280.RicaviLettFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltriProvRic() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.AltriProvRicColumn), Me.dtIMP_280.AltriProvRicColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.AltriProvRicColumn), value, Me.dtIMP_280.AltriProvRicColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltriProvRic(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.AltriProvRicColumn), Me.dtIMP_280.AltriProvRicColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IncrLavInt() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.IncrLavIntColumn), Me.dtIMP_280.IncrLavIntColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.IncrLavIntColumn), value, Me.dtIMP_280.IncrLavIntColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IncrLavInt(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.IncrLavIntColumn), Me.dtIMP_280.IncrLavIntColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EsistArt93c5() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.EsistArt93c5Column), Me.dtIMP_280.EsistArt93c5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.EsistArt93c5Column), value, Me.dtIMP_280.EsistArt93c5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EsistArt93c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.EsistArt93c5Column), Me.dtIMP_280.EsistArt93c5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltreEsInizUltra() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.AltreEsInizUltraColumn), Me.dtIMP_280.AltreEsInizUltraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.AltreEsInizUltraColumn), value, Me.dtIMP_280.AltreEsInizUltraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltreEsInizUltra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.AltreEsInizUltraColumn), Me.dtIMP_280.AltreEsInizUltraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RimFinArt93c5() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.RimFinArt93c5Column), Me.dtIMP_280.RimFinArt93c5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.RimFinArt93c5Column), value, Me.dtIMP_280.RimFinArt93c5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RimFinArt93c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.RimFinArt93c5Column), Me.dtIMP_280.RimFinArt93c5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltreRimFinUltra() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.AltreRimFinUltraColumn), Me.dtIMP_280.AltreRimFinUltraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.AltreRimFinUltraColumn), value, Me.dtIMP_280.AltreRimFinUltraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltreRimFinUltra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.AltreRimFinUltraColumn), Me.dtIMP_280.AltreRimFinUltraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RicAggioFisso() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.RicAggioFissoColumn), Me.dtIMP_280.RicAggioFissoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.RicAggioFissoColumn), value, Me.dtIMP_280.RicAggioFissoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RicAggioFisso(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.RicAggioFissoColumn), Me.dtIMP_280.RicAggioFissoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EsIniAggFisso() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.EsIniAggFissoColumn), Me.dtIMP_280.EsIniAggFissoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.EsIniAggFissoColumn), value, Me.dtIMP_280.EsIniAggFissoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EsIniAggFisso(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.EsIniAggFissoColumn), Me.dtIMP_280.EsIniAggFissoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RimFinAggFisso() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.RimFinAggFissoColumn), Me.dtIMP_280.RimFinAggFissoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.RimFinAggFissoColumn), value, Me.dtIMP_280.RimFinAggFissoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RimFinAggFisso(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.RimFinAggFissoColumn), Me.dtIMP_280.RimFinAggFissoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CostiAggFisso() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.CostiAggFissoColumn), Me.dtIMP_280.CostiAggFissoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.CostiAggFissoColumn), value, Me.dtIMP_280.CostiAggFissoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CostiAggFisso(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.CostiAggFissoColumn), Me.dtIMP_280.CostiAggFissoColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class
