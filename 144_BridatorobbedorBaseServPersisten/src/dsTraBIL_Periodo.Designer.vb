Option Explicit On
Option Strict Off
Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

'''<summary>
'''Represents a strongly-typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.Diagnostics.DebuggerStepThrough()>  _
Partial Public Class dsTraBIL_Periodo
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Private dtBIL_001 As _BIL_001DataTable
    
    Private dtBIL_004 As _BIL_004DataTable
    
    Private drlBIL_001BIL_004 As Global.System.Data.DataRelation
    
    Public Sub New()
        MyBase.New
        Me.InitClass
    End Sub
    
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("BIL_001")) Is Nothing) Then
                MyBase.Tables.Add(New _BIL_001DataTable(ds.Tables("BIL_001")))
            End If            
            If (Not (ds.Tables("BIL_004")) Is Nothing) Then
                MyBase.Tables.Add(New _BIL_004DataTable(ds.Tables("BIL_004")))
            End If            
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.InitClass
        End If
        Me.GetSerializationData(info, context)
    End Sub
    
    Friend Sub InitVars()
        Me.dtBIL_001 = CType(MyBase.Tables("BIL_001"),_BIL_001DataTable)
        If (Not (Me.dtBIL_001) Is Nothing) Then
            Me.dtBIL_001.InitVars
        End If        
        Me.dtBIL_004 = CType(MyBase.Tables("BIL_004"),_BIL_004DataTable)
        If (Not (Me.dtBIL_004) Is Nothing) Then
            Me.dtBIL_004.InitVars
        End If        
        Me.drlBIL_001BIL_004 = Me.Relations("BIL_001BIL_004")
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "dsTraBIL_Periodo"
        Me.EnforceConstraints = true
        Me.dtBIL_001 = New _BIL_001DataTable
        MyBase.Tables.Add(Me.dtBIL_001)
        Me.dtBIL_004 = New _BIL_004DataTable
        MyBase.Tables.Add(Me.dtBIL_004)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("BIL_001BIL_004", New Global.System.Data.DataColumn() {_BIL_001.KeyDicColumn}, New Global.System.Data.DataColumn() {_BIL_004.ChiavePadreColumn})
        Me.dtBIL_004.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.drlBIL_001BIL_004 = New Global.System.Data.DataRelation("BIL_001BIL_004", New Global.System.Data.DataColumn() {_BIL_001.KeyDicColumn}, New Global.System.Data.DataColumn() {_BIL_004.ChiavePadreColumn})
        Me.Relations.Add(Me.drlBIL_001BIL_004)
    End Sub
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Public Function GetTabellaByType(ByVal objtype As Global.System.Type) As Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Dim obj As Global.System.Data.DataTable
        For Each obj In MyBase.Tables
            If Global.System.Object.Equals(obj.GetType, objtype) Then
                Return obj
            End If
        Next obj
        Return Nothing
    End Function
    
    Public ReadOnly Property _BIL_001() As _BIL_001DataTable
        Get
            Return Me.dtBIL_001
        End Get
    End Property
    
    Public ReadOnly Property _BIL_004() As _BIL_004DataTable
        Get
            Return Me.dtBIL_004
        End Get
    End Property
    
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsTraBIL_Periodo = CType(MyBase.Clone,dsTraBIL_Periodo)
        cln.InitVars
        Return cln
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _BIL_001DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Private dcFLAG As Global.System.Data.DataColumn
        
        Private dcDatVar As Global.System.Data.DataColumn
        
        Private dcOraVar As Global.System.Data.DataColumn
        
        Private dcFlagEdit As Global.System.Data.DataColumn
        
        Private dcKeyDic As Global.System.Data.DataColumn
        
        Private dcKeyRagSoc As Global.System.Data.DataColumn
        
        Private dcKeyCodFis As Global.System.Data.DataColumn
        
        Private dcTipoSoc As Global.System.Data.DataColumn
        
        Private dcParIva As Global.System.Data.DataColumn
        
        Private dcCodFis As Global.System.Data.DataColumn
        
        Private dcSubIns As Global.System.Data.DataColumn
        
        Private dcDenom1 As Global.System.Data.DataColumn
        
        Private dcFiller01 As Global.System.Data.DataColumn
        
        Private dcReddIrap As Global.System.Data.DataColumn
        
        Private dcTipoDich As Global.System.Data.DataColumn
        
        Private dcTipoDichIrap As Global.System.Data.DataColumn
        
        Private dcTipoDichCNM As Global.System.Data.DataColumn
        
        Private dcTipoDichSemp770 As Global.System.Data.DataColumn
        
        Private dcCorrIntParz770 As Global.System.Data.DataColumn
        
        Private dcImpDal As Global.System.Data.DataColumn
        
        Private dcImpAl As Global.System.Data.DataColumn
        
        Private dcSimulazione As Global.System.Data.DataColumn
        
        Private dcPrgTipoDichCNM As Global.System.Data.DataColumn
        
        Private dcPrgTipoDichIrap As Global.System.Data.DataColumn
        
        Private dcPrgTipoDichRed As Global.System.Data.DataColumn
        
        Private dcDatVarOmn As Global.System.Data.DataColumn
        
        Private dcOraVarOmn As Global.System.Data.DataColumn
        
        Private dcCodAnag As Global.System.Data.DataColumn
        
        Private dcNoGestAnag As Global.System.Data.DataColumn
        
        Private dcCodComLeg As Global.System.Data.DataColumn
        
        Private dcComLeg As Global.System.Data.DataColumn
        
        Private dcProLeg As Global.System.Data.DataColumn
        
        Private dcIndLeg As Global.System.Data.DataColumn
        
        Private dcCapLeg As Global.System.Data.DataColumn
        
        Private dcPreTel As Global.System.Data.DataColumn
        
        Private dcNumTel As Global.System.Data.DataColumn
        
        Private dcCodPro1 As Global.System.Data.DataColumn
        
        Private dcDesPro1 As Global.System.Data.DataColumn
        
        Private dcNumRea1 As Global.System.Data.DataColumn
        
        Private dcCapSocEuro As Global.System.Data.DataColumn
        
        Private dcNumAzioni As Global.System.Data.DataColumn
        
        Private dcSotCapitale As Global.System.Data.DataColumn
        
        Private dcCapVersEuro As Global.System.Data.DataColumn
        
        Private dcComCamCom As Global.System.Data.DataColumn
        
        Private dcNomeTrib As Global.System.Data.DataColumn
        
        Private dcQuotaBorsa As Global.System.Data.DataColumn
        
        Private dcAlboCooperativo As Global.System.Data.DataColumn
        
        Private dcSocDir As Global.System.Data.DataColumn
        
        Private dcCodiceAtti As Global.System.Data.DataColumn
        
        Private dcDescrAtt As Global.System.Data.DataColumn
        
        Private dcDenomCapo As Global.System.Data.DataColumn
        
        Private dcCodEst As Global.System.Data.DataColumn
        
        Private dcEstero As Global.System.Data.DataColumn
        
        Private dcIndicazioneXBRL As Global.System.Data.DataColumn
        
        Private dcSocLiquida As Global.System.Data.DataColumn
        
        Private dcSocUnico As Global.System.Data.DataColumn
        
        Private dcFiller02 As Global.System.Data.DataColumn
        
        Private dcFiller03 As Global.System.Data.DataColumn
        
        Private dcFiller04 As Global.System.Data.DataColumn
        
        Private dcFiller05 As Global.System.Data.DataColumn
        
        Private dcFiller06 As Global.System.Data.DataColumn
        
        Private dcFiller07 As Global.System.Data.DataColumn
        
        Private dcFiller08 As Global.System.Data.DataColumn
        
        Private dcFiller09 As Global.System.Data.DataColumn
        
        Private dcFiller10 As Global.System.Data.DataColumn
        
        Private dcFiller11 As Global.System.Data.DataColumn
        
        Private dcFiller12 As Global.System.Data.DataColumn
        
        Private dcFiller13 As Global.System.Data.DataColumn
        
        Private dcFiller14 As Global.System.Data.DataColumn
        
        Private dcEMail As Global.System.Data.DataColumn
        
        Private dcNonInviareMail As Global.System.Data.DataColumn
        
        Private dcTipoAmm As Global.System.Data.DataColumn
        
        Private dcDatVarAmm As Global.System.Data.DataColumn
        
        Private dcOraVarAmm As Global.System.Data.DataColumn
        
        Private dcCognAmm As Global.System.Data.DataColumn
        
        Private dcNomeAmm As Global.System.Data.DataColumn
        
        Private dcCodAnaAmm As Global.System.Data.DataColumn
        
        Private dcCognLiq As Global.System.Data.DataColumn
        
        Private dcNomeLiq As Global.System.Data.DataColumn
        
        Private dcCodAnaLiq As Global.System.Data.DataColumn
        
        Private dcCognPres As Global.System.Data.DataColumn
        
        Private dcNomePres As Global.System.Data.DataColumn
        
        Private dcFirmaDocPDFPres As Global.System.Data.DataColumn
        
        Private dcCodAnaPres As Global.System.Data.DataColumn
        
        Private dcCognAmmiDel As Global.System.Data.DataColumn
        
        Private dcNomeAmmiDel As Global.System.Data.DataColumn
        
        Private dcFirmaDocPDFAmmiDel As Global.System.Data.DataColumn
        
        Private dcCodAnaAmmiDel As Global.System.Data.DataColumn
        
        Private dcCognAmmiDis As Global.System.Data.DataColumn
        
        Private dcNomeAmmiDis As Global.System.Data.DataColumn
        
        Private dcCodAnaAmmiDis As Global.System.Data.DataColumn
        
        Private dcCognAmmiCon1 As Global.System.Data.DataColumn
        
        Private dcNomeAmmiCon1 As Global.System.Data.DataColumn
        
        Private dcFirmaDocPDF01 As Global.System.Data.DataColumn
        
        Private dcCodAnaAmmiCon1 As Global.System.Data.DataColumn
        
        Private dcCognAmmiCon2 As Global.System.Data.DataColumn
        
        Private dcNomeAmmiCon2 As Global.System.Data.DataColumn
        
        Private dcFirmaDocPDF02 As Global.System.Data.DataColumn
        
        Private dcCodAnaAmmiCon2 As Global.System.Data.DataColumn
        
        Private dcCognAmmiCon3 As Global.System.Data.DataColumn
        
        Private dcNomeAmmiCon3 As Global.System.Data.DataColumn
        
        Private dcFirmaDocPDF03 As Global.System.Data.DataColumn
        
        Private dcCodAnaAmmiCon3 As Global.System.Data.DataColumn
        
        Private dcCognAmmiCon4 As Global.System.Data.DataColumn
        
        Private dcNomeAmmiCon4 As Global.System.Data.DataColumn
        
        Private dcFirmaDocPDF04 As Global.System.Data.DataColumn
        
        Private dcCodAnaAmmiCon4 As Global.System.Data.DataColumn
        
        Private dcCognAmmiCon5 As Global.System.Data.DataColumn
        
        Private dcNomeAmmiCon5 As Global.System.Data.DataColumn
        
        Private dcFirmaDocPDF05 As Global.System.Data.DataColumn
        
        Private dcCodAnaAmmiCon5 As Global.System.Data.DataColumn
        
        Private dcCognPresDual As Global.System.Data.DataColumn
        
        Private dcNomePresDual As Global.System.Data.DataColumn
        
        Private dcCodAnaPresDual As Global.System.Data.DataColumn
        
        Private dcCognColl As Global.System.Data.DataColumn
        
        Private dcNomeColl As Global.System.Data.DataColumn
        
        Private dcCodAnaColl As Global.System.Data.DataColumn
        
        Private dcCognPresComi As Global.System.Data.DataColumn
        
        Private dcNomePresComi As Global.System.Data.DataColumn
        
        Private dcCodAnaPresComi As Global.System.Data.DataColumn
        
        Private dcCognPresCons As Global.System.Data.DataColumn
        
        Private dcNomePresCons As Global.System.Data.DataColumn
        
        Private dcCodAnaPresCons As Global.System.Data.DataColumn
        
        Private dcRevisoCognome As Global.System.Data.DataColumn
        
        Private dcRevisoNome As Global.System.Data.DataColumn
        
        Private dcCodAnaRev As Global.System.Data.DataColumn
        
        Private dcSegreCognome As Global.System.Data.DataColumn
        
        Private dcSegreNome As Global.System.Data.DataColumn
        
        Private dcModalita As Global.System.Data.DataColumn
        
        Private dcCodUfficio As Global.System.Data.DataColumn
        
        Private dcSubCodUfficio As Global.System.Data.DataColumn
        
        Private dcDesUfficio As Global.System.Data.DataColumn
        
        Private dcCodPro2 As Global.System.Data.DataColumn
        
        Private dcDesPro2 As Global.System.Data.DataColumn
        
        Private dcNumRea2 As Global.System.Data.DataColumn
        
        Private dcAutorizzazione As Global.System.Data.DataColumn
        
        Private dcDataSottAll As Global.System.Data.DataColumn
        
        Private dcCodComSottAll As Global.System.Data.DataColumn
        
        Private dcComSottAll As Global.System.Data.DataColumn
        
        Private dcDataRegVerb As Global.System.Data.DataColumn
        
        Private dcNumRegVerb As Global.System.Data.DataColumn
        
        Private dcCodicePratica As Global.System.Data.DataColumn
        
        Private dcPagineNI As Global.System.Data.DataColumn
        
        Private dcCognPresDir As Global.System.Data.DataColumn
        
        Private dcNomePresDir As Global.System.Data.DataColumn
        
        Private dcProfCognome As Global.System.Data.DataColumn
        
        Private dcProfNome As Global.System.Data.DataColumn
        
        Private dcProfCF As Global.System.Data.DataColumn
        
        Private dcProfQualifica As Global.System.Data.DataColumn
        
        Private dcNumeroAlbo As Global.System.Data.DataColumn
        
        Private dcSiglaProvincia As Global.System.Data.DataColumn
        
        Private dcDesProvincia As Global.System.Data.DataColumn
        
        Private dcCognPresDel As Global.System.Data.DataColumn
        
        Private dcNomePresDel As Global.System.Data.DataColumn
        
        Private dcConformitaDesNI As Global.System.Data.DataColumn
        
        Private dcDichConfCod As Global.System.Data.DataColumn
        
        Private dcDichConfNPag As Global.System.Data.DataColumn
        
        Private dcConformitaDesVA As Global.System.Data.DataColumn
        
        Private dcConformitaDesAA As Global.System.Data.DataColumn
        
        Private dcConformitaDesAI As Global.System.Data.DataColumn
        
        Private dcConformitaDesXX As Global.System.Data.DataColumn
        
        Private dcDenGruppoSoc As Global.System.Data.DataColumn
        
        Private dcFiller15 As Global.System.Data.DataColumn
        
        Private dcFiller16 As Global.System.Data.DataColumn
        
        Private dcFiller17 As Global.System.Data.DataColumn
        
        Private dcFiller18 As Global.System.Data.DataColumn
        
        Private dcFiller19 As Global.System.Data.DataColumn
        
        Private dcFiller20 As Global.System.Data.DataColumn
        
        Private dcFiller21 As Global.System.Data.DataColumn
        
        Private dcEscludi_NI As Global.System.Data.DataColumn
        
        Private dcEscludi_VA As Global.System.Data.DataColumn
        
        Private dcEscludi_VP As Global.System.Data.DataColumn
        
        Private dcEscludi_AA As Global.System.Data.DataColumn
        
        Private dcEscludi_AI As Global.System.Data.DataColumn
        
        Private dcDataApproBil As Global.System.Data.DataColumn
        
        Private dcQualifica As Global.System.Data.DataColumn
        
        Private dcFiller22 As Global.System.Data.DataColumn
        
        Private dcCodiceValuta As Global.System.Data.DataColumn
        
        Private dcCognColleLiqui1 As Global.System.Data.DataColumn
        
        Private dcNomeColleLiqui1 As Global.System.Data.DataColumn
        
        Private dcCodAnaColleLiqui1 As Global.System.Data.DataColumn
        
        Private dcCognColleLiqui2 As Global.System.Data.DataColumn
        
        Private dcNomeColleLiqui2 As Global.System.Data.DataColumn
        
        Private dcCodAnaColleLiqui2 As Global.System.Data.DataColumn
        
        Private dcCognColleLiqui3 As Global.System.Data.DataColumn
        
        Private dcNomeColleLiqui3 As Global.System.Data.DataColumn
        
        Private dcCodAnaColleLiqui3 As Global.System.Data.DataColumn
        
        Private dcCognColleLiqui4 As Global.System.Data.DataColumn
        
        Private dcNomeColleLiqui4 As Global.System.Data.DataColumn
        
        Private dcCodAnaColleLiqui4 As Global.System.Data.DataColumn
        
        Private dcCognColleLiqui5 As Global.System.Data.DataColumn
        
        Private dcNomeColleLiqui5 As Global.System.Data.DataColumn
        
        Private dcCodAnaColleLiqui5 As Global.System.Data.DataColumn
        
        Private dcAziendaDiProva As Global.System.Data.DataColumn
        
        Private dcFirmaPDFLiqui01 As Global.System.Data.DataColumn
        
        Private dcFirmaPDFLiqui02 As Global.System.Data.DataColumn
        
        Private dcFirmaPDFLiqui03 As Global.System.Data.DataColumn
        
        Private dcFirmaPDFLiqui04 As Global.System.Data.DataColumn
        
        Private dcFirmaPDFLiqui05 As Global.System.Data.DataColumn
        
        Private dcDichConfVANPag As Global.System.Data.DataColumn
        
        Private dcDichConfXXNPag As Global.System.Data.DataColumn
        
        Private dcDichConfAANPag As Global.System.Data.DataColumn
        
        Private dcVar_Data As Global.System.Data.DataColumn
        
        Private dcVar_Ora As Global.System.Data.DataColumn
        
        Private dcVar_SiglaOp As Global.System.Data.DataColumn
        
        Private dcID_Posizione As Global.System.Data.DataColumn
        
        Private dcProfCodAnaInt As Global.System.Data.DataColumn
        
        Private dcDatNasAmm As Global.System.Data.DataColumn
        
        Private dcCodComAmm As Global.System.Data.DataColumn
        
        Private dcComAmm As Global.System.Data.DataColumn
        
        Private dcDatNasLiq As Global.System.Data.DataColumn
        
        Private dcCodComLiq As Global.System.Data.DataColumn
        
        Private dcComLiq As Global.System.Data.DataColumn
        
        Private dcDatNasColleLiqui1 As Global.System.Data.DataColumn
        
        Private dcCodComColleLiqui1 As Global.System.Data.DataColumn
        
        Private dcComColleLiqui1 As Global.System.Data.DataColumn
        
        Private dcDatNasColleLiqui2 As Global.System.Data.DataColumn
        
        Private dcCodComColleLiqui2 As Global.System.Data.DataColumn
        
        Private dcComColleLiqui2 As Global.System.Data.DataColumn
        
        Private dcDatNasColleLiqui3 As Global.System.Data.DataColumn
        
        Private dcCodComColleLiqui3 As Global.System.Data.DataColumn
        
        Private dcComColleLiqui3 As Global.System.Data.DataColumn
        
        Private dcDatNasColleLiqui4 As Global.System.Data.DataColumn
        
        Private dcCodComColleLiqui4 As Global.System.Data.DataColumn
        
        Private dcComColleLiqui4 As Global.System.Data.DataColumn
        
        Private dcDatNasColleLiqui5 As Global.System.Data.DataColumn
        
        Private dcCodComColleLiqui5 As Global.System.Data.DataColumn
        
        Private dcComColleLiqui5 As Global.System.Data.DataColumn
        
        Private dcDatNasPre As Global.System.Data.DataColumn
        
        Private dcCodComPres As Global.System.Data.DataColumn
        
        Private dcComPres As Global.System.Data.DataColumn
        
        Private dcDatNasAmmDel As Global.System.Data.DataColumn
        
        Private dcCodComAmmDel As Global.System.Data.DataColumn
        
        Private dcComAmmDel As Global.System.Data.DataColumn
        
        Private dcDatNasAmmiDis As Global.System.Data.DataColumn
        
        Private dcCodComAmmiDis As Global.System.Data.DataColumn
        
        Private dcComAmmiDis As Global.System.Data.DataColumn
        
        Private dcDatNasAmmiCon1 As Global.System.Data.DataColumn
        
        Private dcCodComAmmiCon1 As Global.System.Data.DataColumn
        
        Private dcComAmmiCon1 As Global.System.Data.DataColumn
        
        Private dcDatNasAmmiCon2 As Global.System.Data.DataColumn
        
        Private dcCodComAmmiCon2 As Global.System.Data.DataColumn
        
        Private dcComAmmiCon2 As Global.System.Data.DataColumn
        
        Private dcDatNasAmmiCon3 As Global.System.Data.DataColumn
        
        Private dcCodComAmmiCon3 As Global.System.Data.DataColumn
        
        Private dcComAmmiCon3 As Global.System.Data.DataColumn
        
        Private dcDatNasAmmiCon4 As Global.System.Data.DataColumn
        
        Private dcCodComAmmiCon4 As Global.System.Data.DataColumn
        
        Private dcComAmmiCon4 As Global.System.Data.DataColumn
        
        Private dcDatNasAmmiCon5 As Global.System.Data.DataColumn
        
        Private dcCodComAmmiCon5 As Global.System.Data.DataColumn
        
        Private dcComAmmiCon5 As Global.System.Data.DataColumn
        
        Private dcDatNasPresDir As Global.System.Data.DataColumn
        
        Private dcCodComPresDir As Global.System.Data.DataColumn
        
        Private dcComPresDir As Global.System.Data.DataColumn
        
        Private dcDatNasPresDual As Global.System.Data.DataColumn
        
        Private dcCodComPresDual As Global.System.Data.DataColumn
        
        Private dcComPresDual As Global.System.Data.DataColumn
        
        Private dcProfCodComFis As Global.System.Data.DataColumn
        
        Private dcProfComFis As Global.System.Data.DataColumn
        
        Private dcProfProFis As Global.System.Data.DataColumn
        
        Private dcProfIndFis As Global.System.Data.DataColumn
        
        Private dcProfCapFis As Global.System.Data.DataColumn
        
        Private dcProfPreTel As Global.System.Data.DataColumn
        
        Private dcProfNumTel As Global.System.Data.DataColumn
        
        Private dcProfEMail As Global.System.Data.DataColumn
        
        Private dcSys_Identity As Global.System.Data.DataColumn
        
        Private dcTelefono As Global.System.Data.DataColumn
        
        Private dcProfTelefono As Global.System.Data.DataColumn
        
        Private dcCodFisAmm As Global.System.Data.DataColumn
        
        Private dcCodComResAmm As Global.System.Data.DataColumn
        
        Private dcComResAmm As Global.System.Data.DataColumn
        
        Private dcPrResAmm As Global.System.Data.DataColumn
        
        Private dcCapResAmm As Global.System.Data.DataColumn
        
        Private dcIndResAmm As Global.System.Data.DataColumn
        
        Private dcTelefonoAmm As Global.System.Data.DataColumn
        
        Private dcEMailAmm As Global.System.Data.DataColumn
        
        Private dcCodFisLiq As Global.System.Data.DataColumn
        
        Private dcCodComResLiq As Global.System.Data.DataColumn
        
        Private dcComResLiq As Global.System.Data.DataColumn
        
        Private dcPrResLiq As Global.System.Data.DataColumn
        
        Private dcCapResLiq As Global.System.Data.DataColumn
        
        Private dcIndResLiq As Global.System.Data.DataColumn
        
        Private dcTelefonoLiq As Global.System.Data.DataColumn
        
        Private dcEMailLiq As Global.System.Data.DataColumn
        
        Private dcCodFisColleLiqui1 As Global.System.Data.DataColumn
        
        Private dcCodComResColleLiqui1 As Global.System.Data.DataColumn
        
        Private dcComResColleLiqui1 As Global.System.Data.DataColumn
        
        Private dcPrResColleLiqui1 As Global.System.Data.DataColumn
        
        Private dcCapResColleLiqui1 As Global.System.Data.DataColumn
        
        Private dcIndResColleLiqui1 As Global.System.Data.DataColumn
        
        Private dcTelefonoColleLiqui1 As Global.System.Data.DataColumn
        
        Private dcEMailColleLiqui1 As Global.System.Data.DataColumn
        
        Private dcCodFisColleLiqui2 As Global.System.Data.DataColumn
        
        Private dcCodComResColleLiqui2 As Global.System.Data.DataColumn
        
        Private dcComResColleLiqui2 As Global.System.Data.DataColumn
        
        Private dcPrResColleLiqui2 As Global.System.Data.DataColumn
        
        Private dcCapResColleLiqui2 As Global.System.Data.DataColumn
        
        Private dcIndResColleLiqui2 As Global.System.Data.DataColumn
        
        Private dcTelefonoColleLiqui2 As Global.System.Data.DataColumn
        
        Private dcEMailColleLiqui2 As Global.System.Data.DataColumn
        
        Private dcCodFisColleLiqui3 As Global.System.Data.DataColumn
        
        Private dcCodComResColleLiqui3 As Global.System.Data.DataColumn
        
        Private dcComResColleLiqui3 As Global.System.Data.DataColumn
        
        Private dcPrResColleLiqui3 As Global.System.Data.DataColumn
        
        Private dcCapResColleLiqui3 As Global.System.Data.DataColumn
        
        Private dcIndResColleLiqui3 As Global.System.Data.DataColumn
        
        Private dcTelefonoColleLiqui3 As Global.System.Data.DataColumn
        
        Private dcEMailColleLiqui3 As Global.System.Data.DataColumn
        
        Private dcCodFisColleLiqui4 As Global.System.Data.DataColumn
        
        Private dcCodComResColleLiqui4 As Global.System.Data.DataColumn
        
        Private dcComResColleLiqui4 As Global.System.Data.DataColumn
        
        Private dcPrResColleLiqui4 As Global.System.Data.DataColumn
        
        Private dcCapResColleLiqui4 As Global.System.Data.DataColumn
        
        Private dcIndResColleLiqui4 As Global.System.Data.DataColumn
        
        Private dcTelefonoColleLiqui4 As Global.System.Data.DataColumn
        
        Private dcEMailColleLiqui4 As Global.System.Data.DataColumn
        
        Private dcCodFisColleLiqui5 As Global.System.Data.DataColumn
        
        Private dcCodComResColleLiqui5 As Global.System.Data.DataColumn
        
        Private dcComResColleLiqui5 As Global.System.Data.DataColumn
        
        Private dcPrResColleLiqui5 As Global.System.Data.DataColumn
        
        Private dcCapResColleLiqui5 As Global.System.Data.DataColumn
        
        Private dcIndResColleLiqui5 As Global.System.Data.DataColumn
        
        Private dcTelefonoColleLiqui5 As Global.System.Data.DataColumn
        
        Private dcEMailColleLiqui5 As Global.System.Data.DataColumn
        
        Private dcCodFisPres As Global.System.Data.DataColumn
        
        Private dcCodComResPres As Global.System.Data.DataColumn
        
        Private dcComResPres As Global.System.Data.DataColumn
        
        Private dcPrResPres As Global.System.Data.DataColumn
        
        Private dcCapResPres As Global.System.Data.DataColumn
        
        Private dcIndResPres As Global.System.Data.DataColumn
        
        Private dcTelefonoPres As Global.System.Data.DataColumn
        
        Private dcEMailPres As Global.System.Data.DataColumn
        
        Private dcCodFisAmmiDel As Global.System.Data.DataColumn
        
        Private dcCodComResAmmiDel As Global.System.Data.DataColumn
        
        Private dcComResAmmiDel As Global.System.Data.DataColumn
        
        Private dcPrResAmmiDel As Global.System.Data.DataColumn
        
        Private dcCapResAmmiDel As Global.System.Data.DataColumn
        
        Private dcIndResAmmiDel As Global.System.Data.DataColumn
        
        Private dcTelefonoAmmiDel As Global.System.Data.DataColumn
        
        Private dcEMailAmmiDel As Global.System.Data.DataColumn
        
        Private dcCodFisAmmiDis As Global.System.Data.DataColumn
        
        Private dcCodComResAmmiDis As Global.System.Data.DataColumn
        
        Private dcComResAmmiDis As Global.System.Data.DataColumn
        
        Private dcPrResAmmiDis As Global.System.Data.DataColumn
        
        Private dcCapResAmmiDis As Global.System.Data.DataColumn
        
        Private dcIndResAmmiDis As Global.System.Data.DataColumn
        
        Private dcTelefonoAmmiDis As Global.System.Data.DataColumn
        
        Private dcEMailAmmiDis As Global.System.Data.DataColumn
        
        Private dcCodFisAmmiCon1 As Global.System.Data.DataColumn
        
        Private dcCodComResAmmiCon1 As Global.System.Data.DataColumn
        
        Private dcComResAmmiCon1 As Global.System.Data.DataColumn
        
        Private dcPrResAmmiCon1 As Global.System.Data.DataColumn
        
        Private dcCapResAmmiCon1 As Global.System.Data.DataColumn
        
        Private dcIndResAmmiCon1 As Global.System.Data.DataColumn
        
        Private dcTelefonoAmmiCon1 As Global.System.Data.DataColumn
        
        Private dcEMailAmmiCon1 As Global.System.Data.DataColumn
        
        Private dcCodFisAmmiCon2 As Global.System.Data.DataColumn
        
        Private dcCodComResAmmiCon2 As Global.System.Data.DataColumn
        
        Private dcComResAmmiCon2 As Global.System.Data.DataColumn
        
        Private dcPrResAmmiCon2 As Global.System.Data.DataColumn
        
        Private dcCapResAmmiCon2 As Global.System.Data.DataColumn
        
        Private dcIndResAmmiCon2 As Global.System.Data.DataColumn
        
        Private dcTelefonoAmmiCon2 As Global.System.Data.DataColumn
        
        Private dcEMailAmmiCon2 As Global.System.Data.DataColumn
        
        Private dcCodFisAmmiCon3 As Global.System.Data.DataColumn
        
        Private dcCodComResAmmiCon3 As Global.System.Data.DataColumn
        
        Private dcComResAmmiCon3 As Global.System.Data.DataColumn
        
        Private dcPrResAmmiCon3 As Global.System.Data.DataColumn
        
        Private dcCapResAmmiCon3 As Global.System.Data.DataColumn
        
        Private dcIndResAmmiCon3 As Global.System.Data.DataColumn
        
        Private dcTelefonoAmmiCon3 As Global.System.Data.DataColumn
        
        Private dcEMailAmmiCon3 As Global.System.Data.DataColumn
        
        Private dcCodFisAmmiCon4 As Global.System.Data.DataColumn
        
        Private dcCodComResAmmiCon4 As Global.System.Data.DataColumn
        
        Private dcComResAmmiCon4 As Global.System.Data.DataColumn
        
        Private dcPrResAmmiCon4 As Global.System.Data.DataColumn
        
        Private dcCapResAmmiCon4 As Global.System.Data.DataColumn
        
        Private dcIndResAmmiCon4 As Global.System.Data.DataColumn
        
        Private dcTelefonoAmmiCon4 As Global.System.Data.DataColumn
        
        Private dcEMailAmmiCon4 As Global.System.Data.DataColumn
        
        Private dcCodFisAmmiCon5 As Global.System.Data.DataColumn
        
        Private dcCodComResAmmiCon5 As Global.System.Data.DataColumn
        
        Private dcComResAmmiCon5 As Global.System.Data.DataColumn
        
        Private dcPrResAmmiCon5 As Global.System.Data.DataColumn
        
        Private dcCapResAmmiCon5 As Global.System.Data.DataColumn
        
        Private dcIndResAmmiCon5 As Global.System.Data.DataColumn
        
        Private dcTelefonoAmmiCon5 As Global.System.Data.DataColumn
        
        Private dcEMailAmmiCon5 As Global.System.Data.DataColumn
        
        Private dcCodFisPresDir As Global.System.Data.DataColumn
        
        Private dcCodComResPresDir As Global.System.Data.DataColumn
        
        Private dcComResPresDir As Global.System.Data.DataColumn
        
        Private dcPrResPresDir As Global.System.Data.DataColumn
        
        Private dcCapResPresDir As Global.System.Data.DataColumn
        
        Private dcIndResPresDir As Global.System.Data.DataColumn
        
        Private dcTelefonoPresDir As Global.System.Data.DataColumn
        
        Private dcEMailPresDir As Global.System.Data.DataColumn
        
        Private dcCodFisPresDel As Global.System.Data.DataColumn
        
        Private dcCodComResPresDel As Global.System.Data.DataColumn
        
        Private dcComResPresDel As Global.System.Data.DataColumn
        
        Private dcPrResPresDel As Global.System.Data.DataColumn
        
        Private dcCapResPresDel As Global.System.Data.DataColumn
        
        Private dcIndResPresDel As Global.System.Data.DataColumn
        
        Private dcTelefonoPresDel As Global.System.Data.DataColumn
        
        Private dcEMailPresDel As Global.System.Data.DataColumn
        
        Private dcInsManProf As Global.System.Data.DataColumn
        
        Private dcDataUltimoPeriodo As Global.System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("BIL_001")
            Me.InitClass
            MyBase.NomeDatabase = "BNSTUDIO"
            MyBase.YearForDbUnico = "0000"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            MyBase.NomeDatabase = "BNSTUDIO"
            MyBase.YearForDbUnico = "0000"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Periodo
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_001DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcKeyDic = MyBase.Columns("KeyDic")
            Me.dcKeyRagSoc = MyBase.Columns("KeyRagSoc")
            Me.dcKeyCodFis = MyBase.Columns("KeyCodFis")
            Me.dcTipoSoc = MyBase.Columns("TipoSoc")
            Me.dcParIva = MyBase.Columns("ParIva")
            Me.dcCodFis = MyBase.Columns("CodFis")
            Me.dcSubIns = MyBase.Columns("SubIns")
            Me.dcDenom1 = MyBase.Columns("Denom1")
            Me.dcFiller01 = MyBase.Columns("Filler01")
            Me.dcReddIrap = MyBase.Columns("ReddIrap")
            Me.dcTipoDich = MyBase.Columns("TipoDich")
            Me.dcTipoDichIrap = MyBase.Columns("TipoDichIrap")
            Me.dcTipoDichCNM = MyBase.Columns("TipoDichCNM")
            Me.dcTipoDichSemp770 = MyBase.Columns("TipoDichSemp770")
            Me.dcCorrIntParz770 = MyBase.Columns("CorrIntParz770")
            Me.dcImpDal = MyBase.Columns("ImpDal")
            Me.dcImpAl = MyBase.Columns("ImpAl")
            Me.dcSimulazione = MyBase.Columns("Simulazione")
            Me.dcPrgTipoDichCNM = MyBase.Columns("PrgTipoDichCNM")
            Me.dcPrgTipoDichIrap = MyBase.Columns("PrgTipoDichIrap")
            Me.dcPrgTipoDichRed = MyBase.Columns("PrgTipoDichRed")
            Me.dcDatVarOmn = MyBase.Columns("DatVarOmn")
            Me.dcOraVarOmn = MyBase.Columns("OraVarOmn")
            Me.dcCodAnag = MyBase.Columns("CodAnag")
            Me.dcNoGestAnag = MyBase.Columns("NoGestAnag")
            Me.dcCodComLeg = MyBase.Columns("CodComLeg")
            Me.dcComLeg = MyBase.Columns("ComLeg")
            Me.dcProLeg = MyBase.Columns("ProLeg")
            Me.dcIndLeg = MyBase.Columns("IndLeg")
            Me.dcCapLeg = MyBase.Columns("CapLeg")
            Me.dcPreTel = MyBase.Columns("PreTel")
            Me.dcNumTel = MyBase.Columns("NumTel")
            Me.dcCodPro1 = MyBase.Columns("CodPro1")
            Me.dcDesPro1 = MyBase.Columns("DesPro1")
            Me.dcNumRea1 = MyBase.Columns("NumRea1")
            Me.dcCapSocEuro = MyBase.Columns("CapSocEuro")
            Me.dcNumAzioni = MyBase.Columns("NumAzioni")
            Me.dcSotCapitale = MyBase.Columns("SotCapitale")
            Me.dcCapVersEuro = MyBase.Columns("CapVersEuro")
            Me.dcComCamCom = MyBase.Columns("ComCamCom")
            Me.dcNomeTrib = MyBase.Columns("NomeTrib")
            Me.dcQuotaBorsa = MyBase.Columns("QuotaBorsa")
            Me.dcAlboCooperativo = MyBase.Columns("AlboCooperativo")
            Me.dcSocDir = MyBase.Columns("SocDir")
            Me.dcCodiceAtti = MyBase.Columns("CodiceAtti")
            Me.dcDescrAtt = MyBase.Columns("DescrAtt")
            Me.dcDenomCapo = MyBase.Columns("DenomCapo")
            Me.dcCodEst = MyBase.Columns("CodEst")
            Me.dcEstero = MyBase.Columns("Estero")
            Me.dcIndicazioneXBRL = MyBase.Columns("IndicazioneXBRL")
            Me.dcSocLiquida = MyBase.Columns("SocLiquida")
            Me.dcSocUnico = MyBase.Columns("SocUnico")
            Me.dcFiller02 = MyBase.Columns("Filler02")
            Me.dcFiller03 = MyBase.Columns("Filler03")
            Me.dcFiller04 = MyBase.Columns("Filler04")
            Me.dcFiller05 = MyBase.Columns("Filler05")
            Me.dcFiller06 = MyBase.Columns("Filler06")
            Me.dcFiller07 = MyBase.Columns("Filler07")
            Me.dcFiller08 = MyBase.Columns("Filler08")
            Me.dcFiller09 = MyBase.Columns("Filler09")
            Me.dcFiller10 = MyBase.Columns("Filler10")
            Me.dcFiller11 = MyBase.Columns("Filler11")
            Me.dcFiller12 = MyBase.Columns("Filler12")
            Me.dcFiller13 = MyBase.Columns("Filler13")
            Me.dcFiller14 = MyBase.Columns("Filler14")
            Me.dcEMail = MyBase.Columns("EMail")
            Me.dcNonInviareMail = MyBase.Columns("NonInviareMail")
            Me.dcTipoAmm = MyBase.Columns("TipoAmm")
            Me.dcDatVarAmm = MyBase.Columns("DatVarAmm")
            Me.dcOraVarAmm = MyBase.Columns("OraVarAmm")
            Me.dcCognAmm = MyBase.Columns("CognAmm")
            Me.dcNomeAmm = MyBase.Columns("NomeAmm")
            Me.dcCodAnaAmm = MyBase.Columns("CodAnaAmm")
            Me.dcCognLiq = MyBase.Columns("CognLiq")
            Me.dcNomeLiq = MyBase.Columns("NomeLiq")
            Me.dcCodAnaLiq = MyBase.Columns("CodAnaLiq")
            Me.dcCognPres = MyBase.Columns("CognPres")
            Me.dcNomePres = MyBase.Columns("NomePres")
            Me.dcFirmaDocPDFPres = MyBase.Columns("FirmaDocPDFPres")
            Me.dcCodAnaPres = MyBase.Columns("CodAnaPres")
            Me.dcCognAmmiDel = MyBase.Columns("CognAmmiDel")
            Me.dcNomeAmmiDel = MyBase.Columns("NomeAmmiDel")
            Me.dcFirmaDocPDFAmmiDel = MyBase.Columns("FirmaDocPDFAmmiDel")
            Me.dcCodAnaAmmiDel = MyBase.Columns("CodAnaAmmiDel")
            Me.dcCognAmmiDis = MyBase.Columns("CognAmmiDis")
            Me.dcNomeAmmiDis = MyBase.Columns("NomeAmmiDis")
            Me.dcCodAnaAmmiDis = MyBase.Columns("CodAnaAmmiDis")
            Me.dcCognAmmiCon1 = MyBase.Columns("CognAmmiCon1")
            Me.dcNomeAmmiCon1 = MyBase.Columns("NomeAmmiCon1")
            Me.dcFirmaDocPDF01 = MyBase.Columns("FirmaDocPDF01")
            Me.dcCodAnaAmmiCon1 = MyBase.Columns("CodAnaAmmiCon1")
            Me.dcCognAmmiCon2 = MyBase.Columns("CognAmmiCon2")
            Me.dcNomeAmmiCon2 = MyBase.Columns("NomeAmmiCon2")
            Me.dcFirmaDocPDF02 = MyBase.Columns("FirmaDocPDF02")
            Me.dcCodAnaAmmiCon2 = MyBase.Columns("CodAnaAmmiCon2")
            Me.dcCognAmmiCon3 = MyBase.Columns("CognAmmiCon3")
            Me.dcNomeAmmiCon3 = MyBase.Columns("NomeAmmiCon3")
            Me.dcFirmaDocPDF03 = MyBase.Columns("FirmaDocPDF03")
            Me.dcCodAnaAmmiCon3 = MyBase.Columns("CodAnaAmmiCon3")
            Me.dcCognAmmiCon4 = MyBase.Columns("CognAmmiCon4")
            Me.dcNomeAmmiCon4 = MyBase.Columns("NomeAmmiCon4")
            Me.dcFirmaDocPDF04 = MyBase.Columns("FirmaDocPDF04")
            Me.dcCodAnaAmmiCon4 = MyBase.Columns("CodAnaAmmiCon4")
            Me.dcCognAmmiCon5 = MyBase.Columns("CognAmmiCon5")
            Me.dcNomeAmmiCon5 = MyBase.Columns("NomeAmmiCon5")
            Me.dcFirmaDocPDF05 = MyBase.Columns("FirmaDocPDF05")
            Me.dcCodAnaAmmiCon5 = MyBase.Columns("CodAnaAmmiCon5")
            Me.dcCognPresDual = MyBase.Columns("CognPresDual")
            Me.dcNomePresDual = MyBase.Columns("NomePresDual")
            Me.dcCodAnaPresDual = MyBase.Columns("CodAnaPresDual")
            Me.dcCognColl = MyBase.Columns("CognColl")
            Me.dcNomeColl = MyBase.Columns("NomeColl")
            Me.dcCodAnaColl = MyBase.Columns("CodAnaColl")
            Me.dcCognPresComi = MyBase.Columns("CognPresComi")
            Me.dcNomePresComi = MyBase.Columns("NomePresComi")
            Me.dcCodAnaPresComi = MyBase.Columns("CodAnaPresComi")
            Me.dcCognPresCons = MyBase.Columns("CognPresCons")
            Me.dcNomePresCons = MyBase.Columns("NomePresCons")
            Me.dcCodAnaPresCons = MyBase.Columns("CodAnaPresCons")
            Me.dcRevisoCognome = MyBase.Columns("RevisoCognome")
            Me.dcRevisoNome = MyBase.Columns("RevisoNome")
            Me.dcCodAnaRev = MyBase.Columns("CodAnaRev")
            Me.dcSegreCognome = MyBase.Columns("SegreCognome")
            Me.dcSegreNome = MyBase.Columns("SegreNome")
            Me.dcModalita = MyBase.Columns("Modalita")
            Me.dcCodUfficio = MyBase.Columns("CodUfficio")
            Me.dcSubCodUfficio = MyBase.Columns("SubCodUfficio")
            Me.dcDesUfficio = MyBase.Columns("DesUfficio")
            Me.dcCodPro2 = MyBase.Columns("CodPro2")
            Me.dcDesPro2 = MyBase.Columns("DesPro2")
            Me.dcNumRea2 = MyBase.Columns("NumRea2")
            Me.dcAutorizzazione = MyBase.Columns("Autorizzazione")
            Me.dcDataSottAll = MyBase.Columns("DataSottAll")
            Me.dcCodComSottAll = MyBase.Columns("CodComSottAll")
            Me.dcComSottAll = MyBase.Columns("ComSottAll")
            Me.dcDataRegVerb = MyBase.Columns("DataRegVerb")
            Me.dcNumRegVerb = MyBase.Columns("NumRegVerb")
            Me.dcCodicePratica = MyBase.Columns("CodicePratica")
            Me.dcPagineNI = MyBase.Columns("PagineNI")
            Me.dcCognPresDir = MyBase.Columns("CognPresDir")
            Me.dcNomePresDir = MyBase.Columns("NomePresDir")
            Me.dcProfCognome = MyBase.Columns("ProfCognome")
            Me.dcProfNome = MyBase.Columns("ProfNome")
            Me.dcProfCF = MyBase.Columns("ProfCF")
            Me.dcProfQualifica = MyBase.Columns("ProfQualifica")
            Me.dcNumeroAlbo = MyBase.Columns("NumeroAlbo")
            Me.dcSiglaProvincia = MyBase.Columns("SiglaProvincia")
            Me.dcDesProvincia = MyBase.Columns("DesProvincia")
            Me.dcCognPresDel = MyBase.Columns("CognPresDel")
            Me.dcNomePresDel = MyBase.Columns("NomePresDel")
            Me.dcConformitaDesNI = MyBase.Columns("ConformitaDesNI")
            Me.dcDichConfCod = MyBase.Columns("DichConfCod")
            Me.dcDichConfNPag = MyBase.Columns("DichConfNPag")
            Me.dcConformitaDesVA = MyBase.Columns("ConformitaDesVA")
            Me.dcConformitaDesAA = MyBase.Columns("ConformitaDesAA")
            Me.dcConformitaDesAI = MyBase.Columns("ConformitaDesAI")
            Me.dcConformitaDesXX = MyBase.Columns("ConformitaDesXX")
            Me.dcDenGruppoSoc = MyBase.Columns("DenGruppoSoc")
            Me.dcFiller15 = MyBase.Columns("Filler15")
            Me.dcFiller16 = MyBase.Columns("Filler16")
            Me.dcFiller17 = MyBase.Columns("Filler17")
            Me.dcFiller18 = MyBase.Columns("Filler18")
            Me.dcFiller19 = MyBase.Columns("Filler19")
            Me.dcFiller20 = MyBase.Columns("Filler20")
            Me.dcFiller21 = MyBase.Columns("Filler21")
            Me.dcEscludi_NI = MyBase.Columns("Escludi_NI")
            Me.dcEscludi_VA = MyBase.Columns("Escludi_VA")
            Me.dcEscludi_VP = MyBase.Columns("Escludi_VP")
            Me.dcEscludi_AA = MyBase.Columns("Escludi_AA")
            Me.dcEscludi_AI = MyBase.Columns("Escludi_AI")
            Me.dcDataApproBil = MyBase.Columns("DataApproBil")
            Me.dcQualifica = MyBase.Columns("Qualifica")
            Me.dcFiller22 = MyBase.Columns("Filler22")
            Me.dcCodiceValuta = MyBase.Columns("CodiceValuta")
            Me.dcCognColleLiqui1 = MyBase.Columns("CognColleLiqui1")
            Me.dcNomeColleLiqui1 = MyBase.Columns("NomeColleLiqui1")
            Me.dcCodAnaColleLiqui1 = MyBase.Columns("CodAnaColleLiqui1")
            Me.dcCognColleLiqui2 = MyBase.Columns("CognColleLiqui2")
            Me.dcNomeColleLiqui2 = MyBase.Columns("NomeColleLiqui2")
            Me.dcCodAnaColleLiqui2 = MyBase.Columns("CodAnaColleLiqui2")
            Me.dcCognColleLiqui3 = MyBase.Columns("CognColleLiqui3")
            Me.dcNomeColleLiqui3 = MyBase.Columns("NomeColleLiqui3")
            Me.dcCodAnaColleLiqui3 = MyBase.Columns("CodAnaColleLiqui3")
            Me.dcCognColleLiqui4 = MyBase.Columns("CognColleLiqui4")
            Me.dcNomeColleLiqui4 = MyBase.Columns("NomeColleLiqui4")
            Me.dcCodAnaColleLiqui4 = MyBase.Columns("CodAnaColleLiqui4")
            Me.dcCognColleLiqui5 = MyBase.Columns("CognColleLiqui5")
            Me.dcNomeColleLiqui5 = MyBase.Columns("NomeColleLiqui5")
            Me.dcCodAnaColleLiqui5 = MyBase.Columns("CodAnaColleLiqui5")
            Me.dcAziendaDiProva = MyBase.Columns("AziendaDiProva")
            Me.dcFirmaPDFLiqui01 = MyBase.Columns("FirmaPDFLiqui01")
            Me.dcFirmaPDFLiqui02 = MyBase.Columns("FirmaPDFLiqui02")
            Me.dcFirmaPDFLiqui03 = MyBase.Columns("FirmaPDFLiqui03")
            Me.dcFirmaPDFLiqui04 = MyBase.Columns("FirmaPDFLiqui04")
            Me.dcFirmaPDFLiqui05 = MyBase.Columns("FirmaPDFLiqui05")
            Me.dcDichConfVANPag = MyBase.Columns("DichConfVANPag")
            Me.dcDichConfXXNPag = MyBase.Columns("DichConfXXNPag")
            Me.dcDichConfAANPag = MyBase.Columns("DichConfAANPag")
            Me.dcVar_Data = MyBase.Columns("Var_Data")
            Me.dcVar_Ora = MyBase.Columns("Var_Ora")
            Me.dcVar_SiglaOp = MyBase.Columns("Var_SiglaOp")
            Me.dcID_Posizione = MyBase.Columns("ID_Posizione")
            Me.dcProfCodAnaInt = MyBase.Columns("ProfCodAnaInt")
            Me.dcDatNasAmm = MyBase.Columns("DatNasAmm")
            Me.dcCodComAmm = MyBase.Columns("CodComAmm")
            Me.dcComAmm = MyBase.Columns("ComAmm")
            Me.dcDatNasLiq = MyBase.Columns("DatNasLiq")
            Me.dcCodComLiq = MyBase.Columns("CodComLiq")
            Me.dcComLiq = MyBase.Columns("ComLiq")
            Me.dcDatNasColleLiqui1 = MyBase.Columns("DatNasColleLiqui1")
            Me.dcCodComColleLiqui1 = MyBase.Columns("CodComColleLiqui1")
            Me.dcComColleLiqui1 = MyBase.Columns("ComColleLiqui1")
            Me.dcDatNasColleLiqui2 = MyBase.Columns("DatNasColleLiqui2")
            Me.dcCodComColleLiqui2 = MyBase.Columns("CodComColleLiqui2")
            Me.dcComColleLiqui2 = MyBase.Columns("ComColleLiqui2")
            Me.dcDatNasColleLiqui3 = MyBase.Columns("DatNasColleLiqui3")
            Me.dcCodComColleLiqui3 = MyBase.Columns("CodComColleLiqui3")
            Me.dcComColleLiqui3 = MyBase.Columns("ComColleLiqui3")
            Me.dcDatNasColleLiqui4 = MyBase.Columns("DatNasColleLiqui4")
            Me.dcCodComColleLiqui4 = MyBase.Columns("CodComColleLiqui4")
            Me.dcComColleLiqui4 = MyBase.Columns("ComColleLiqui4")
            Me.dcDatNasColleLiqui5 = MyBase.Columns("DatNasColleLiqui5")
            Me.dcCodComColleLiqui5 = MyBase.Columns("CodComColleLiqui5")
            Me.dcComColleLiqui5 = MyBase.Columns("ComColleLiqui5")
            Me.dcDatNasPre = MyBase.Columns("DatNasPre")
            Me.dcCodComPres = MyBase.Columns("CodComPres")
            Me.dcComPres = MyBase.Columns("ComPres")
            Me.dcDatNasAmmDel = MyBase.Columns("DatNasAmmDel")
            Me.dcCodComAmmDel = MyBase.Columns("CodComAmmDel")
            Me.dcComAmmDel = MyBase.Columns("ComAmmDel")
            Me.dcDatNasAmmiDis = MyBase.Columns("DatNasAmmiDis")
            Me.dcCodComAmmiDis = MyBase.Columns("CodComAmmiDis")
            Me.dcComAmmiDis = MyBase.Columns("ComAmmiDis")
            Me.dcDatNasAmmiCon1 = MyBase.Columns("DatNasAmmiCon1")
            Me.dcCodComAmmiCon1 = MyBase.Columns("CodComAmmiCon1")
            Me.dcComAmmiCon1 = MyBase.Columns("ComAmmiCon1")
            Me.dcDatNasAmmiCon2 = MyBase.Columns("DatNasAmmiCon2")
            Me.dcCodComAmmiCon2 = MyBase.Columns("CodComAmmiCon2")
            Me.dcComAmmiCon2 = MyBase.Columns("ComAmmiCon2")
            Me.dcDatNasAmmiCon3 = MyBase.Columns("DatNasAmmiCon3")
            Me.dcCodComAmmiCon3 = MyBase.Columns("CodComAmmiCon3")
            Me.dcComAmmiCon3 = MyBase.Columns("ComAmmiCon3")
            Me.dcDatNasAmmiCon4 = MyBase.Columns("DatNasAmmiCon4")
            Me.dcCodComAmmiCon4 = MyBase.Columns("CodComAmmiCon4")
            Me.dcComAmmiCon4 = MyBase.Columns("ComAmmiCon4")
            Me.dcDatNasAmmiCon5 = MyBase.Columns("DatNasAmmiCon5")
            Me.dcCodComAmmiCon5 = MyBase.Columns("CodComAmmiCon5")
            Me.dcComAmmiCon5 = MyBase.Columns("ComAmmiCon5")
            Me.dcDatNasPresDir = MyBase.Columns("DatNasPresDir")
            Me.dcCodComPresDir = MyBase.Columns("CodComPresDir")
            Me.dcComPresDir = MyBase.Columns("ComPresDir")
            Me.dcDatNasPresDual = MyBase.Columns("DatNasPresDual")
            Me.dcCodComPresDual = MyBase.Columns("CodComPresDual")
            Me.dcComPresDual = MyBase.Columns("ComPresDual")
            Me.dcProfCodComFis = MyBase.Columns("ProfCodComFis")
            Me.dcProfComFis = MyBase.Columns("ProfComFis")
            Me.dcProfProFis = MyBase.Columns("ProfProFis")
            Me.dcProfIndFis = MyBase.Columns("ProfIndFis")
            Me.dcProfCapFis = MyBase.Columns("ProfCapFis")
            Me.dcProfPreTel = MyBase.Columns("ProfPreTel")
            Me.dcProfNumTel = MyBase.Columns("ProfNumTel")
            Me.dcProfEMail = MyBase.Columns("ProfEMail")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcTelefono = MyBase.Columns("Telefono")
            Me.dcProfTelefono = MyBase.Columns("ProfTelefono")
            Me.dcCodFisAmm = MyBase.Columns("CodFisAmm")
            Me.dcCodComResAmm = MyBase.Columns("CodComResAmm")
            Me.dcComResAmm = MyBase.Columns("ComResAmm")
            Me.dcPrResAmm = MyBase.Columns("PrResAmm")
            Me.dcCapResAmm = MyBase.Columns("CapResAmm")
            Me.dcIndResAmm = MyBase.Columns("IndResAmm")
            Me.dcTelefonoAmm = MyBase.Columns("TelefonoAmm")
            Me.dcEMailAmm = MyBase.Columns("EMailAmm")
            Me.dcCodFisLiq = MyBase.Columns("CodFisLiq")
            Me.dcCodComResLiq = MyBase.Columns("CodComResLiq")
            Me.dcComResLiq = MyBase.Columns("ComResLiq")
            Me.dcPrResLiq = MyBase.Columns("PrResLiq")
            Me.dcCapResLiq = MyBase.Columns("CapResLiq")
            Me.dcIndResLiq = MyBase.Columns("IndResLiq")
            Me.dcTelefonoLiq = MyBase.Columns("TelefonoLiq")
            Me.dcEMailLiq = MyBase.Columns("EMailLiq")
            Me.dcCodFisColleLiqui1 = MyBase.Columns("CodFisColleLiqui1")
            Me.dcCodComResColleLiqui1 = MyBase.Columns("CodComResColleLiqui1")
            Me.dcComResColleLiqui1 = MyBase.Columns("ComResColleLiqui1")
            Me.dcPrResColleLiqui1 = MyBase.Columns("PrResColleLiqui1")
            Me.dcCapResColleLiqui1 = MyBase.Columns("CapResColleLiqui1")
            Me.dcIndResColleLiqui1 = MyBase.Columns("IndResColleLiqui1")
            Me.dcTelefonoColleLiqui1 = MyBase.Columns("TelefonoColleLiqui1")
            Me.dcEMailColleLiqui1 = MyBase.Columns("EMailColleLiqui1")
            Me.dcCodFisColleLiqui2 = MyBase.Columns("CodFisColleLiqui2")
            Me.dcCodComResColleLiqui2 = MyBase.Columns("CodComResColleLiqui2")
            Me.dcComResColleLiqui2 = MyBase.Columns("ComResColleLiqui2")
            Me.dcPrResColleLiqui2 = MyBase.Columns("PrResColleLiqui2")
            Me.dcCapResColleLiqui2 = MyBase.Columns("CapResColleLiqui2")
            Me.dcIndResColleLiqui2 = MyBase.Columns("IndResColleLiqui2")
            Me.dcTelefonoColleLiqui2 = MyBase.Columns("TelefonoColleLiqui2")
            Me.dcEMailColleLiqui2 = MyBase.Columns("EMailColleLiqui2")
            Me.dcCodFisColleLiqui3 = MyBase.Columns("CodFisColleLiqui3")
            Me.dcCodComResColleLiqui3 = MyBase.Columns("CodComResColleLiqui3")
            Me.dcComResColleLiqui3 = MyBase.Columns("ComResColleLiqui3")
            Me.dcPrResColleLiqui3 = MyBase.Columns("PrResColleLiqui3")
            Me.dcCapResColleLiqui3 = MyBase.Columns("CapResColleLiqui3")
            Me.dcIndResColleLiqui3 = MyBase.Columns("IndResColleLiqui3")
            Me.dcTelefonoColleLiqui3 = MyBase.Columns("TelefonoColleLiqui3")
            Me.dcEMailColleLiqui3 = MyBase.Columns("EMailColleLiqui3")
            Me.dcCodFisColleLiqui4 = MyBase.Columns("CodFisColleLiqui4")
            Me.dcCodComResColleLiqui4 = MyBase.Columns("CodComResColleLiqui4")
            Me.dcComResColleLiqui4 = MyBase.Columns("ComResColleLiqui4")
            Me.dcPrResColleLiqui4 = MyBase.Columns("PrResColleLiqui4")
            Me.dcCapResColleLiqui4 = MyBase.Columns("CapResColleLiqui4")
            Me.dcIndResColleLiqui4 = MyBase.Columns("IndResColleLiqui4")
            Me.dcTelefonoColleLiqui4 = MyBase.Columns("TelefonoColleLiqui4")
            Me.dcEMailColleLiqui4 = MyBase.Columns("EMailColleLiqui4")
            Me.dcCodFisColleLiqui5 = MyBase.Columns("CodFisColleLiqui5")
            Me.dcCodComResColleLiqui5 = MyBase.Columns("CodComResColleLiqui5")
            Me.dcComResColleLiqui5 = MyBase.Columns("ComResColleLiqui5")
            Me.dcPrResColleLiqui5 = MyBase.Columns("PrResColleLiqui5")
            Me.dcCapResColleLiqui5 = MyBase.Columns("CapResColleLiqui5")
            Me.dcIndResColleLiqui5 = MyBase.Columns("IndResColleLiqui5")
            Me.dcTelefonoColleLiqui5 = MyBase.Columns("TelefonoColleLiqui5")
            Me.dcEMailColleLiqui5 = MyBase.Columns("EMailColleLiqui5")
            Me.dcCodFisPres = MyBase.Columns("CodFisPres")
            Me.dcCodComResPres = MyBase.Columns("CodComResPres")
            Me.dcComResPres = MyBase.Columns("ComResPres")
            Me.dcPrResPres = MyBase.Columns("PrResPres")
            Me.dcCapResPres = MyBase.Columns("CapResPres")
            Me.dcIndResPres = MyBase.Columns("IndResPres")
            Me.dcTelefonoPres = MyBase.Columns("TelefonoPres")
            Me.dcEMailPres = MyBase.Columns("EMailPres")
            Me.dcCodFisAmmiDel = MyBase.Columns("CodFisAmmiDel")
            Me.dcCodComResAmmiDel = MyBase.Columns("CodComResAmmiDel")
            Me.dcComResAmmiDel = MyBase.Columns("ComResAmmiDel")
            Me.dcPrResAmmiDel = MyBase.Columns("PrResAmmiDel")
            Me.dcCapResAmmiDel = MyBase.Columns("CapResAmmiDel")
            Me.dcIndResAmmiDel = MyBase.Columns("IndResAmmiDel")
            Me.dcTelefonoAmmiDel = MyBase.Columns("TelefonoAmmiDel")
            Me.dcEMailAmmiDel = MyBase.Columns("EMailAmmiDel")
            Me.dcCodFisAmmiDis = MyBase.Columns("CodFisAmmiDis")
            Me.dcCodComResAmmiDis = MyBase.Columns("CodComResAmmiDis")
            Me.dcComResAmmiDis = MyBase.Columns("ComResAmmiDis")
            Me.dcPrResAmmiDis = MyBase.Columns("PrResAmmiDis")
            Me.dcCapResAmmiDis = MyBase.Columns("CapResAmmiDis")
            Me.dcIndResAmmiDis = MyBase.Columns("IndResAmmiDis")
            Me.dcTelefonoAmmiDis = MyBase.Columns("TelefonoAmmiDis")
            Me.dcEMailAmmiDis = MyBase.Columns("EMailAmmiDis")
            Me.dcCodFisAmmiCon1 = MyBase.Columns("CodFisAmmiCon1")
            Me.dcCodComResAmmiCon1 = MyBase.Columns("CodComResAmmiCon1")
            Me.dcComResAmmiCon1 = MyBase.Columns("ComResAmmiCon1")
            Me.dcPrResAmmiCon1 = MyBase.Columns("PrResAmmiCon1")
            Me.dcCapResAmmiCon1 = MyBase.Columns("CapResAmmiCon1")
            Me.dcIndResAmmiCon1 = MyBase.Columns("IndResAmmiCon1")
            Me.dcTelefonoAmmiCon1 = MyBase.Columns("TelefonoAmmiCon1")
            Me.dcEMailAmmiCon1 = MyBase.Columns("EMailAmmiCon1")
            Me.dcCodFisAmmiCon2 = MyBase.Columns("CodFisAmmiCon2")
            Me.dcCodComResAmmiCon2 = MyBase.Columns("CodComResAmmiCon2")
            Me.dcComResAmmiCon2 = MyBase.Columns("ComResAmmiCon2")
            Me.dcPrResAmmiCon2 = MyBase.Columns("PrResAmmiCon2")
            Me.dcCapResAmmiCon2 = MyBase.Columns("CapResAmmiCon2")
            Me.dcIndResAmmiCon2 = MyBase.Columns("IndResAmmiCon2")
            Me.dcTelefonoAmmiCon2 = MyBase.Columns("TelefonoAmmiCon2")
            Me.dcEMailAmmiCon2 = MyBase.Columns("EMailAmmiCon2")
            Me.dcCodFisAmmiCon3 = MyBase.Columns("CodFisAmmiCon3")
            Me.dcCodComResAmmiCon3 = MyBase.Columns("CodComResAmmiCon3")
            Me.dcComResAmmiCon3 = MyBase.Columns("ComResAmmiCon3")
            Me.dcPrResAmmiCon3 = MyBase.Columns("PrResAmmiCon3")
            Me.dcCapResAmmiCon3 = MyBase.Columns("CapResAmmiCon3")
            Me.dcIndResAmmiCon3 = MyBase.Columns("IndResAmmiCon3")
            Me.dcTelefonoAmmiCon3 = MyBase.Columns("TelefonoAmmiCon3")
            Me.dcEMailAmmiCon3 = MyBase.Columns("EMailAmmiCon3")
            Me.dcCodFisAmmiCon4 = MyBase.Columns("CodFisAmmiCon4")
            Me.dcCodComResAmmiCon4 = MyBase.Columns("CodComResAmmiCon4")
            Me.dcComResAmmiCon4 = MyBase.Columns("ComResAmmiCon4")
            Me.dcPrResAmmiCon4 = MyBase.Columns("PrResAmmiCon4")
            Me.dcCapResAmmiCon4 = MyBase.Columns("CapResAmmiCon4")
            Me.dcIndResAmmiCon4 = MyBase.Columns("IndResAmmiCon4")
            Me.dcTelefonoAmmiCon4 = MyBase.Columns("TelefonoAmmiCon4")
            Me.dcEMailAmmiCon4 = MyBase.Columns("EMailAmmiCon4")
            Me.dcCodFisAmmiCon5 = MyBase.Columns("CodFisAmmiCon5")
            Me.dcCodComResAmmiCon5 = MyBase.Columns("CodComResAmmiCon5")
            Me.dcComResAmmiCon5 = MyBase.Columns("ComResAmmiCon5")
            Me.dcPrResAmmiCon5 = MyBase.Columns("PrResAmmiCon5")
            Me.dcCapResAmmiCon5 = MyBase.Columns("CapResAmmiCon5")
            Me.dcIndResAmmiCon5 = MyBase.Columns("IndResAmmiCon5")
            Me.dcTelefonoAmmiCon5 = MyBase.Columns("TelefonoAmmiCon5")
            Me.dcEMailAmmiCon5 = MyBase.Columns("EMailAmmiCon5")
            Me.dcCodFisPresDir = MyBase.Columns("CodFisPresDir")
            Me.dcCodComResPresDir = MyBase.Columns("CodComResPresDir")
            Me.dcComResPresDir = MyBase.Columns("ComResPresDir")
            Me.dcPrResPresDir = MyBase.Columns("PrResPresDir")
            Me.dcCapResPresDir = MyBase.Columns("CapResPresDir")
            Me.dcIndResPresDir = MyBase.Columns("IndResPresDir")
            Me.dcTelefonoPresDir = MyBase.Columns("TelefonoPresDir")
            Me.dcEMailPresDir = MyBase.Columns("EMailPresDir")
            Me.dcCodFisPresDel = MyBase.Columns("CodFisPresDel")
            Me.dcCodComResPresDel = MyBase.Columns("CodComResPresDel")
            Me.dcComResPresDel = MyBase.Columns("ComResPresDel")
            Me.dcPrResPresDel = MyBase.Columns("PrResPresDel")
            Me.dcCapResPresDel = MyBase.Columns("CapResPresDel")
            Me.dcIndResPresDel = MyBase.Columns("IndResPresDel")
            Me.dcTelefonoPresDel = MyBase.Columns("TelefonoPresDel")
            Me.dcEMailPresDel = MyBase.Columns("EMailPresDel")
            Me.dcInsManProf = MyBase.Columns("InsManProf")
            Me.dcDataUltimoPeriodo = MyBase.Columns("DataUltimoPeriodo")
        End Sub
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Periodo
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_001DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property PrResAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResAmm
            End Get
        End Property
        
        Public ReadOnly Property CapResAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResAmm
            End Get
        End Property
        
        Public ReadOnly Property IndResAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResAmm
            End Get
        End Property
        
        Public ReadOnly Property TelefonoAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoAmm
            End Get
        End Property
        
        Public ReadOnly Property EMailAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailAmm
            End Get
        End Property
        
        Public ReadOnly Property CodFisLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisLiq
            End Get
        End Property
        
        Public ReadOnly Property CodComResLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResLiq
            End Get
        End Property
        
        Public ReadOnly Property ComResLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResLiq
            End Get
        End Property
        
        Public ReadOnly Property PrResLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResLiq
            End Get
        End Property
        
        Public ReadOnly Property CapResLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResLiq
            End Get
        End Property
        
        Public ReadOnly Property IndResLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResLiq
            End Get
        End Property
        
        Public ReadOnly Property TelefonoLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoLiq
            End Get
        End Property
        
        Public ReadOnly Property EMailLiqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailLiq
            End Get
        End Property
        
        Public ReadOnly Property CodFisColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property CodComResColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property ComResColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property PrResColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property CapResColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property IndResColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property TelefonoColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property EMailColleLiqui1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailColleLiqui1
            End Get
        End Property
        
        Public ReadOnly Property CodFisColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property CodComResColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property ComResColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property PrResColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property CapResColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property IndResColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property TelefonoColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property EMailColleLiqui2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailColleLiqui2
            End Get
        End Property
        
        Public ReadOnly Property CodFisColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property CodComResColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property ComResColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property PrResColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property CapResColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property IndResColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property TelefonoColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property EMailColleLiqui3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailColleLiqui3
            End Get
        End Property
        
        Public ReadOnly Property CodFisColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property CodComResColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property ComResColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property PrResColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property CapResColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property IndResColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property TelefonoColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property EMailColleLiqui4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailColleLiqui4
            End Get
        End Property
        
        Public ReadOnly Property CodFisColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property CodComResColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property ComResColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property PrResColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property CapResColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property IndResColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property TelefonoColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property EMailColleLiqui5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailColleLiqui5
            End Get
        End Property
        
        Public ReadOnly Property CodFisPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisPres
            End Get
        End Property
        
        Public ReadOnly Property CodComResPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResPres
            End Get
        End Property
        
        Public ReadOnly Property ComResPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResPres
            End Get
        End Property
        
        Public ReadOnly Property PrResPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResPres
            End Get
        End Property
        
        Public ReadOnly Property CapResPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResPres
            End Get
        End Property
        
        Public ReadOnly Property IndResPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResPres
            End Get
        End Property
        
        Public ReadOnly Property TelefonoPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoPres
            End Get
        End Property
        
        Public ReadOnly Property EMailPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailPres
            End Get
        End Property
        
        Public ReadOnly Property CodFisAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property PrResAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property CapResAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property IndResAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property TelefonoAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property EMailAmmiDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailAmmiDel
            End Get
        End Property
        
        Public ReadOnly Property CodFisAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property PrResAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property CapResAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property IndResAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property TelefonoAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property EMailAmmiDisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailAmmiDis
            End Get
        End Property
        
        Public ReadOnly Property CodFisAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property PrResAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property CapResAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property IndResAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property TelefonoAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property EMailAmmiCon1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailAmmiCon1
            End Get
        End Property
        
        Public ReadOnly Property CodFisAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property PrResAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property CapResAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property IndResAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property TelefonoAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property EMailAmmiCon2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailAmmiCon2
            End Get
        End Property
        
        Public ReadOnly Property CodFisAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property PrResAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property CapResAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property IndResAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property TelefonoAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property EMailAmmiCon3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailAmmiCon3
            End Get
        End Property
        
        Public ReadOnly Property CodFisAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property PrResAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property CapResAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property IndResAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property TelefonoAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property EMailAmmiCon4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailAmmiCon4
            End Get
        End Property
        
        Public ReadOnly Property CodFisAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property CodComResAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property ComResAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property PrResAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property CapResAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property IndResAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property TelefonoAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property EMailAmmiCon5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailAmmiCon5
            End Get
        End Property
        
        Public ReadOnly Property CodFisPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisPresDir
            End Get
        End Property
        
        Public ReadOnly Property CodComResPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResPresDir
            End Get
        End Property
        
        Public ReadOnly Property ComResPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResPresDir
            End Get
        End Property
        
        Public ReadOnly Property PrResPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResPresDir
            End Get
        End Property
        
        Public ReadOnly Property CapResPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResPresDir
            End Get
        End Property
        
        Public ReadOnly Property IndResPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResPresDir
            End Get
        End Property
        
        Public ReadOnly Property TelefonoPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoPresDir
            End Get
        End Property
        
        Public ReadOnly Property EMailPresDirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailPresDir
            End Get
        End Property
        
        Public ReadOnly Property CodFisPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFisPresDel
            End Get
        End Property
        
        Public ReadOnly Property CodComResPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComResPresDel
            End Get
        End Property
        
        Public ReadOnly Property ComResPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComResPresDel
            End Get
        End Property
        
        Public ReadOnly Property PrResPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrResPresDel
            End Get
        End Property
        
        Public ReadOnly Property CapResPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapResPresDel
            End Get
        End Property
        
        Public ReadOnly Property IndResPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndResPresDel
            End Get
        End Property
        
        Public ReadOnly Property TelefonoPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefonoPresDel
            End Get
        End Property
        
        Public ReadOnly Property EMailPresDelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMailPresDel
            End Get
        End Property
        
        Public ReadOnly Property InsManProfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcInsManProf
            End Get
        End Property
        
        Public ReadOnly Property DataUltimoPeriodoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDataUltimoPeriodo
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _BIL_001Row
            Get
                Return CType(Me.Rows(index),_BIL_001Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _BIL_001DataTable = CType(MyBase.Clone,_BIL_001DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_BIL_001Row() As _BIL_001Row
            Return CType(Me.NewRow,_BIL_001Row)
        End Function
        
        Public Sub Remove_BIL_001Row(ByVal row As _BIL_001Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_BIL_001Row(ByVal row As _BIL_001Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _BIL_001Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_BIL_001Row)
        End Function
        
        Public Function FindByKey(ByVal KeyDic As String) As _BIL_001Row
            Return CType(Me.Rows.Find(New Object() {KeyDic}),_BIL_001Row)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _BIL_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtBIL_001 As _BIL_001DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dtBIL_001 = CType(Me.Table,_BIL_001DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.FLAGColumn), Me.dtBIL_001.FLAGColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.FLAGColumn), value, Me.dtBIL_001.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DatVarColumn), Me.dtBIL_001.DatVarColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.DatVarColumn), value, Me.dtBIL_001.DatVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.OraVarColumn), Me.dtBIL_001.OraVarColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.OraVarColumn), value, Me.dtBIL_001.OraVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.FlagEditColumn), Me.dtBIL_001.FlagEditColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.FlagEditColumn), value, Me.dtBIL_001.FlagEditColumn.ColumnName)
            End Set
        End Property
        
        Public Property KeyDic() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.KeyDicColumn), Me.dtBIL_001.KeyDicColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.KeyDicColumn), value, Me.dtBIL_001.KeyDicColumn.ColumnName)
            End Set
        End Property
        
        Public Property KeyRagSoc() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.KeyRagSocColumn), Me.dtBIL_001.KeyRagSocColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.KeyRagSocColumn), value, Me.dtBIL_001.KeyRagSocColumn.ColumnName)
            End Set
        End Property
        
        Public Property KeyCodFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.KeyCodFisColumn), Me.dtBIL_001.KeyCodFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.KeyCodFisColumn), value, Me.dtBIL_001.KeyCodFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property TipoSoc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_001.TipoSocColumn), Me.dtBIL_001.TipoSocColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.TipoSocColumn), value, Me.dtBIL_001.TipoSocColumn.ColumnName)
            End Set
        End Property
        
        Public Property ParIva() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ParIvaColumn), Me.dtBIL_001.ParIvaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.ParIvaColumn), value, Me.dtBIL_001.ParIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisColumn), Me.dtBIL_001.CodFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.CodFisColumn), value, Me.dtBIL_001.CodFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property SubIns() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.SubInsColumn), Me.dtBIL_001.SubInsColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.SubInsColumn), value, Me.dtBIL_001.SubInsColumn.ColumnName)
            End Set
        End Property
        
        Public Property Denom1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Denom1Column), Me.dtBIL_001.Denom1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.Denom1Column), value, Me.dtBIL_001.Denom1Column.ColumnName)
            End Set
        End Property
        
        Public Property Filler01() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Filler01Column), Me.dtBIL_001.Filler01Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.Filler01Column), value, Me.dtBIL_001.Filler01Column.ColumnName)
            End Set
        End Property
        
        Public Property ReddIrap() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_001.ReddIrapColumn), Me.dtBIL_001.ReddIrapColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_001.ReddIrapColumn), value, Me.dtBIL_001.ReddIrapColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Periodo
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property CodiceAtti() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CodiceAttiColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CodiceAttiColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CodiceAttiColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CodiceAttiColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property DescrAtt() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.DescrAttColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.DescrAttColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.DescrAttColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.DescrAttColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property DenomCapo() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.DenomCapoColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.DenomCapoColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.DenomCapoColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.DenomCapoColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property CodEst() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CodEstColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CodEstColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CodEstColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CodEstColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Estero() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.EsteroColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.EsteroColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.EsteroColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.EsteroColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property IndicazioneXBRL() As Short
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.IndicazioneXBRLColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As Short
                ret = Me.GetFieldShort(objRow, Me.dtBIL_001.IndicazioneXBRLColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.IndicazioneXBRLColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of Short)(objRow, value, Me.dtBIL_001.IndicazioneXBRLColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property SocLiquida() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.SocLiquidaColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.SocLiquidaColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.SocLiquidaColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.SocLiquidaColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property SocUnico() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.SocUnicoColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.SocUnicoColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.SocUnicoColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.SocUnicoColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler02() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler02Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler02Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler02Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler02Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler03() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler03Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler03Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler03Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler03Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler04() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler04Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler04Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler04Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler04Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler05() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler05Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler05Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler05Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler05Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler06() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler06Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler06Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler06Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler06Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler07() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler07Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler07Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler07Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler07Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler08() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler08Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler08Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler08Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler08Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler09() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler09Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler09Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler09Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler09Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler10() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler10Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler10Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler10Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler10Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler11() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler11Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler11Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler11Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler11Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler12() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler12Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.Filler12Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler12Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.Filler12Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler13() As Short
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler13Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As Short
                ret = Me.GetFieldShort(objRow, Me.dtBIL_001.Filler13Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler13Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of Short)(objRow, value, Me.dtBIL_001.Filler13Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property Filler14() As Short
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.Filler14Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As Short
                ret = Me.GetFieldShort(objRow, Me.dtBIL_001.Filler14Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.Filler14Column
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of Short)(objRow, value, Me.dtBIL_001.Filler14Column.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property EMail() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.EMailColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.EMailColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.EMailColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.EMailColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property NonInviareMail() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.NonInviareMailColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.NonInviareMailColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.NonInviareMailColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.NonInviareMailColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property TipoAmm() As Short
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.TipoAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As Short
                ret = Me.GetFieldShort(objRow, Me.dtBIL_001.TipoAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.TipoAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of Short)(objRow, value, Me.dtBIL_001.TipoAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property DatVarAmm() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.DatVarAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.DatVarAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.DatVarAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.DatVarAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property OraVarAmm() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.OraVarAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.OraVarAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.OraVarAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.OraVarAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property CognAmm() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CognAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CognAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CognAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CognAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property NomeAmm() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.NomeAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.NomeAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.NomeAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.NomeAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property CodAnaAmm() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CodAnaAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CodAnaAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CodAnaAmmColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CodAnaAmmColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property CognLiq() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CognLiqColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CognLiqColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CognLiqColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CognLiqColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property NomeLiq() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.NomeLiqColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.NomeLiqColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.NomeLiqColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.NomeLiqColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property CodAnaLiq() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CodAnaLiqColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CodAnaLiqColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CodAnaLiqColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CodAnaLiqColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property CognPres() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CognPresColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CognPresColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CognPresColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CognPresColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property NomePres() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.NomePresColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.NomePresColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.NomePresColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.NomePresColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property FirmaDocPDFPres() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.FirmaDocPDFPresColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.FirmaDocPDFPresColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.FirmaDocPDFPresColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.FirmaDocPDFPresColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property CodAnaPres() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CodAnaPresColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CodAnaPresColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CodAnaPresColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CodAnaPresColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
        Public Property CognAmmiDel() As String
            Get
                Dim columnName As DataColumn = Me.dtBIL_001.CognAmmiDelColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Dim ret As String
                ret = Me.GetFieldString(objRow, Me.dtBIL_001.CognAmmiDelColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
                Return ret
            End Get
            Set
                Dim columnName As DataColumn = Me.dtBIL_001.CognAmmiDelColumn
                'dichiaro la variabile object
                Dim objRow As Object
                objRow = Me(columnName)
                Me.[SetField](Of String)(objRow, value, Me.dtBIL_001.CognAmmiDelColumn.ColumnName)
                'e la assegno
                Me(columnName) = objRow
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Periodo
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property NomeAmmiDel() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomeAmmiDelColumn), Me.dtBIL_001.NomeAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomeAmmiDelColumn), value, Me.dtBIL_001.NomeAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property FirmaDocPDFAmmiDel() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.FirmaDocPDFAmmiDelColumn), Me.dtBIL_001.FirmaDocPDFAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.FirmaDocPDFAmmiDelColumn), value, Me.dtBIL_001.FirmaDocPDFAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaAmmiDel() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaAmmiDelColumn), Me.dtBIL_001.CodAnaAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaAmmiDelColumn), value, Me.dtBIL_001.CodAnaAmmiDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognAmmiDis() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognAmmiDisColumn), Me.dtBIL_001.CognAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognAmmiDisColumn), value, Me.dtBIL_001.CognAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomeAmmiDis() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomeAmmiDisColumn), Me.dtBIL_001.NomeAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomeAmmiDisColumn), value, Me.dtBIL_001.NomeAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaAmmiDis() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaAmmiDisColumn), Me.dtBIL_001.CodAnaAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaAmmiDisColumn), value, Me.dtBIL_001.CodAnaAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognAmmiCon1() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognAmmiCon1Column), Me.dtBIL_001.CognAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognAmmiCon1Column), value, Me.dtBIL_001.CognAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeAmmiCon1() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomeAmmiCon1Column), Me.dtBIL_001.NomeAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomeAmmiCon1Column), value, Me.dtBIL_001.NomeAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property FirmaDocPDF01() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.FirmaDocPDF01Column), Me.dtBIL_001.FirmaDocPDF01Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.FirmaDocPDF01Column), value, Me.dtBIL_001.FirmaDocPDF01Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaAmmiCon1() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaAmmiCon1Column), Me.dtBIL_001.CodAnaAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaAmmiCon1Column), value, Me.dtBIL_001.CodAnaAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property CognAmmiCon2() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognAmmiCon2Column), Me.dtBIL_001.CognAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognAmmiCon2Column), value, Me.dtBIL_001.CognAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeAmmiCon2() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomeAmmiCon2Column), Me.dtBIL_001.NomeAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomeAmmiCon2Column), value, Me.dtBIL_001.NomeAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property FirmaDocPDF02() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.FirmaDocPDF02Column), Me.dtBIL_001.FirmaDocPDF02Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.FirmaDocPDF02Column), value, Me.dtBIL_001.FirmaDocPDF02Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaAmmiCon2() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaAmmiCon2Column), Me.dtBIL_001.CodAnaAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaAmmiCon2Column), value, Me.dtBIL_001.CodAnaAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property CognAmmiCon3() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognAmmiCon3Column), Me.dtBIL_001.CognAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognAmmiCon3Column), value, Me.dtBIL_001.CognAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeAmmiCon3() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomeAmmiCon3Column), Me.dtBIL_001.NomeAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomeAmmiCon3Column), value, Me.dtBIL_001.NomeAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property FirmaDocPDF03() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.FirmaDocPDF03Column), Me.dtBIL_001.FirmaDocPDF03Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.FirmaDocPDF03Column), value, Me.dtBIL_001.FirmaDocPDF03Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaAmmiCon3() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaAmmiCon3Column), Me.dtBIL_001.CodAnaAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaAmmiCon3Column), value, Me.dtBIL_001.CodAnaAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property CognAmmiCon4() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognAmmiCon4Column), Me.dtBIL_001.CognAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognAmmiCon4Column), value, Me.dtBIL_001.CognAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeAmmiCon4() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomeAmmiCon4Column), Me.dtBIL_001.NomeAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomeAmmiCon4Column), value, Me.dtBIL_001.NomeAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property FirmaDocPDF04() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.FirmaDocPDF04Column), Me.dtBIL_001.FirmaDocPDF04Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.FirmaDocPDF04Column), value, Me.dtBIL_001.FirmaDocPDF04Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaAmmiCon4() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaAmmiCon4Column), Me.dtBIL_001.CodAnaAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaAmmiCon4Column), value, Me.dtBIL_001.CodAnaAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property CognAmmiCon5() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognAmmiCon5Column), Me.dtBIL_001.CognAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognAmmiCon5Column), value, Me.dtBIL_001.CognAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property NomeAmmiCon5() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomeAmmiCon5Column), Me.dtBIL_001.NomeAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomeAmmiCon5Column), value, Me.dtBIL_001.NomeAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property FirmaDocPDF05() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.FirmaDocPDF05Column), Me.dtBIL_001.FirmaDocPDF05Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.FirmaDocPDF05Column), value, Me.dtBIL_001.FirmaDocPDF05Column.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaAmmiCon5() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaAmmiCon5Column), Me.dtBIL_001.CodAnaAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaAmmiCon5Column), value, Me.dtBIL_001.CodAnaAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property CognPresDual() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognPresDualColumn), Me.dtBIL_001.CognPresDualColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognPresDualColumn), value, Me.dtBIL_001.CognPresDualColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomePresDual() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomePresDualColumn), Me.dtBIL_001.NomePresDualColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomePresDualColumn), value, Me.dtBIL_001.NomePresDualColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaPresDual() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaPresDualColumn), Me.dtBIL_001.CodAnaPresDualColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaPresDualColumn), value, Me.dtBIL_001.CodAnaPresDualColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognColl() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognCollColumn), Me.dtBIL_001.CognCollColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognCollColumn), value, Me.dtBIL_001.CognCollColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomeColl() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomeCollColumn), Me.dtBIL_001.NomeCollColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomeCollColumn), value, Me.dtBIL_001.NomeCollColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaColl() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaCollColumn), Me.dtBIL_001.CodAnaCollColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaCollColumn), value, Me.dtBIL_001.CodAnaCollColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognPresComi() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CognPresComiColumn), Me.dtBIL_001.CognPresComiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CognPresComiColumn), value, Me.dtBIL_001.CognPresComiColumn.ColumnName)
            End Set
        End Property
        
        Public Property NomePresComi() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.NomePresComiColumn), Me.dtBIL_001.NomePresComiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.NomePresComiColumn), value, Me.dtBIL_001.NomePresComiColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAnaPresComi() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_001.CodAnaPresComiColumn), Me.dtBIL_001.CodAnaPresComiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_001.CodAnaPresComiColumn), value, Me.dtBIL_001.CodAnaPresComiColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class

