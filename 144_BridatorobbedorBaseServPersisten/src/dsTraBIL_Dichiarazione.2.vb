Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
   Inherits DataSetBase

   <System.Diagnostics.DebuggerStepThrough()>
   Partial Public Class _BIL_001DataTable
      Inherits DataTableBase
      Implements System.Collections.IEnumerable

      ''' <summary>
      ''' The fields below each hold one column of the BIL_001 table. They are private, so code
      ''' outside this class reaches the columns only through members of this class. The Filler
      ''' fields are kept as they stand.
      ''' </summary>
      Private dcFLAG As DataColumn
      Private dcDatVar As DataColumn
      Private dcOraVar As DataColumn
      Private dcFlagEdit As DataColumn
      Private dcKeyDic As DataColumn
      Private dcKeyRagSoc As DataColumn
      Private dcKeyCodFis As DataColumn
      Private dcTipoSoc As DataColumn
      Private dcParIva As DataColumn
      Private dcCodFis As DataColumn
      Private dcSubIns As DataColumn
      Private dcDenom1 As DataColumn
      Private dcFiller01 As DataColumn
      Private dcReddIrap As DataColumn
      Private dcTipoDich As DataColumn
      Private dcTipoDichIrap As DataColumn
      Private dcTipoDichCNM As DataColumn
      Private dcTipoDichSemp770 As DataColumn
      Private dcCorrIntParz770 As DataColumn
      Private dcImpDal As DataColumn
      Private dcImpAl As DataColumn
      Private dcSimulazione As DataColumn
      Private dcPrgTipoDichCNM As DataColumn
      Private dcPrgTipoDichIrap As DataColumn
      Private dcPrgTipoDichRed As DataColumn
      Private dcDatVarOmn As DataColumn
      Private dcOraVarOmn As DataColumn
      Private dcCodAnag As DataColumn
      Private dcNoGestAnag As DataColumn
      Private dcCodComLeg As DataColumn
      Private dcComLeg As DataColumn
      Private dcProLeg As DataColumn
      Private dcIndLeg As DataColumn
      Private dcCapLeg As DataColumn
      Private dcPreTel As DataColumn
      Private dcNumTel As DataColumn
      Private dcCodPro1 As DataColumn
      Private dcDesPro1 As DataColumn
      Private dcNumRea1 As DataColumn
      Private dcCapSocEuro As DataColumn
      Private dcNumAzioni As DataColumn
      Private dcSotCapitale As DataColumn
      Private dcCapVersEuro As DataColumn
      Private dcComCamCom As DataColumn
      Private dcNomeTrib As DataColumn
      Private dcQuotaBorsa As DataColumn
      Private dcAlboCooperativo As DataColumn
      Private dcSocDir As DataColumn
      Private dcCodiceAtti As DataColumn
      Private dcDescrAtt As DataColumn
      Private dcDenomCapo As DataColumn
      Private dcCodEst As DataColumn
      Private dcEstero As DataColumn
      Private dcIndicazioneXBRL As DataColumn
      Private dcSocLiquida As DataColumn
      Private dcSocUnico As DataColumn
      Private dcFiller02 As DataColumn
      Private dcFiller03 As DataColumn
      Private dcFiller04 As DataColumn
      Private dcFiller05 As DataColumn
      Private dcFiller06 As DataColumn
      Private dcFiller07 As DataColumn
      Private dcFiller08 As DataColumn
      Private dcFiller09 As DataColumn
      Private dcFiller10 As DataColumn
      Private dcFiller11 As DataColumn
      Private dcFiller12 As DataColumn
      Private dcFiller13 As DataColumn
      Private dcFiller14 As DataColumn
      Private dcEMail As DataColumn
      Private dcNonInviareMail As DataColumn
      Private dcTipoAmm As DataColumn
      Private dcDatVarAmm As DataColumn
      Private dcOraVarAmm As DataColumn
      Private dcCognAmm As DataColumn
      Private dcNomeAmm As DataColumn
      Private dcCodAnaAmm As DataColumn
      Private dcCognLiq As DataColumn
      Private dcNomeLiq As DataColumn
      Private dcCodAnaLiq As DataColumn
      Private dcCognPres As DataColumn
      Private dcNomePres As DataColumn
      Private dcFirmaDocPDFPres As DataColumn
      Private dcCodAnaPres As DataColumn
      Private dcCognAmmiDel As DataColumn
      Private dcNomeAmmiDel As DataColumn
      Private dcFirmaDocPDFAmmiDel As DataColumn
      Private dcCodAnaAmmiDel As DataColumn
      Private dcCognAmmiDis As DataColumn
      Private dcNomeAmmiDis As DataColumn
      Private dcCodAnaAmmiDis As DataColumn
      ''' <summary>
      ''' AmmiCon1 to AmmiCon5 are five fixed slots that share one field set. Cogn, Nome,
      ''' FirmaDocPDF0n and CodAna are declared here, and the DatNas, CodCom, Com, residence and
      ''' contact fields come further down. Adding or removing a slot means adding or removing
      ''' every one of those fields, or the slots stop lining up.
      ''' </summary>
      Private dcCognAmmiCon1 As DataColumn
      Private dcNomeAmmiCon1 As DataColumn
      Private dcFirmaDocPDF01 As DataColumn
      Private dcCodAnaAmmiCon1 As DataColumn
      Private dcCognAmmiCon2 As DataColumn
      Private dcNomeAmmiCon2 As DataColumn
      Private dcFirmaDocPDF02 As DataColumn
      Private dcCodAnaAmmiCon2 As DataColumn
      Private dcCognAmmiCon3 As DataColumn
      Private dcNomeAmmiCon3 As DataColumn
      Private dcFirmaDocPDF03 As DataColumn
      Private dcCodAnaAmmiCon3 As DataColumn
      Private dcCognAmmiCon4 As DataColumn
      Private dcNomeAmmiCon4 As DataColumn
      Private dcFirmaDocPDF04 As DataColumn
      Private dcCodAnaAmmiCon4 As DataColumn
      Private dcCognAmmiCon5 As DataColumn
      Private dcNomeAmmiCon5 As DataColumn
      Private dcFirmaDocPDF05 As DataColumn
      Private dcCodAnaAmmiCon5 As DataColumn
      Private dcCognPresDual As DataColumn
      Private dcNomePresDual As DataColumn
      Private dcCodAnaPresDual As DataColumn
      Private dcCognColl As DataColumn
      Private dcNomeColl As DataColumn
      Private dcCodAnaColl As DataColumn
      Private dcCognPresComi As DataColumn
      Private dcNomePresComi As DataColumn
      Private dcCodAnaPresComi As DataColumn
      Private dcCognPresCons As DataColumn
      Private dcNomePresCons As DataColumn
      Private dcCodAnaPresCons As DataColumn
      Private dcRevisoCognome As DataColumn
      Private dcRevisoNome As DataColumn
      Private dcCodAnaRev As DataColumn
      Private dcSegreCognome As DataColumn
      Private dcSegreNome As DataColumn
      Private dcModalita As DataColumn
      Private dcCodUfficio As DataColumn
      Private dcSubCodUfficio As DataColumn
      Private dcDesUfficio As DataColumn
      Private dcCodPro2 As DataColumn
      Private dcDesPro2 As DataColumn
      Private dcNumRea2 As DataColumn
      Private dcAutorizzazione As DataColumn
      Private dcDataSottAll As DataColumn
      Private dcCodComSottAll As DataColumn
      Private dcComSottAll As DataColumn
      Private dcDataRegVerb As DataColumn
      Private dcNumRegVerb As DataColumn
      Private dcCodicePratica As DataColumn
      Private dcPagineNI As DataColumn
      Private dcCognPresDir As DataColumn
      Private dcNomePresDir As DataColumn
      Private dcProfCognome As DataColumn
      Private dcProfNome As DataColumn
      Private dcProfCF As DataColumn
      Private dcProfQualifica As DataColumn
      Private dcNumeroAlbo As DataColumn
      Private dcSiglaProvincia As DataColumn
      Private dcDesProvincia As DataColumn
      Private dcCognPresDel As DataColumn
      Private dcNomePresDel As DataColumn
      Private dcConformitaDesNI As DataColumn
      Private dcDichConfCod As DataColumn
      Private dcDichConfNPag As DataColumn
      Private dcConformitaDesVA As DataColumn
      Private dcConformitaDesAA As DataColumn
      Private dcConformitaDesAI As DataColumn
      Private dcConformitaDesXX As DataColumn
      Private dcDenGruppoSoc As DataColumn
      Private dcFiller15 As DataColumn
      Private dcFiller16 As DataColumn
      Private dcFiller17 As DataColumn
      Private dcFiller18 As DataColumn
      Private dcFiller19 As DataColumn
      Private dcFiller20 As DataColumn
      Private dcFiller21 As DataColumn
      Private dcEscludi_NI As DataColumn
      Private dcEscludi_VA As DataColumn
      Private dcEscludi_VP As DataColumn
      Private dcEscludi_AA As DataColumn
      Private dcEscludi_AI As DataColumn
      Private dcDataApproBil As DataColumn
      Private dcQualifica As DataColumn
      Private dcFiller22 As DataColumn
      Private dcCodiceValuta As DataColumn
      ''' <summary>
      ''' ColleLiqui1 to ColleLiqui5 follow the same fixed five-slot pattern. Their signature
      ''' fields are not next to them but are declared a little further down as FirmaPDFLiqui01
      ''' to FirmaPDFLiqui05.
      ''' </summary>
      Private dcCognColleLiqui1 As DataColumn
      Private dcNomeColleLiqui1 As DataColumn
      Private dcCodAnaColleLiqui1 As DataColumn
      Private dcCognColleLiqui2 As DataColumn
      Private dcNomeColleLiqui2 As DataColumn
      Private dcCodAnaColleLiqui2 As DataColumn
      Private dcCognColleLiqui3 As DataColumn
      Private dcNomeColleLiqui3 As DataColumn
      Private dcCodAnaColleLiqui3 As DataColumn
      Private dcCognColleLiqui4 As DataColumn
      Private dcNomeColleLiqui4 As DataColumn
      Private dcCodAnaColleLiqui4 As DataColumn
      Private dcCognColleLiqui5 As DataColumn
      Private dcNomeColleLiqui5 As DataColumn
      Private dcCodAnaColleLiqui5 As DataColumn
      Private dcAziendaDiProva As DataColumn
      Private dcFirmaPDFLiqui01 As DataColumn
      Private dcFirmaPDFLiqui02 As DataColumn
      Private dcFirmaPDFLiqui03 As DataColumn
      Private dcFirmaPDFLiqui04 As DataColumn
      Private dcFirmaPDFLiqui05 As DataColumn
      Private dcDichConfVANPag As DataColumn
      Private dcDichConfXXNPag As DataColumn
      Private dcDichConfAANPag As DataColumn
      ''' <summary>
      ''' Var_Data, Var_Ora and Var_SiglaOp are separate columns from the DatVar/OraVar,
      ''' DatVarOmn/OraVarOmn and DatVarAmm/OraVarAmm pairs. Setting any one of them leaves the
      ''' others unchanged.
      ''' </summary>
      Private dcVar_Data As DataColumn
      Private dcVar_Ora As DataColumn
      Private dcVar_SiglaOp As DataColumn
      Private dcID_Posizione As DataColumn
      Private dcProfCodAnaInt As DataColumn
      Private dcDatNasAmm As DataColumn
      Private dcCodComAmm As DataColumn
      Private dcComAmm As DataColumn
      Private dcDatNasLiq As DataColumn
      Private dcCodComLiq As DataColumn
      Private dcComLiq As DataColumn
      ''' <summary>
      ''' DatNas, CodCom and Com come in groups of three, one group per person slot. The slots
      ''' appear in the same order as the name fields above. The spellings are not uniform:
      ''' DatNasPre goes with CodComPres, and DatNasAmmDel goes with CodComAmmDel next to the
      ''' AmmiDel fields elsewhere. Search for both spellings when changing a slot.
      ''' </summary>
      Private dcDatNasColleLiqui1 As DataColumn
      Private dcCodComColleLiqui1 As DataColumn
      Private dcComColleLiqui1 As DataColumn
      Private dcDatNasColleLiqui2 As DataColumn
      Private dcCodComColleLiqui2 As DataColumn
      Private dcComColleLiqui2 As DataColumn
      Private dcDatNasColleLiqui3 As DataColumn
      Private dcCodComColleLiqui3 As DataColumn
      Private dcComColleLiqui3 As DataColumn
      Private dcDatNasColleLiqui4 As DataColumn
      Private dcCodComColleLiqui4 As DataColumn
      Private dcComColleLiqui4 As DataColumn
      Private dcDatNasColleLiqui5 As DataColumn
      Private dcCodComColleLiqui5 As DataColumn
      Private dcComColleLiqui5 As DataColumn
      Private dcDatNasPre As DataColumn
      Private dcCodComPres As DataColumn
      Private dcComPres As DataColumn
      Private dcDatNasAmmDel As DataColumn
      Private dcCodComAmmDel As DataColumn
      Private dcComAmmDel As DataColumn
      Private dcDatNasAmmiDis As DataColumn
      Private dcCodComAmmiDis As DataColumn
      Private dcComAmmiDis As DataColumn
      Private dcDatNasAmmiCon1 As DataColumn
      Private dcCodComAmmiCon1 As DataColumn
      Private dcComAmmiCon1 As DataColumn
      Private dcDatNasAmmiCon2 As DataColumn
      Private dcCodComAmmiCon2 As DataColumn
      Private dcComAmmiCon2 As DataColumn
      Private dcDatNasAmmiCon3 As DataColumn
      Private dcCodComAmmiCon3 As DataColumn
      Private dcComAmmiCon3 As DataColumn
      Private dcDatNasAmmiCon4 As DataColumn
      Private dcCodComAmmiCon4 As DataColumn
      Private dcComAmmiCon4 As DataColumn
      Private dcDatNasAmmiCon5 As DataColumn
      Private dcCodComAmmiCon5 As DataColumn
      Private dcComAmmiCon5 As DataColumn
      Private dcDatNasPresDir As DataColumn
      Private dcCodComPresDir As DataColumn
      Private dcComPresDir As DataColumn
      Private dcDatNasPresDual As DataColumn
      Private dcCodComPresDual As DataColumn
      Private dcComPresDual As DataColumn
      Private dcProfCodComFis As DataColumn
      Private dcProfComFis As DataColumn
      Private dcProfProFis As DataColumn
      Private dcProfIndFis As DataColumn
      Private dcProfCapFis As DataColumn
      Private dcProfPreTel As DataColumn
      Private dcProfNumTel As DataColumn
      Private dcProfEMail As DataColumn
      Private dcSys_Identity As DataColumn
      Private dcTelefono As DataColumn
      Private dcProfTelefono As DataColumn
      ''' <summary>
      ''' Each person slot gets eight fields here, from CodFis through EMail. PresDel has this
      ''' block but no DatNas/CodCom/Com group above. PresDual has that group but no block here.
      ''' Code that loops over all slots has to allow for both gaps.
      ''' </summary>
      Private dcCodFisAmm As DataColumn
      Private dcCodComResAmm As DataColumn
      Private dcComResAmm As DataColumn
      Private dcPrResAmm As DataColumn
      Private dcCapResAmm As DataColumn
      Private dcIndResAmm As DataColumn
      Private dcTelefonoAmm As DataColumn
      Private dcEMailAmm As DataColumn
      Private dcCodFisLiq As DataColumn
      Private dcCodComResLiq As DataColumn
      Private dcComResLiq As DataColumn
      Private dcPrResLiq As DataColumn
      Private dcCapResLiq As DataColumn
      Private dcIndResLiq As DataColumn
      Private dcTelefonoLiq As DataColumn
      Private dcEMailLiq As DataColumn
      Private dcCodFisColleLiqui1 As DataColumn
      Private dcCodComResColleLiqui1 As DataColumn
      Private dcComResColleLiqui1 As DataColumn
      Private dcPrResColleLiqui1 As DataColumn
      Private dcCapResColleLiqui1 As DataColumn
      Private dcIndResColleLiqui1 As DataColumn
      Private dcTelefonoColleLiqui1 As DataColumn
      Private dcEMailColleLiqui1 As DataColumn
      Private dcCodFisColleLiqui2 As DataColumn
      Private dcCodComResColleLiqui2 As DataColumn
      Private dcComResColleLiqui2 As DataColumn
      Private dcPrResColleLiqui2 As DataColumn
      Private dcCapResColleLiqui2 As DataColumn
      Private dcIndResColleLiqui2 As DataColumn
      Private dcTelefonoColleLiqui2 As DataColumn
      Private dcEMailColleLiqui2 As DataColumn
      Private dcCodFisColleLiqui3 As DataColumn
      Private dcCodComResColleLiqui3 As DataColumn
      Private dcComResColleLiqui3 As DataColumn
      Private dcPrResColleLiqui3 As DataColumn
      Private dcCapResColleLiqui3 As DataColumn
      Private dcIndResColleLiqui3 As DataColumn
      Private dcTelefonoColleLiqui3 As DataColumn
      Private dcEMailColleLiqui3 As DataColumn
      Private dcCodFisColleLiqui4 As DataColumn
      Private dcCodComResColleLiqui4 As DataColumn
      Private dcComResColleLiqui4 As DataColumn
      Private dcPrResColleLiqui4 As DataColumn
      Private dcCapResColleLiqui4 As DataColumn
      Private dcIndResColleLiqui4 As DataColumn
      Private dcTelefonoColleLiqui4 As DataColumn
      Private dcEMailColleLiqui4 As DataColumn
      Private dcCodFisColleLiqui5 As DataColumn
      Private dcCodComResColleLiqui5 As DataColumn
      Private dcComResColleLiqui5 As DataColumn
      Private dcPrResColleLiqui5 As DataColumn
      Private dcCapResColleLiqui5 As DataColumn
      Private dcIndResColleLiqui5 As DataColumn
      Private dcTelefonoColleLiqui5 As DataColumn
      Private dcEMailColleLiqui5 As DataColumn
      Private dcCodFisPres As DataColumn
      Private dcCodComResPres As DataColumn
      Private dcComResPres As DataColumn
      Private dcPrResPres As DataColumn
      Private dcCapResPres As DataColumn
      Private dcIndResPres As DataColumn
      Private dcTelefonoPres As DataColumn
      Private dcEMailPres As DataColumn
      Private dcCodFisAmmiDel As DataColumn
      Private dcCodComResAmmiDel As DataColumn
      Private dcComResAmmiDel As DataColumn
      Private dcPrResAmmiDel As DataColumn
      Private dcCapResAmmiDel As DataColumn
      Private dcIndResAmmiDel As DataColumn
      Private dcTelefonoAmmiDel As DataColumn
      Private dcEMailAmmiDel As DataColumn
      Private dcCodFisAmmiDis As DataColumn
      Private dcCodComResAmmiDis As DataColumn
      Private dcComResAmmiDis As DataColumn
      Private dcPrResAmmiDis As DataColumn
      Private dcCapResAmmiDis As DataColumn
      Private dcIndResAmmiDis As DataColumn
      Private dcTelefonoAmmiDis As DataColumn
      Private dcEMailAmmiDis As DataColumn
      Private dcCodFisAmmiCon1 As DataColumn
      Private dcCodComResAmmiCon1 As DataColumn
      Private dcComResAmmiCon1 As DataColumn
      Private dcPrResAmmiCon1 As DataColumn
      Private dcCapResAmmiCon1 As DataColumn
      Private dcIndResAmmiCon1 As DataColumn
      Private dcTelefonoAmmiCon1 As DataColumn
      Private dcEMailAmmiCon1 As DataColumn
      Private dcCodFisAmmiCon2 As DataColumn
      Private dcCodComResAmmiCon2 As DataColumn
      Private dcComResAmmiCon2 As DataColumn
      Private dcPrResAmmiCon2 As DataColumn
      Private dcCapResAmmiCon2 As DataColumn
      Private dcIndResAmmiCon2 As DataColumn
      Private dcTelefonoAmmiCon2 As DataColumn
      Private dcEMailAmmiCon2 As DataColumn
      Private dcCodFisAmmiCon3 As DataColumn
      Private dcCodComResAmmiCon3 As DataColumn
      Private dcComResAmmiCon3 As DataColumn
      Private dcPrResAmmiCon3 As DataColumn
      Private dcCapResAmmiCon3 As DataColumn
      Private dcIndResAmmiCon3 As DataColumn
      Private dcTelefonoAmmiCon3 As DataColumn
      Private dcEMailAmmiCon3 As DataColumn
      Private dcCodFisAmmiCon4 As DataColumn
      Private dcCodComResAmmiCon4 As DataColumn
      Private dcComResAmmiCon4 As DataColumn
      Private dcPrResAmmiCon4 As DataColumn
      Private dcCapResAmmiCon4 As DataColumn
      Private dcIndResAmmiCon4 As DataColumn
      Private dcTelefonoAmmiCon4 As DataColumn
      Private dcEMailAmmiCon4 As DataColumn
      Private dcCodFisAmmiCon5 As DataColumn
      Private dcCodComResAmmiCon5 As DataColumn
      Private dcComResAmmiCon5 As DataColumn
      Private dcPrResAmmiCon5 As DataColumn
      Private dcCapResAmmiCon5 As DataColumn
      Private dcIndResAmmiCon5 As DataColumn
      Private dcTelefonoAmmiCon5 As DataColumn
      Private dcEMailAmmiCon5 As DataColumn
      Private dcCodFisPresDir As DataColumn
      Private dcCodComResPresDir As DataColumn
      Private dcComResPresDir As DataColumn
      Private dcPrResPresDir As DataColumn
      Private dcCapResPresDir As DataColumn
      Private dcIndResPresDir As DataColumn
      Private dcTelefonoPresDir As DataColumn
      Private dcEMailPresDir As DataColumn
      Private dcCodFisPresDel As DataColumn
      Private dcCodComResPresDel As DataColumn
      Private dcComResPresDel As DataColumn
      Private dcPrResPresDel As DataColumn
      Private dcCapResPresDel As DataColumn
      Private dcIndResPresDel As DataColumn
      Private dcTelefonoPresDel As DataColumn
      Private dcEMailPresDel As DataColumn
      Private dcInsManProf As DataColumn
      Private dcDataUltimoPeriodo As DataColumn

      ''' <summary>
      ''' Builds the empty table under the name BIL_001. InitClass runs first, and the binding
      ''' settings come after it. Only code in the same assembly can call this constructor.
      ''' </summary>
      Friend Sub New()
         MyBase.New("BIL_001")
         Me.InitClass()

         ' These assignments run after InitClass, so they replace any value InitClass may give
         ' the same properties. Together they fix the database, the schema and the table's
         ' place in the update order. The other constructor repeats the same values, and the
         ' two must be changed together.
         Me.NomeDatabase = "BNSTUDIO"
         Me.YearForDbUnico = "0000"
         Me.Schema = ""
         Me.OrdineAggiornamento = 0

         ' This is the same obbedor segment that appears in the namespace
         ' Bridator.obbedor.Base.Serv_Persistenza.
         Me.ProgramNs = "obbedor"

      End Sub
      ''' <summary>
      ''' Builds the table from an existing DataTable. Only bridator TableName is passed to the base
      ''' constructor, so the new table takes that name rather than BIL_001. Unlike the
      ''' parameterless constructor, this one does not call InitClass, so it does not set the
      ''' column fields.
      ''' </summary>
      Friend Sub New(ByVal table As DataTable)
         MyBase.New(table.TableName)

         ' These are the same binding values as in the parameterless constructor. A table built
         ' here has to point to the same database and update order as one built the other way,
         ' so edit both blocks together.
         Me.NomeDatabase = "BNSTUDIO"
         Me.YearForDbUnico = "0000"
         Me.Schema = ""
         Me.OrdineAggiornamento = 0

         Me.ProgramNs = "obbedor"

      End Sub
   End Class
End Class
