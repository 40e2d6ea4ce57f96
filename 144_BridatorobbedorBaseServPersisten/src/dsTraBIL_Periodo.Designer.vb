Option Strict Off
Option Explicit On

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