Partial Public Class dsTraBIL_Periodo
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property CognPresCons() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CognPresConsColumn), Me.dtBIL_001.CognPresConsColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CognPresConsColumn), value, Me.dtBIL_001.CognPresConsColumn.ColumnName)
            End Set
        End Property

        Public Property NomePresCons() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NomePresConsColumn), Me.dtBIL_001.NomePresConsColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NomePresConsColumn), value, Me.dtBIL_001.NomePresConsColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnaPresCons() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodAnaPresConsColumn), Me.dtBIL_001.CodAnaPresConsColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnaPresConsColumn), value, Me.dtBIL_001.CodAnaPresConsColumn.ColumnName)
            End Set
        End Property

        Public Property RevisoCognome() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.RevisoCognomeColumn), Me.dtBIL_001.RevisoCognomeColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.RevisoCognomeColumn), value, Me.dtBIL_001.RevisoCognomeColumn.ColumnName)
            End Set
        End Property

        Public Property RevisoNome() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.RevisoNomeColumn), Me.dtBIL_001.RevisoNomeColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.RevisoNomeColumn), value, Me.dtBIL_001.RevisoNomeColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnaRev() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodAnaRevColumn), Me.dtBIL_001.CodAnaRevColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnaRevColumn), value, Me.dtBIL_001.CodAnaRevColumn.ColumnName)
            End Set
        End Property

        Public Property SegreCognome() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SegreCognomeColumn), Me.dtBIL_001.SegreCognomeColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.SegreCognomeColumn), value, Me.dtBIL_001.SegreCognomeColumn.ColumnName)
            End Set
        End Property

        Public Property SegreNome() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SegreNomeColumn), Me.dtBIL_001.SegreNomeColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.SegreNomeColumn), value, Me.dtBIL_001.SegreNomeColumn.ColumnName)
            End Set
        End Property

        Public Property Modalita() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.ModalitaColumn), Me.dtBIL_001.ModalitaColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtBIL_001.ModalitaColumn), value, Me.dtBIL_001.ModalitaColumn.ColumnName)
            End Set
        End Property

        Public Property CodUfficio() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodUfficioColumn), Me.dtBIL_001.CodUfficioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodUfficioColumn), value, Me.dtBIL_001.CodUfficioColumn.ColumnName)
            End Set
        End Property

        Public Property SubCodUfficio() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SubCodUfficioColumn), Me.dtBIL_001.SubCodUfficioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.SubCodUfficioColumn), value, Me.dtBIL_001.SubCodUfficioColumn.ColumnName)
            End Set
        End Property

        Public Property DesUfficio() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DesUfficioColumn), Me.dtBIL_001.DesUfficioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.DesUfficioColumn), value, Me.dtBIL_001.DesUfficioColumn.ColumnName)
            End Set
        End Property

        Public Property CodPro2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodPro2Column), Me.dtBIL_001.CodPro2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodPro2Column), value, Me.dtBIL_001.CodPro2Column.ColumnName)
            End Set
        End Property

        Public Property DesPro2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DesPro2Column), Me.dtBIL_001.DesPro2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.DesPro2Column), value, Me.dtBIL_001.DesPro2Column.ColumnName)
            End Set
        End Property

        Public Property NumRea2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NumRea2Column), Me.dtBIL_001.NumRea2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NumRea2Column), value, Me.dtBIL_001.NumRea2Column.ColumnName)
            End Set
        End Property

        Public Property Autorizzazione() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.AutorizzazioneColumn), Me.dtBIL_001.AutorizzazioneColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.AutorizzazioneColumn), value, Me.dtBIL_001.AutorizzazioneColumn.ColumnName)
            End Set
        End Property

        Public Property DataSottAll() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DataSottAllColumn), Me.dtBIL_001.DataSottAllColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.DataSottAllColumn), value, Me.dtBIL_001.DataSottAllColumn.ColumnName)
            End Set
        End Property

        Public Property CodComSottAll() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComSottAllColumn), Me.dtBIL_001.CodComSottAllColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodComSottAllColumn), value, Me.dtBIL_001.CodComSottAllColumn.ColumnName)
            End Set
        End Property

        Public Property ComSottAll() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComSottAllColumn), Me.dtBIL_001.ComSottAllColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ComSottAllColumn), value, Me.dtBIL_001.ComSottAllColumn.ColumnName)
            End Set
        End Property

        Public Property DataRegVerb() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DataRegVerbColumn), Me.dtBIL_001.DataRegVerbColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.DataRegVerbColumn), value, Me.dtBIL_001.DataRegVerbColumn.ColumnName)
            End Set
        End Property

        Public Property NumRegVerb() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NumRegVerbColumn), Me.dtBIL_001.NumRegVerbColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NumRegVerbColumn), value, Me.dtBIL_001.NumRegVerbColumn.ColumnName)
            End Set
        End Property

        Public Property CodicePratica() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodicePraticaColumn), Me.dtBIL_001.CodicePraticaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodicePraticaColumn), value, Me.dtBIL_001.CodicePraticaColumn.ColumnName)
            End Set
        End Property

        Public Property PagineNI() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_001.PagineNIColumn), Me.dtBIL_001.PagineNIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_001.PagineNIColumn), value, Me.dtBIL_001.PagineNIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PagineNI(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_001.PagineNIColumn), Me.dtBIL_001.PagineNIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CognPresDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CognPresDirColumn), Me.dtBIL_001.CognPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CognPresDirColumn), value, Me.dtBIL_001.CognPresDirColumn.ColumnName)
            End Set
        End Property

        Public Property NomePresDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NomePresDirColumn), Me.dtBIL_001.NomePresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NomePresDirColumn), value, Me.dtBIL_001.NomePresDirColumn.ColumnName)
            End Set
        End Property

        Public Property ProfCognome() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ProfCognomeColumn), Me.dtBIL_001.ProfCognomeColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ProfCognomeColumn), value, Me.dtBIL_001.ProfCognomeColumn.ColumnName)
            End Set
        End Property

        Public Property ProfNome() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ProfNomeColumn), Me.dtBIL_001.ProfNomeColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ProfNomeColumn), value, Me.dtBIL_001.ProfNomeColumn.ColumnName)
            End Set
        End Property

        Public Property ProfCF() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ProfCFColumn), Me.dtBIL_001.ProfCFColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ProfCFColumn), value, Me.dtBIL_001.ProfCFColumn.ColumnName)
            End Set
        End Property

        Public Property ProfQualifica() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.ProfQualificaColumn), Me.dtBIL_001.ProfQualificaColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtBIL_001.ProfQualificaColumn), value, Me.dtBIL_001.ProfQualificaColumn.ColumnName)
            End Set
        End Property

        Public Property NumeroAlbo() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NumeroAlboColumn), Me.dtBIL_001.NumeroAlboColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NumeroAlboColumn), value, Me.dtBIL_001.NumeroAlboColumn.ColumnName)
            End Set
        End Property

        Public Property SiglaProvincia() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SiglaProvinciaColumn), Me.dtBIL_001.SiglaProvinciaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.SiglaProvinciaColumn), value, Me.dtBIL_001.SiglaProvinciaColumn.ColumnName)
            End Set
        End Property

        Public Property DesProvincia() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DesProvinciaColumn), Me.dtBIL_001.DesProvinciaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.DesProvinciaColumn), value, Me.dtBIL_001.DesProvinciaColumn.ColumnName)
            End Set
        End Property

        Public Property CognPresDel() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CognPresDelColumn), Me.dtBIL_001.CognPresDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CognPresDelColumn), value, Me.dtBIL_001.CognPresDelColumn.ColumnName)
            End Set
        End Property

        Public Property NomePresDel() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NomePresDelColumn), Me.dtBIL_001.NomePresDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NomePresDelColumn), value, Me.dtBIL_001.NomePresDelColumn.ColumnName)
            End Set
        End Property

        Public Property ConformitaDesNI() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ConformitaDesNIColumn), Me.dtBIL_001.ConformitaDesNIColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ConformitaDesNIColumn), value, Me.dtBIL_001.ConformitaDesNIColumn.ColumnName)
            End Set
        End Property
    End Class

End Class

Partial Public Class dsTraBIL_Periodo
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property NomeColleLiqui5() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.NomeColleLiqui5Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.NomeColleLiqui5Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.NomeColleLiqui5Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.NomeColleLiqui5Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property CodAnaColleLiqui5() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodAnaColleLiqui5Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.CodAnaColleLiqui5Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodAnaColleLiqui5Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.CodAnaColleLiqui5Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property AziendaDiProva() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.AziendaDiProvaColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.AziendaDiProvaColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.AziendaDiProvaColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.AziendaDiProvaColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property FirmaPDFLiqui01() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui01Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.FirmaPDFLiqui01Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui01Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.FirmaPDFLiqui01Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property FirmaPDFLiqui02() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui02Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.FirmaPDFLiqui02Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui02Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.FirmaPDFLiqui02Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property FirmaPDFLiqui03() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui03Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.FirmaPDFLiqui03Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui03Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.FirmaPDFLiqui03Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property FirmaPDFLiqui04() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui04Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.FirmaPDFLiqui04Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui04Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.FirmaPDFLiqui04Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property FirmaPDFLiqui05() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui05Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.FirmaPDFLiqui05Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui05Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.FirmaPDFLiqui05Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DichConfVANPag() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DichConfVANPagColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DichConfVANPagColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DichConfVANPagColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DichConfVANPagColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DichConfXXNPag() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DichConfXXNPagColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DichConfXXNPagColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DichConfXXNPagColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DichConfXXNPagColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DichConfAANPag() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DichConfAANPagColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DichConfAANPagColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DichConfAANPagColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DichConfAANPagColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property Var_Data() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.Var_DataColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.Var_DataColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.Var_DataColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.Var_DataColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property Var_Ora() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.Var_OraColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.Var_OraColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.Var_OraColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.Var_OraColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property Var_SiglaOp() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.Var_SiglaOpColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.Var_SiglaOpColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.Var_SiglaOpColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.Var_SiglaOpColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Overloads Property ID_Posizione() As Long
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ID_PosizioneColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As Long = MyBase.GetFieldlong(value, Me.dtBIL_001.ID_PosizioneColumn.ColumnName, False)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ID_PosizioneColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of Long)(currentValue, value, Me.dtBIL_001.ID_PosizioneColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property ID_Posizione(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ID_PosizioneColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As Long = MyBase.GetFieldlong(value, Me.dtBIL_001.ID_PosizioneColumn.ColumnName, bolNegative)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
        End Property
        
        Public Property ProfCodAnaInt() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ProfCodAnaIntColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.ProfCodAnaIntColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ProfCodAnaIntColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.ProfCodAnaIntColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DatNasAmm() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasAmmColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DatNasAmmColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasAmmColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DatNasAmmColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property CodComAmm() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComAmmColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.CodComAmmColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComAmmColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.CodComAmmColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property ComAmm() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComAmmColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.ComAmmColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComAmmColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.ComAmmColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DatNasLiq() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasLiqColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DatNasLiqColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasLiqColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DatNasLiqColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property CodComLiq() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComLiqColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.CodComLiqColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComLiqColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.CodComLiqColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property ComLiq() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComLiqColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.ComLiqColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComLiqColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.ComLiqColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DatNasColleLiqui1() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasColleLiqui1Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DatNasColleLiqui1Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasColleLiqui1Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DatNasColleLiqui1Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property CodComColleLiqui1() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComColleLiqui1Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.CodComColleLiqui1Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComColleLiqui1Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.CodComColleLiqui1Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property ComColleLiqui1() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComColleLiqui1Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.ComColleLiqui1Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComColleLiqui1Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.ComColleLiqui1Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DatNasColleLiqui2() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasColleLiqui2Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DatNasColleLiqui2Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasColleLiqui2Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DatNasColleLiqui2Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property CodComColleLiqui2() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComColleLiqui2Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.CodComColleLiqui2Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComColleLiqui2Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.CodComColleLiqui2Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property ComColleLiqui2() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComColleLiqui2Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.ComColleLiqui2Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComColleLiqui2Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.ComColleLiqui2Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DatNasColleLiqui3() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasColleLiqui3Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DatNasColleLiqui3Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasColleLiqui3Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DatNasColleLiqui3Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property CodComColleLiqui3() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComColleLiqui3Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.CodComColleLiqui3Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComColleLiqui3Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.CodComColleLiqui3Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property ComColleLiqui3() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComColleLiqui3Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.ComColleLiqui3Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComColleLiqui3Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.ComColleLiqui3Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DatNasColleLiqui4() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasColleLiqui4Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DatNasColleLiqui4Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasColleLiqui4Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DatNasColleLiqui4Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property CodComColleLiqui4() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComColleLiqui4Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.CodComColleLiqui4Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComColleLiqui4Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.CodComColleLiqui4Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property ComColleLiqui4() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComColleLiqui4Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.ComColleLiqui4Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComColleLiqui4Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.ComColleLiqui4Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Periodo
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property ComResColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResColleLiqui2Column), Me.dtBIL_001.ComResColleLiqui2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.ComResColleLiqui2Column), value, Me.dtBIL_001.ComResColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property PrResColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResColleLiqui2Column), Me.dtBIL_001.PrResColleLiqui2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.PrResColleLiqui2Column), value, Me.dtBIL_001.PrResColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property CapResColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResColleLiqui2Column), Me.dtBIL_001.CapResColleLiqui2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CapResColleLiqui2Column), value, Me.dtBIL_001.CapResColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property IndResColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResColleLiqui2Column), Me.dtBIL_001.IndResColleLiqui2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.IndResColleLiqui2Column), value, Me.dtBIL_001.IndResColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property TelefonoColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoColleLiqui2Column), Me.dtBIL_001.TelefonoColleLiqui2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.TelefonoColleLiqui2Column), value, Me.dtBIL_001.TelefonoColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property EMailColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailColleLiqui2Column), Me.dtBIL_001.EMailColleLiqui2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.EMailColleLiqui2Column), value, Me.dtBIL_001.EMailColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property CodFisColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisColleLiqui3Column), Me.dtBIL_001.CodFisColleLiqui3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CodFisColleLiqui3Column), value, Me.dtBIL_001.CodFisColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property CodComResColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResColleLiqui3Column), Me.dtBIL_001.CodComResColleLiqui3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CodComResColleLiqui3Column), value, Me.dtBIL_001.CodComResColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property ComResColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResColleLiqui3Column), Me.dtBIL_001.ComResColleLiqui3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.ComResColleLiqui3Column), value, Me.dtBIL_001.ComResColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property PrResColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResColleLiqui3Column), Me.dtBIL_001.PrResColleLiqui3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.PrResColleLiqui3Column), value, Me.dtBIL_001.PrResColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property CapResColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResColleLiqui3Column), Me.dtBIL_001.CapResColleLiqui3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CapResColleLiqui3Column), value, Me.dtBIL_001.CapResColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property IndResColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResColleLiqui3Column), Me.dtBIL_001.IndResColleLiqui3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.IndResColleLiqui3Column), value, Me.dtBIL_001.IndResColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property TelefonoColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoColleLiqui3Column), Me.dtBIL_001.TelefonoColleLiqui3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.TelefonoColleLiqui3Column), value, Me.dtBIL_001.TelefonoColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property EMailColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailColleLiqui3Column), Me.dtBIL_001.EMailColleLiqui3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.EMailColleLiqui3Column), value, Me.dtBIL_001.EMailColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property CodFisColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisColleLiqui4Column), Me.dtBIL_001.CodFisColleLiqui4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CodFisColleLiqui4Column), value, Me.dtBIL_001.CodFisColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property CodComResColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResColleLiqui4Column), Me.dtBIL_001.CodComResColleLiqui4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CodComResColleLiqui4Column), value, Me.dtBIL_001.CodComResColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property ComResColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResColleLiqui4Column), Me.dtBIL_001.ComResColleLiqui4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.ComResColleLiqui4Column), value, Me.dtBIL_001.ComResColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property PrResColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResColleLiqui4Column), Me.dtBIL_001.PrResColleLiqui4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.PrResColleLiqui4Column), value, Me.dtBIL_001.PrResColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property CapResColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResColleLiqui4Column), Me.dtBIL_001.CapResColleLiqui4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CapResColleLiqui4Column), value, Me.dtBIL_001.CapResColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property IndResColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResColleLiqui4Column), Me.dtBIL_001.IndResColleLiqui4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.IndResColleLiqui4Column), value, Me.dtBIL_001.IndResColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property TelefonoColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoColleLiqui4Column), Me.dtBIL_001.TelefonoColleLiqui4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.TelefonoColleLiqui4Column), value, Me.dtBIL_001.TelefonoColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property EMailColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailColleLiqui4Column), Me.dtBIL_001.EMailColleLiqui4Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.EMailColleLiqui4Column), value, Me.dtBIL_001.EMailColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property CodFisColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisColleLiqui5Column), Me.dtBIL_001.CodFisColleLiqui5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CodFisColleLiqui5Column), value, Me.dtBIL_001.CodFisColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property CodComResColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResColleLiqui5Column), Me.dtBIL_001.CodComResColleLiqui5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CodComResColleLiqui5Column), value, Me.dtBIL_001.CodComResColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property ComResColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResColleLiqui5Column), Me.dtBIL_001.ComResColleLiqui5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.ComResColleLiqui5Column), value, Me.dtBIL_001.ComResColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property PrResColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResColleLiqui5Column), Me.dtBIL_001.PrResColleLiqui5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.PrResColleLiqui5Column), value, Me.dtBIL_001.PrResColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property CapResColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResColleLiqui5Column), Me.dtBIL_001.CapResColleLiqui5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CapResColleLiqui5Column), value, Me.dtBIL_001.CapResColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property IndResColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.IndResColleLiqui5Column), Me.dtBIL_001.IndResColleLiqui5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.IndResColleLiqui5Column), value, Me.dtBIL_001.IndResColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property TelefonoColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.TelefonoColleLiqui5Column), Me.dtBIL_001.TelefonoColleLiqui5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.TelefonoColleLiqui5Column), value, Me.dtBIL_001.TelefonoColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property EMailColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.EMailColleLiqui5Column), Me.dtBIL_001.EMailColleLiqui5Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.EMailColleLiqui5Column), value, Me.dtBIL_001.EMailColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property CodFisPres() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodFisPresColumn), Me.dtBIL_001.CodFisPresColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CodFisPresColumn), value, Me.dtBIL_001.CodFisPresColumn.ColumnName)
            End Set
        End Property

        Public Property CodComResPres() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComResPresColumn), Me.dtBIL_001.CodComResPresColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CodComResPresColumn), value, Me.dtBIL_001.CodComResPresColumn.ColumnName)
            End Set
        End Property

        Public Property ComResPres() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComResPresColumn), Me.dtBIL_001.ComResPresColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.ComResPresColumn), value, Me.dtBIL_001.ComResPresColumn.ColumnName)
            End Set
        End Property

        Public Property PrResPres() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.PrResPresColumn), Me.dtBIL_001.PrResPresColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.PrResPresColumn), value, Me.dtBIL_001.PrResPresColumn.ColumnName)
            End Set
        End Property

        Public Property CapResPres() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CapResPresColumn), Me.dtBIL_001.CapResPresColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_001.CapResPresColumn), value, Me.dtBIL_001.CapResPresColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class dsTraBIL_Periodo
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_004Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtBIL_004 As _BIL_004DataTable
        
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dtBIL_004.Sys_IdentityColumn), Me.dtBIL_004.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Integer)(Me(Me.dtBIL_004.Sys_IdentityColumn), value, Me.dtBIL_004.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property _BIL_001RowParent() As _BIL_001Row
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BIL_001BIL_004")),_BIL_001Row)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("BIL_001BIL_004"))
            End Set
        End Property
    End Class
    
End Class
