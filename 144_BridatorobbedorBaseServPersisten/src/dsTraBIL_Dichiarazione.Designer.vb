Option Explicit On
Option Strict Off
Option Infer On
Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Data

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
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

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtBIL_001 As _BIL_001DataTable
        
        Public Property DatNasColleLiqui5 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasColleLiqui5Column), Me.dtBIL_001.DatNasColleLiqui5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasColleLiqui5Column), value, Me.dtBIL_001.DatNasColleLiqui5Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComColleLiqui5 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComColleLiqui5Column), Me.dtBIL_001.CodComColleLiqui5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComColleLiqui5Column), value, Me.dtBIL_001.CodComColleLiqui5Column.ColumnName)
            End Set
        End Property
        
        Public Property ComColleLiqui5 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComColleLiqui5Column), Me.dtBIL_001.ComColleLiqui5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComColleLiqui5Column), value, Me.dtBIL_001.ComColleLiqui5Column.ColumnName)
            End Set
        End Property
        
        Public Property DatNasPre As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasPreColumn), Me.dtBIL_001.DatNasPreColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasPreColumn), value, Me.dtBIL_001.DatNasPreColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComPresColumn), Me.dtBIL_001.CodComPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComPresColumn), value, Me.dtBIL_001.CodComPresColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComPresColumn), Me.dtBIL_001.ComPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComPresColumn), value, Me.dtBIL_001.ComPresColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatNasAmmDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasAmmDelColumn), Me.dtBIL_001.DatNasAmmDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasAmmDelColumn), value, Me.dtBIL_001.DatNasAmmDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComAmmDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComAmmDelColumn), Me.dtBIL_001.CodComAmmDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComAmmDelColumn), value, Me.dtBIL_001.CodComAmmDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComAmmDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComAmmDelColumn), Me.dtBIL_001.ComAmmDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComAmmDelColumn), value, Me.dtBIL_001.ComAmmDelColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatNasAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasAmmiDisColumn), Me.dtBIL_001.DatNasAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasAmmiDisColumn), value, Me.dtBIL_001.DatNasAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComAmmiDisColumn), Me.dtBIL_001.CodComAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComAmmiDisColumn), value, Me.dtBIL_001.CodComAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComAmmiDisColumn), Me.dtBIL_001.ComAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComAmmiDisColumn), value, Me.dtBIL_001.ComAmmiDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatNasAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon1Column), Me.dtBIL_001.DatNasAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasAmmiCon1Column), value, Me.dtBIL_001.DatNasAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon1Column), Me.dtBIL_001.CodComAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComAmmiCon1Column), value, Me.dtBIL_001.CodComAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property ComAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComAmmiCon1Column), Me.dtBIL_001.ComAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComAmmiCon1Column), value, Me.dtBIL_001.ComAmmiCon1Column.ColumnName)
            End Set
        End Property
        
        Public Property DatNasAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon2Column), Me.dtBIL_001.DatNasAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasAmmiCon2Column), value, Me.dtBIL_001.DatNasAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon2Column), Me.dtBIL_001.CodComAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComAmmiCon2Column), value, Me.dtBIL_001.CodComAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property ComAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComAmmiCon2Column), Me.dtBIL_001.ComAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComAmmiCon2Column), value, Me.dtBIL_001.ComAmmiCon2Column.ColumnName)
            End Set
        End Property
        
        Public Property DatNasAmmiCon3 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon3Column), Me.dtBIL_001.DatNasAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasAmmiCon3Column), value, Me.dtBIL_001.DatNasAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComAmmiCon3 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon3Column), Me.dtBIL_001.CodComAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComAmmiCon3Column), value, Me.dtBIL_001.CodComAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property ComAmmiCon3 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComAmmiCon3Column), Me.dtBIL_001.ComAmmiCon3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComAmmiCon3Column), value, Me.dtBIL_001.ComAmmiCon3Column.ColumnName)
            End Set
        End Property
        
        Public Property DatNasAmmiCon4 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon4Column), Me.dtBIL_001.DatNasAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasAmmiCon4Column), value, Me.dtBIL_001.DatNasAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComAmmiCon4 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon4Column), Me.dtBIL_001.CodComAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComAmmiCon4Column), value, Me.dtBIL_001.CodComAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property ComAmmiCon4 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComAmmiCon4Column), Me.dtBIL_001.ComAmmiCon4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComAmmiCon4Column), value, Me.dtBIL_001.ComAmmiCon4Column.ColumnName)
            End Set
        End Property
        
        Public Property DatNasAmmiCon5 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon5Column), Me.dtBIL_001.DatNasAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasAmmiCon5Column), value, Me.dtBIL_001.DatNasAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property CodComAmmiCon5 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon5Column), Me.dtBIL_001.CodComAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComAmmiCon5Column), value, Me.dtBIL_001.CodComAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property ComAmmiCon5 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComAmmiCon5Column), Me.dtBIL_001.ComAmmiCon5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComAmmiCon5Column), value, Me.dtBIL_001.ComAmmiCon5Column.ColumnName)
            End Set
        End Property
        
        Public Property DatNasPresDir As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasPresDirColumn), Me.dtBIL_001.DatNasPresDirColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasPresDirColumn), value, Me.dtBIL_001.DatNasPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComPresDir As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComPresDirColumn), Me.dtBIL_001.CodComPresDirColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComPresDirColumn), value, Me.dtBIL_001.CodComPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComPresDir As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComPresDirColumn), Me.dtBIL_001.ComPresDirColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComPresDirColumn), value, Me.dtBIL_001.ComPresDirColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatNasPresDual As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DatNasPresDualColumn), Me.dtBIL_001.DatNasPresDualColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.DatNasPresDualColumn), value, Me.dtBIL_001.DatNasPresDualColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComPresDual As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComPresDualColumn), Me.dtBIL_001.CodComPresDualColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.CodComPresDualColumn), value, Me.dtBIL_001.CodComPresDualColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComPresDual As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComPresDualColumn), Me.dtBIL_001.ComPresDualColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ComPresDualColumn), value, Me.dtBIL_001.ComPresDualColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProfCodComFis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ProfCodComFisColumn), Me.dtBIL_001.ProfCodComFisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ProfCodComFisColumn), value, Me.dtBIL_001.ProfCodComFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProfComFis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ProfComFisColumn), Me.dtBIL_001.ProfComFisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_001.ProfComFisColumn), value, Me.dtBIL_001.ProfComFisColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Public ReadOnly Property BIII4RivalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII4Rival
            End Get
        End Property
        
        Public ReadOnly Property BIII4RiclaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII4Ricla
            End Get
        End Property
        
        Public ReadOnly Property BIII4AltreVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII4AltreVar
            End Get
        End Property
        
        Public ReadOnly Property BIII4TotVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII4TotVar
            End Get
        End Property
        
        Public ReadOnly Property BIII4CostoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII4Costo
            End Get
        End Property
        
        Public ReadOnly Property BIII4RivalTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII4RivalTot
            End Get
        End Property
        
        Public ReadOnly Property BIII4SvalTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII4SvalTot
            End Get
        End Property
        
        Public ReadOnly Property CommentoBIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoBIII
            End Get
        End Property
        
        Public ReadOnly Property BIIIIncreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIIIncre
            End Get
        End Property
        
        Public ReadOnly Property BIIIDecreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIIDecre
            End Get
        End Property
        
        Public ReadOnly Property BIIISvalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIISval
            End Get
        End Property
        
        Public ReadOnly Property BIIIRivalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIIRival
            End Get
        End Property
        
        Public ReadOnly Property BIIIRiclaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIIRicla
            End Get
        End Property
        
        Public ReadOnly Property BIIIAltreVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIIAltreVar
            End Get
        End Property
        
        Public ReadOnly Property BIIITotVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIITotVar
            End Get
        End Property
        
        Public ReadOnly Property BIIICostoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIICosto
            End Get
        End Property
        
        Public ReadOnly Property BIIIRivalTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIIRivalTot
            End Get
        End Property
        
        Public ReadOnly Property BIIISvalTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIISvalTot
            End Get
        End Property
        
        Public ReadOnly Property BTotIncreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotIncre
            End Get
        End Property
        
        Public ReadOnly Property BTotDecreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotDecre
            End Get
        End Property
        
        Public ReadOnly Property BTotAmmoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotAmmo
            End Get
        End Property
        
        Public ReadOnly Property BTotSvalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotSval
            End Get
        End Property
        
        Public ReadOnly Property BTotRivalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotRival
            End Get
        End Property
        
        Public ReadOnly Property BTotRiclaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotRicla
            End Get
        End Property
        
        Public ReadOnly Property BTotAltreVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotAltreVar
            End Get
        End Property
        
        Public ReadOnly Property BTotTotVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotTotVar
            End Get
        End Property
        
        Public ReadOnly Property BTotCostoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotCosto
            End Get
        End Property
        
        Public ReadOnly Property BTotRivalTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotRivalTot
            End Get
        End Property
        
        Public ReadOnly Property BTotSvalTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotSvalTot
            End Get
        End Property
        
        Public ReadOnly Property BTotAmmoTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBTotAmmoTot
            End Get
        End Property
        
        Public ReadOnly Property CommentoMovImmoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoMovImmo
            End Get
        End Property
        
        Public ReadOnly Property CommentoImmoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoImmo
            End Get
        End Property
        
        Public ReadOnly Property IntroBIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroBIII2
            End Get
        End Property
        
        Public ReadOnly Property BIII2aColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2a
            End Get
        End Property
        
        Public ReadOnly Property BIII2aVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2aVar
            End Get
        End Property
        
        Public ReadOnly Property BIII2aEntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2aEntro
            End Get
        End Property
        
        Public ReadOnly Property BIII2aOltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2aOltre
            End Get
        End Property
        
        Public ReadOnly Property BIII2aOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2aOltre5
            End Get
        End Property
        
        Public ReadOnly Property BIII2bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2b
            End Get
        End Property
        
        Public ReadOnly Property BIII2bVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2bVar
            End Get
        End Property
        
        Public ReadOnly Property BIII2bEntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2bEntro
            End Get
        End Property
        
        Public ReadOnly Property BIII2bOltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2bOltre
            End Get
        End Property
        
        Public ReadOnly Property BIII2bOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2bOltre5
            End Get
        End Property
        
        Public ReadOnly Property BIII2cColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2c
            End Get
        End Property
        
        Public ReadOnly Property BIII2cVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2cVar
            End Get
        End Property
        
        Public ReadOnly Property BIII2cEntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2cEntro
            End Get
        End Property
        
        Public ReadOnly Property BIII2cOltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2cOltre
            End Get
        End Property
        
        Public ReadOnly Property BIII2cOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2cOltre5
            End Get
        End Property
        
        Public ReadOnly Property BIII2dColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2d
            End Get
        End Property
        
        Public ReadOnly Property BIII2dVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dVar
            End Get
        End Property
        
        Public ReadOnly Property BIII2dEntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dEntro
            End Get
        End Property
        
        Public ReadOnly Property BIII2dOltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dOltre
            End Get
        End Property
        
        Public ReadOnly Property BIII2dOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dOltre5
            End Get
        End Property
        
        Public ReadOnly Property BIII2dbisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dbis
            End Get
        End Property
        
        Public ReadOnly Property BIII2dbisVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dbisVar
            End Get
        End Property
        
        Public ReadOnly Property BIII2dbisEntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dbisEntro
            End Get
        End Property
        
        Public ReadOnly Property BIII2dbisOltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dbisOltre
            End Get
        End Property
        
        Public ReadOnly Property BIII2dbisOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2dbisOltre5
            End Get
        End Property
        
        Public ReadOnly Property BIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2
            End Get
        End Property
        
        Public ReadOnly Property BIII2VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2Var
            End Get
        End Property
        
        Public ReadOnly Property BIII2EntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2Entro
            End Get
        End Property
        
        Public ReadOnly Property BIII2OltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2Oltre
            End Get
        End Property
        
        Public ReadOnly Property BIII2Oltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIII2Oltre5
            End Get
        End Property
        
        Public ReadOnly Property ValIniFndSvalBIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcValIniFndSvalBIII2
            End Get
        End Property
        
        Public ReadOnly Property CalcValIniFSvalBIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcValIniFSvalBIII2
            End Get
        End Property
        
        Public ReadOnly Property IncludiFndSvalBIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiFndSvalBIII2
            End Get
        End Property
        
        Public ReadOnly Property IncreFndSvalBIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncreFndSvalBIII2
            End Get
        End Property
        
        Public ReadOnly Property DecreFndSvalBIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDecreFndSvalBIII2
            End Get
        End Property
        
        Public ReadOnly Property ValFinFndSvalBIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcValFinFndSvalBIII2
            End Get
        End Property
        
        Public ReadOnly Property CommentoBIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoBIII2
            End Get
        End Property
        
        Public ReadOnly Property IntroPartContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroPartContr
            End Get
        End Property
        
        Public ReadOnly Property TotPartContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPartContr
            End Get
        End Property
        
        Public ReadOnly Property CommentoPartContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoPartContr
            End Get
        End Property
        
        Public ReadOnly Property IntroPartCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroPartColl
            End Get
        End Property
        
        Public ReadOnly Property TotPartCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPartColl
            End Get
        End Property
        
        Public ReadOnly Property CommentoPartCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoPartColl
            End Get
        End Property
        
        Public ReadOnly Property IntroCreImmGeoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCreImmGeo
            End Get
        End Property
        
        Public ReadOnly Property CommentoCreImmGeoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCreImmGeo
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII2aColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_BIII2a
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII2bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_BIII2b
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII2cColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_BIII2c
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII2dColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_BIII2d
            End Get
        End Property
        
        Public ReadOnly Property Q_BIII2dbisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_BIII2dbis
            End Get
        End Property
        
        Public ReadOnly Property IntroCreRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCreRetro
            End Get
        End Property
        
        Public ReadOnly Property CreRetroContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreRetroContr
            End Get
        End Property
        
        Public ReadOnly Property CreRetroCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreRetroColl
            End Get
        End Property
        
        Public ReadOnly Property CreRetroCrantiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreRetroCranti
            End Get
        End Property
        
        Public ReadOnly Property CreRetroControlloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreRetroControllo
            End Get
        End Property
        
        Public ReadOnly Property CreRetroAltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreRetroAltri
            End Get
        End Property
        
        Public ReadOnly Property CreRetroTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreRetroTot
            End Get
        End Property
        
        Public ReadOnly Property CommentoCreRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCreRetro
            End Get
        End Property
        
        Public ReadOnly Property IntroValImmoFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroValImmoFin
            End Get
        End Property
        
        Public ReadOnly Property PartContrValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartContrValCont
            End Get
        End Property
        
        Public ReadOnly Property PartContrFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartContrFair
            End Get
        End Property
        
        Public ReadOnly Property PartSottoValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartSottoValCont
            End Get
        End Property
        
        Public ReadOnly Property PartSottoFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartSottoFair
            End Get
        End Property
        
        Public ReadOnly Property PartAltreValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartAltreValCont
            End Get
        End Property
        
        Public ReadOnly Property PartAltreFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartAltreFair
            End Get
        End Property
        
        Public ReadOnly Property CreContrValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreContrValCont
            End Get
        End Property
        
        Public ReadOnly Property CreContrFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreContrFair
            End Get
        End Property
        
        Public ReadOnly Property CreCollValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreCollValCont
            End Get
        End Property
        
        Public ReadOnly Property CreCollFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreCollFair
            End Get
        End Property
        
        Public ReadOnly Property CreCantiValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreCantiValCont
            End Get
        End Property
        
        Public ReadOnly Property CreCantiFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreCantiFair
            End Get
        End Property
        
        Public ReadOnly Property CreAltriValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreAltriValCont
            End Get
        End Property
        
        Public ReadOnly Property CreAltriFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreAltriFair
            End Get
        End Property
        
        Public ReadOnly Property CreSottoValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreSottoValCont
            End Get
        End Property
        
        Public ReadOnly Property CreSottoFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreSottoFair
            End Get
        End Property
        
        Public ReadOnly Property AlTitoliValContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAlTitoliValCont
            End Get
        End Property
        
        Public ReadOnly Property AlTitoliFairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAlTitoliFair
            End Get
        End Property
        
        Public ReadOnly Property CommentoValImmoFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoValImmoFin
            End Get
        End Property
        
        Public ReadOnly Property CommentoImmoFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoImmoFin
            End Get
        End Property
        
        Public ReadOnly Property IntroCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroC
            End Get
        End Property
        
        Public ReadOnly Property IntroCIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCI
            End Get
        End Property
        
        Public ReadOnly Property CI1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI1
            End Get
        End Property
        
        Public ReadOnly Property CI1VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI1Var
            End Get
        End Property
        
        Public ReadOnly Property CI2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI2
            End Get
        End Property
        
        Public ReadOnly Property CI2VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI2Var
            End Get
        End Property
        
        Public ReadOnly Property CI3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI3
            End Get
        End Property
        
        Public ReadOnly Property CI3VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI3Var
            End Get
        End Property
        
        Public ReadOnly Property CI4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI4
            End Get
        End Property
        
        Public ReadOnly Property CI4VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI4Var
            End Get
        End Property
        
        Public ReadOnly Property CI5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI5
            End Get
        End Property
        
        Public ReadOnly Property CI5VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI5Var
            End Get
        End Property
        
        Public ReadOnly Property CIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCI
            End Get
        End Property
        
        Public ReadOnly Property CIVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIVar
            End Get
        End Property
        
        Public ReadOnly Property CommentoCIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCI
            End Get
        End Property
        
        Public ReadOnly Property IntroCIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCII
            End Get
        End Property
        
        Public ReadOnly Property IntroCIIVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCIIVar
            End Get
        End Property
        
        Public ReadOnly Property CII1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII1
            End Get
        End Property
        
        Public ReadOnly Property CII1VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII1Var
            End Get
        End Property
        
        Public ReadOnly Property CII1EntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII1Entro
            End Get
        End Property
        
        Public ReadOnly Property CII1OltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII1Oltre
            End Get
        End Property
        
        Public ReadOnly Property CII1Oltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII1Oltre5
            End Get
        End Property
        
        Public ReadOnly Property CII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII2
            End Get
        End Property
        
        Public ReadOnly Property CII2VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII2Var
            End Get
        End Property
        
        Public ReadOnly Property CII2EntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII2Entro
            End Get
        End Property
        
        Public ReadOnly Property CII2OltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII2Oltre
            End Get
        End Property
        
        Public ReadOnly Property CII2Oltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII2Oltre5
            End Get
        End Property
        
        Public ReadOnly Property CII3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII3
            End Get
        End Property
        
        Public ReadOnly Property CII3VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII3Var
            End Get
        End Property
        
        Public ReadOnly Property CII3EntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII3Entro
            End Get
        End Property
        
        Public ReadOnly Property CII3OltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII3Oltre
            End Get
        End Property
        
        Public ReadOnly Property CII3Oltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII3Oltre5
            End Get
        End Property
        
        Public ReadOnly Property CII4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII4
            End Get
        End Property
        
        Public ReadOnly Property CII4VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII4Var
            End Get
        End Property
        
        Public ReadOnly Property CII4EntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII4Entro
            End Get
        End Property
        
        Public ReadOnly Property CII4OltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII4Oltre
            End Get
        End Property
        
        Public ReadOnly Property CII4Oltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII4Oltre5
            End Get
        End Property
        
        Public ReadOnly Property CII5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5
            End Get
        End Property
        
        Public ReadOnly Property CII5VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5Var
            End Get
        End Property
        
        Public ReadOnly Property CII5EntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5Entro
            End Get
        End Property
        
        Public ReadOnly Property CII5OltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5Oltre
            End Get
        End Property
        
        Public ReadOnly Property CII5Oltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5Oltre5
            End Get
        End Property
        
        Public ReadOnly Property CII5bisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5bis
            End Get
        End Property
        
        Public ReadOnly Property CII5bisVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5bisVar
            End Get
        End Property
        
        Public ReadOnly Property CII5bisEntroContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5bisEntroCont
            End Get
        End Property
        
        Public ReadOnly Property CII5bisEntroImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5bisEntroImp
            End Get
        End Property
        
        Public ReadOnly Property CII5bisEntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5bisEntro
            End Get
        End Property
        
        Public ReadOnly Property CII5bisOltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5bisOltre
            End Get
        End Property
        
        Public ReadOnly Property CII5bisOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5bisOltre5
            End Get
        End Property
        
        Public ReadOnly Property CII5terColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5ter
            End Get
        End Property
        
        Public ReadOnly Property CII5terVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5terVar
            End Get
        End Property
        
        Public ReadOnly Property FILLER01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFILLER01
            End Get
        End Property
        
        Public ReadOnly Property FILLER02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFILLER02
            End Get
        End Property
        
        Public ReadOnly Property FILLER03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFILLER03
            End Get
        End Property
        
        Public ReadOnly Property CII5quaterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5quater
            End Get
        End Property
        
        Public ReadOnly Property CII5quaterVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5quaterVar
            End Get
        End Property
        
        Public ReadOnly Property CII5quaterEntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5quaterEntro
            End Get
        End Property
        
        Public ReadOnly Property CII5quaterOltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5quaterOltre
            End Get
        End Property
        
        Public ReadOnly Property CII5quaterOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5quaterOltre5
            End Get
        End Property
        
        Public ReadOnly Property CIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII
            End Get
        End Property
        
        Public ReadOnly Property CIIVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIIVar
            End Get
        End Property
        
        Public ReadOnly Property CIIEntroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIIEntro
            End Get
        End Property
        
        Public ReadOnly Property CIIOltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIIOltre
            End Get
        End Property
        
        Public ReadOnly Property CIIOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIIOltre5
            End Get
        End Property
        
        Public ReadOnly Property ValIniFndSvalCIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcValIniFndSvalCII
            End Get
        End Property
        
        Public ReadOnly Property CalcValIniFSvalCIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcValIniFSvalCII
            End Get
        End Property
        
        Public ReadOnly Property IncludiFndSvalCIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiFndSvalCII
            End Get
        End Property
        
        Public ReadOnly Property IncreFndSvalCIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncreFndSvalCII
            End Get
        End Property
        
        Public ReadOnly Property DecreFndSvalCIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDecreFndSvalCII
            End Get
        End Property
        
        Public ReadOnly Property ValFinFndSvalCIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcValFinFndSvalCII
            End Get
        End Property
        
        Public ReadOnly Property CommentoCIIVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCIIVar
            End Get
        End Property
        
        Public ReadOnly Property IntroCIIGeoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCIIGeo
            End Get
        End Property
        
        Public ReadOnly Property CommentoCIIGeoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCIIGeo
            End Get
        End Property
        
        Public ReadOnly Property Q_CII1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CII1
            End Get
        End Property
        
        Public ReadOnly Property Q_CII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CII2
            End Get
        End Property
        
        Public ReadOnly Property Q_CII3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CII3
            End Get
        End Property
        
        Public ReadOnly Property Q_CII4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CII4
            End Get
        End Property
        
        Public ReadOnly Property Q_CII5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CII5
            End Get
        End Property
        
        Public ReadOnly Property Q_CII5bisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CII5bis
            End Get
        End Property
        
        Public ReadOnly Property Q_CII5terColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CII5ter
            End Get
        End Property
        
        Public ReadOnly Property Q_CII5quaterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CII5quater
            End Get
        End Property
        
        Public ReadOnly Property IntroCIIRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCIIRetro
            End Get
        End Property
        
        Public ReadOnly Property CII1RetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII1Retro
            End Get
        End Property
        
        Public ReadOnly Property CII2RetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII2Retro
            End Get
        End Property
        
        Public ReadOnly Property CII3RetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII3Retro
            End Get
        End Property
        
        Public ReadOnly Property CII4RetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII4Retro
            End Get
        End Property
        
        Public ReadOnly Property CII5RetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5Retro
            End Get
        End Property
        
        Public ReadOnly Property CII5quaterRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCII5quaterRetro
            End Get
        End Property
        
        Public ReadOnly Property CIIRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIIRetro
            End Get
        End Property
        
        Public ReadOnly Property CommentoCIIRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCIIRetro
            End Get
        End Property
        
        Public ReadOnly Property CommentoCIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCII
            End Get
        End Property
        
        Public ReadOnly Property IntroCIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCIII
            End Get
        End Property
        
        Public ReadOnly Property CIII1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII1
            End Get
        End Property
        
        Public ReadOnly Property CIII1VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII1Var
            End Get
        End Property
        
        Public ReadOnly Property CIII2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII2
            End Get
        End Property
        
        Public ReadOnly Property CIII2VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII2Var
            End Get
        End Property
        
        Public ReadOnly Property CIII3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII3
            End Get
        End Property
        
        Public ReadOnly Property CIII3VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII3Var
            End Get
        End Property
        
        Public ReadOnly Property CIII3bisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII3bis
            End Get
        End Property
        
        Public ReadOnly Property CIII3bisVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII3bisVar
            End Get
        End Property
        
        Public ReadOnly Property CIII4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII4
            End Get
        End Property
        
        Public ReadOnly Property CIII4VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII4Var
            End Get
        End Property
        
        Public ReadOnly Property CIII5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII5
            End Get
        End Property
        
        Public ReadOnly Property CIII5VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII5Var
            End Get
        End Property
        
        Public ReadOnly Property CIII6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII6
            End Get
        End Property
        
        Public ReadOnly Property CIII6VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII6Var
            End Get
        End Property
        
        Public ReadOnly Property CIII7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII7
            End Get
        End Property
        
        Public ReadOnly Property CIII7VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII7Var
            End Get
        End Property
        
        Public ReadOnly Property CIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIII
            End Get
        End Property
        
        Public ReadOnly Property CIIIVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIIIVar
            End Get
        End Property
        
        Public ReadOnly Property CommentoCIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCIII
            End Get
        End Property
        
        Public ReadOnly Property IntroPartContrACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroPartContrAC
            End Get
        End Property
        
        Public ReadOnly Property TotPartContrACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPartContrAC
            End Get
        End Property
        
        Public ReadOnly Property CommentoPartContrACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoPartContrAC
            End Get
        End Property
        
        Public ReadOnly Property IntroPartCollACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroPartCollAC
            End Get
        End Property
        
        Public ReadOnly Property TotPartCollACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPartCollAC
            End Get
        End Property
        
        Public ReadOnly Property CommentoPartCollACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoPartCollAC
            End Get
        End Property
        
        Public ReadOnly Property IntroCIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroCIV
            End Get
        End Property
        
        Public ReadOnly Property CIV1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIV1
            End Get
        End Property
        
        Public ReadOnly Property CIV1VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIV1Var
            End Get
        End Property
        
        Public ReadOnly Property CIV2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIV2
            End Get
        End Property
        
        Public ReadOnly Property CIV2VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIV2Var
            End Get
        End Property
        
        Public ReadOnly Property CIV3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIV3
            End Get
        End Property
        
        Public ReadOnly Property CIV3VarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIV3Var
            End Get
        End Property
        
        Public ReadOnly Property CIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIV
            End Get
        End Property
        
        Public ReadOnly Property CIVVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCIVVar
            End Get
        End Property
        
        Public ReadOnly Property CommentoCIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCIV
            End Get
        End Property
        
        Public ReadOnly Property CommentoCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoC
            End Get
        End Property
        
        Public ReadOnly Property IntroDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroD
            End Get
        End Property
        
        Public ReadOnly Property DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD
            End Get
        End Property
        
        Public ReadOnly Property VarDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD
            End Get
        End Property
        
        Public ReadOnly Property RateiAttiviColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRateiAttivi
            End Get
        End Property
        
        Public ReadOnly Property VarRateiAttiviColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarRateiAttivi
            End Get
        End Property
        
        Public ReadOnly Property RiscontiAttiviColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRiscontiAttivi
            End Get
        End Property
        
        Public ReadOnly Property VarRiscontiAttiviColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarRiscontiAttivi
            End Get
        End Property
        
        Public ReadOnly Property Q_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D
            End Get
        End Property
        
        Public ReadOnly Property IncludiDettDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiDettD
            End Get
        End Property
        
        Public ReadOnly Property TotDettDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotDettD
            End Get
        End Property
        
        Public ReadOnly Property Q_TotDettDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettD
            End Get
        End Property
        
        Public ReadOnly Property CommentoDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoD
            End Get
        End Property
        
        Public ReadOnly Property IntroOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroOneri
            End Get
        End Property
        
        Public ReadOnly Property BI1OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBI1Oneri
            End Get
        End Property
        
        Public ReadOnly Property BI2OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBI2Oneri
            End Get
        End Property
        
        Public ReadOnly Property BI3OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBI3Oneri
            End Get
        End Property
        
        Public ReadOnly Property BI4OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBI4Oneri
            End Get
        End Property
        
        Public ReadOnly Property BI5OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBI5Oneri
            End Get
        End Property
        
        Public ReadOnly Property BIAltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIAltre
            End Get
        End Property
        
        Public ReadOnly Property BII1OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBII1Oneri
            End Get
        End Property
        
        Public ReadOnly Property BII2OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBII2Oneri
            End Get
        End Property
        
        Public ReadOnly Property BII3OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBII3Oneri
            End Get
        End Property
        
        Public ReadOnly Property BII4OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBII4Oneri
            End Get
        End Property
        
        Public ReadOnly Property BII5OneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBII5Oneri
            End Get
        End Property
        
        Public ReadOnly Property ProdottiOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProdottiOneri
            End Get
        End Property
        
        Public ReadOnly Property LavoriOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLavoriOneri
            End Get
        End Property
        
        Public ReadOnly Property ProdFinitiOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProdFinitiOneri
            End Get
        End Property
        
        Public ReadOnly Property AccontiOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAccontiOneri
            End Get
        End Property
        
        Public ReadOnly Property TotaleOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotaleOneri
            End Get
        End Property
        
        Public ReadOnly Property BIOneriAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIOneriAbb
            End Get
        End Property
        
        Public ReadOnly Property BIIOneriAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBIIOneriAbb
            End Get
        End Property
        
        Public ReadOnly Property RimOneriAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRimOneriAbb
            End Get
        End Property
        
        Public ReadOnly Property CommentoOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoOneri
            End Get
        End Property
        
        Public ReadOnly Property CommentoAttivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoAttivo
            End Get
        End Property
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtBIL_005 As _BIL_005DataTable
        
        Public Overloads ReadOnly Property CIIOltreAltri(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CIIOltreAltriColumn), Me.dtBIL_005.CIIOltreAltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CII5terRipDa() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dtBIL_005.CII5terRipDaColumn), Me.dtBIL_005.CII5terRipDaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.CII5terRipDaColumn), value, Me.dtBIL_005.CII5terRipDaColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroNota() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_005.IntroNotaColumn), Me.dtBIL_005.IntroNotaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.IntroNotaColumn), value, Me.dtBIL_005.IntroNotaColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcMutua() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dtBIL_005.CalcMutuaColumn), Me.dtBIL_005.CalcMutuaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.CalcMutuaColumn), value, Me.dtBIL_005.CalcMutuaColumn.ColumnName)
            End Set
        End Property
        
        Public Property TipoMutua() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dtBIL_005.TipoMutuaColumn), Me.dtBIL_005.TipoMutuaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.TipoMutuaColumn), value, Me.dtBIL_005.TipoMutuaColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads Property RicaSoci_Consu() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.RicaSoci_ConsuColumn), Me.dtBIL_005.RicaSoci_ConsuColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.RicaSoci_ConsuColumn), value, Me.dtBIL_005.RicaSoci_ConsuColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RicaSoci_Consu(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.RicaSoci_ConsuColumn), Me.dtBIL_005.RicaSoci_ConsuColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RicaVend_Consu() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.RicaVend_ConsuColumn), Me.dtBIL_005.RicaVend_ConsuColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.RicaVend_ConsuColumn), value, Me.dtBIL_005.RicaVend_ConsuColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RicaVend_Consu(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.RicaVend_ConsuColumn), Me.dtBIL_005.RicaVend_ConsuColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Prevale_Consu() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.Prevale_ConsuColumn), Me.dtBIL_005.Prevale_ConsuColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.Prevale_ConsuColumn), value, Me.dtBIL_005.Prevale_ConsuColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Prevale_Consu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.Prevale_ConsuColumn), Me.dtBIL_005.Prevale_ConsuColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property CostoSoci_Lavo() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoSoci_LavoColumn), Me.dtBIL_005.CostoSoci_LavoColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.CostoSoci_LavoColumn), value, Me.dtBIL_005.CostoSoci_LavoColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property CostoSoci_Lavo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoSoci_LavoColumn), Me.dtBIL_005.CostoSoci_LavoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property OneriSoc_Lavo() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.OneriSoc_LavoColumn), Me.dtBIL_005.OneriSoc_LavoColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.OneriSoc_LavoColumn), value, Me.dtBIL_005.OneriSoc_LavoColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property OneriSoc_Lavo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.OneriSoc_LavoColumn), Me.dtBIL_005.OneriSoc_LavoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property AltriCosti_Lavo() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.AltriCosti_LavoColumn), Me.dtBIL_005.AltriCosti_LavoColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.AltriCosti_LavoColumn), value, Me.dtBIL_005.AltriCosti_LavoColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property AltriCosti_Lavo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.AltriCosti_LavoColumn), Me.dtBIL_005.AltriCosti_LavoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Prevale_Lavo() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.Prevale_LavoColumn), Me.dtBIL_005.Prevale_LavoColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.Prevale_LavoColumn), value, Me.dtBIL_005.Prevale_LavoColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Prevale_Lavo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.Prevale_LavoColumn), Me.dtBIL_005.Prevale_LavoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property CostoMate_Confe() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoMate_ConfeColumn), Me.dtBIL_005.CostoMate_ConfeColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.CostoMate_ConfeColumn), value, Me.dtBIL_005.CostoMate_ConfeColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property CostoMate_Confe(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoMate_ConfeColumn), Me.dtBIL_005.CostoMate_ConfeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property CostoPri_Confe() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoPri_ConfeColumn), Me.dtBIL_005.CostoPri_ConfeColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.CostoPri_ConfeColumn), value, Me.dtBIL_005.CostoPri_ConfeColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property CostoPri_Confe(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoPri_ConfeColumn), Me.dtBIL_005.CostoPri_ConfeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Prevale_Confe() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.Prevale_ConfeColumn), Me.dtBIL_005.Prevale_ConfeColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.Prevale_ConfeColumn), value, Me.dtBIL_005.Prevale_ConfeColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Prevale_Confe(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.Prevale_ConfeColumn), Me.dtBIL_005.Prevale_ConfeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Stampa_Agri() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dtBIL_005.Stampa_AgriColumn), Me.dtBIL_005.Stampa_AgriColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.Stampa_AgriColumn), value, Me.dtBIL_005.Stampa_AgriColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads Property QuaConf_Agri() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.QuaConf_AgriColumn), Me.dtBIL_005.QuaConf_AgriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.QuaConf_AgriColumn), value, Me.dtBIL_005.QuaConf_AgriColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property QuaConf_Agri(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.QuaConf_AgriColumn), Me.dtBIL_005.QuaConf_AgriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property QuaTota_Agri() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.QuaTota_AgriColumn), Me.dtBIL_005.QuaTota_AgriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.QuaTota_AgriColumn), value, Me.dtBIL_005.QuaTota_AgriColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property QuaTota_Agri(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.QuaTota_AgriColumn), Me.dtBIL_005.QuaTota_AgriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property PrevaleQua_Agri() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.PrevaleQua_AgriColumn), Me.dtBIL_005.PrevaleQua_AgriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.PrevaleQua_AgriColumn), value, Me.dtBIL_005.PrevaleQua_AgriColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PrevaleQua_Agri(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.PrevaleQua_AgriColumn), Me.dtBIL_005.PrevaleQua_AgriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property ValConf_Agri() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.ValConf_AgriColumn), Me.dtBIL_005.ValConf_AgriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.ValConf_AgriColumn), value, Me.dtBIL_005.ValConf_AgriColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property ValConf_Agri(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.ValConf_AgriColumn), Me.dtBIL_005.ValConf_AgriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property ValTota_Agri() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.ValTota_AgriColumn), Me.dtBIL_005.ValTota_AgriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.ValTota_AgriColumn), value, Me.dtBIL_005.ValTota_AgriColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property ValTota_Agri(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.ValTota_AgriColumn), Me.dtBIL_005.ValTota_AgriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property PrevaleVal_Agri() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.PrevaleVal_AgriColumn), Me.dtBIL_005.PrevaleVal_AgriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.PrevaleVal_AgriColumn), value, Me.dtBIL_005.PrevaleVal_AgriColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PrevaleVal_Agri(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dtBIL_005.PrevaleVal_AgriColumn), Me.dtBIL_005.PrevaleVal_AgriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property CostoSoci_Servi() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoSoci_ServiColumn), Me.dtBIL_005.CostoSoci_ServiColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.CostoSoci_ServiColumn), value, Me.dtBIL_005.CostoSoci_ServiColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property CostoSoci_Servi(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoSoci_ServiColumn), Me.dtBIL_005.CostoSoci_ServiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property CostoSer_Servi() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoSer_ServiColumn), Me.dtBIL_005.CostoSer_ServiColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dtBIL_005.CostoSer_ServiColumn), value, Me.dtBIL_005.CostoSer_ServiColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property CostoSer_Servi(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_005.CostoSer_ServiColumn), Me.dtBIL_005.CostoSer_ServiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property Prevale_Servi() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtBIL_005.Prevale_ServiColumn), Me.dtBIL_005.Prevale_ServiColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Decimal)(Me.Item(Me.dtBIL_005.Prevale_ServiColumn), value, Me.dtBIL_005.Prevale_ServiColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Prevale_Servi(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtBIL_005.Prevale_ServiColumn), Me.dtBIL_005.Prevale_ServiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Prevale_Miste() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtBIL_005.Prevale_MisteColumn), Me.dtBIL_005.Prevale_MisteColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Decimal)(Me.Item(Me.dtBIL_005.Prevale_MisteColumn), value, Me.dtBIL_005.Prevale_MisteColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Prevale_Miste(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtBIL_005.Prevale_MisteColumn), Me.dtBIL_005.Prevale_MisteColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IntroNotaAtti() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.IntroNotaAttiColumn), Me.dtBIL_005.IntroNotaAttiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me.Item(Me.dtBIL_005.IntroNotaAttiColumn), value, Me.dtBIL_005.IntroNotaAttiColumn.ColumnName)
            End Set
        End Property
        
        Public Property IncludiMutua() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.IncludiMutuaColumn), Me.dtBIL_005.IncludiMutuaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me.Item(Me.dtBIL_005.IncludiMutuaColumn), value, Me.dtBIL_005.IncludiMutuaColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroA() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.IntroAColumn), Me.dtBIL_005.IntroAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me.Item(Me.dtBIL_005.IntroAColumn), value, Me.dtBIL_005.IntroAColumn.ColumnName)
            End Set
        End Property
        
        Public Property AII() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AIIColumn), Me.dtBIL_005.AIIColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.AIIColumn), value, Me.dtBIL_005.AIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AIIColumn), Me.dtBIL_005.AIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AParteDaRich() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AParteDaRichColumn), Me.dtBIL_005.AParteDaRichColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.AParteDaRichColumn), value, Me.dtBIL_005.AParteDaRichColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AParteDaRich(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AParteDaRichColumn), Me.dtBIL_005.AParteDaRichColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AI() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AIColumn), Me.dtBIL_005.AIColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.AIColumn), value, Me.dtBIL_005.AIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AI(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AIColumn), Me.dtBIL_005.AIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AIIVar() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AIIVarColumn), Me.dtBIL_005.AIIVarColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.AIIVarColumn), value, Me.dtBIL_005.AIIVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AIIVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AIIVarColumn), Me.dtBIL_005.AIIVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AParteDaRichVar() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AParteDaRichVarColumn), Me.dtBIL_005.AParteDaRichVarColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.AParteDaRichVarColumn), value, Me.dtBIL_005.AParteDaRichVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AParteDaRichVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AParteDaRichVarColumn), Me.dtBIL_005.AParteDaRichVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AIVar() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AIVarColumn), Me.dtBIL_005.AIVarColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.AIVarColumn), value, Me.dtBIL_005.AIVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AIVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.AIVarColumn), Me.dtBIL_005.AIVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CommentoA() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.CommentoAColumn), Me.dtBIL_005.CommentoAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me.Item(Me.dtBIL_005.CommentoAColumn), value, Me.dtBIL_005.CommentoAColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroImmo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.IntroImmoColumn), Me.dtBIL_005.IntroImmoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me.Item(Me.dtBIL_005.IntroImmoColumn), value, Me.dtBIL_005.IntroImmoColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroMovImmo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.IntroMovImmoColumn), Me.dtBIL_005.IntroMovImmoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me.Item(Me.dtBIL_005.IntroMovImmoColumn), value, Me.dtBIL_005.IntroMovImmoColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroImmoimm() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.IntroImmoimmColumn), Me.dtBIL_005.IntroImmoimmColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me.Item(Me.dtBIL_005.IntroImmoimmColumn), value, Me.dtBIL_005.IntroImmoimmColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroBI() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_005.IntroBIColumn), Me.dtBIL_005.IntroBIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me.Item(Me.dtBIL_005.IntroBIColumn), value, Me.dtBIL_005.IntroBIColumn.ColumnName)
            End Set
        End Property
        
        Public Property BI1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1Column), Me.dtBIL_005.BI1Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.BI1Column), value, Me.dtBIL_005.BI1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1Column), Me.dtBIL_005.BI1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_BI1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.Q_BI1Column), Me.dtBIL_005.Q_BI1Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.Q_BI1Column), value, Me.dtBIL_005.Q_BI1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_BI1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.Q_BI1Column), Me.dtBIL_005.Q_BI1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1Incre() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1IncreColumn), Me.dtBIL_005.BI1IncreColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.BI1IncreColumn), value, Me.dtBIL_005.BI1IncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1IncreColumn), Me.dtBIL_005.BI1IncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1Ricla() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1RiclaColumn), Me.dtBIL_005.BI1RiclaColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.BI1RiclaColumn), value, Me.dtBIL_005.BI1RiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1RiclaColumn), Me.dtBIL_005.BI1RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1Decre() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1DecreColumn), Me.dtBIL_005.BI1DecreColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.BI1DecreColumn), value, Me.dtBIL_005.BI1DecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1DecreColumn), Me.dtBIL_005.BI1DecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1Rival() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1RivalColumn), Me.dtBIL_005.BI1RivalColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.BI1RivalColumn), value, Me.dtBIL_005.BI1RivalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1Rival(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1RivalColumn), Me.dtBIL_005.BI1RivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1Ammo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1AmmoColumn), Me.dtBIL_005.BI1AmmoColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.BI1AmmoColumn), value, Me.dtBIL_005.BI1AmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1Ammo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1AmmoColumn), Me.dtBIL_005.BI1AmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1AmmoConto() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1AmmoContoColumn), Me.dtBIL_005.BI1AmmoContoColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.BI1AmmoContoColumn), value, Me.dtBIL_005.BI1AmmoContoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1AmmoConto(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1AmmoContoColumn), Me.dtBIL_005.BI1AmmoContoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1UtiFndAmmo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1UtiFndAmmoColumn), Me.dtBIL_005.BI1UtiFndAmmoColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_005.BI1UtiFndAmmoColumn), value, Me.dtBIL_005.BI1UtiFndAmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1UtiFndAmmo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI1UtiFndAmmoColumn), Me.dtBIL_005.BI1UtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property BI1UtiFndSval() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1UtiFndSvalColumn), Me.dtBIL_005.BI1UtiFndSvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1UtiFndSvalColumn), value, Me.dtBIL_005.BI1UtiFndSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1UtiFndSval(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1UtiFndSvalColumn), Me.dtBIL_005.BI1UtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1Sval() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1SvalColumn), Me.dtBIL_005.BI1SvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1SvalColumn), value, Me.dtBIL_005.BI1SvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1Sval(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1SvalColumn), Me.dtBIL_005.BI1SvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1AltreVar() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1AltreVarColumn), Me.dtBIL_005.BI1AltreVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1AltreVarColumn), value, Me.dtBIL_005.BI1AltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1AltreVar(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1AltreVarColumn), Me.dtBIL_005.BI1AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1TotVar() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1TotVarColumn), Me.dtBIL_005.BI1TotVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1TotVarColumn), value, Me.dtBIL_005.BI1TotVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1TotVar(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1TotVarColumn), Me.dtBIL_005.BI1TotVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1Costo() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1CostoColumn), Me.dtBIL_005.BI1CostoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1CostoColumn), value, Me.dtBIL_005.BI1CostoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1Costo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1CostoColumn), Me.dtBIL_005.BI1CostoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1RivalTot() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1RivalTotColumn), Me.dtBIL_005.BI1RivalTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1RivalTotColumn), value, Me.dtBIL_005.BI1RivalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1RivalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1RivalTotColumn), Me.dtBIL_005.BI1RivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1RivalLegge() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1RivalLeggeColumn), Me.dtBIL_005.BI1RivalLeggeColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1RivalLeggeColumn), value, Me.dtBIL_005.BI1RivalLeggeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1RivalLegge(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1RivalLeggeColumn), Me.dtBIL_005.BI1RivalLeggeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1RivalEconomica() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1RivalEconomicaColumn), Me.dtBIL_005.BI1RivalEconomicaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1RivalEconomicaColumn), value, Me.dtBIL_005.BI1RivalEconomicaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1RivalEconomica(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1RivalEconomicaColumn), Me.dtBIL_005.BI1RivalEconomicaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1AmmoTot() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1AmmoTotColumn), Me.dtBIL_005.BI1AmmoTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1AmmoTotColumn), value, Me.dtBIL_005.BI1AmmoTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1AmmoTot(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1AmmoTotColumn), Me.dtBIL_005.BI1AmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI1SvalTot() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1SvalTotColumn), Me.dtBIL_005.BI1SvalTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI1SvalTotColumn), value, Me.dtBIL_005.BI1SvalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1SvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI1SvalTotColumn), Me.dtBIL_005.BI1SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2Column), Me.dtBIL_005.BI2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2Column), value, Me.dtBIL_005.BI2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2Column), Me.dtBIL_005.BI2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_BI2() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.Q_BI2Column), Me.dtBIL_005.Q_BI2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.Q_BI2Column), value, Me.dtBIL_005.Q_BI2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_BI2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.Q_BI2Column), Me.dtBIL_005.Q_BI2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2Incre() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2IncreColumn), Me.dtBIL_005.BI2IncreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2IncreColumn), value, Me.dtBIL_005.BI2IncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2IncreColumn), Me.dtBIL_005.BI2IncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2Ricla() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2RiclaColumn), Me.dtBIL_005.BI2RiclaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2RiclaColumn), value, Me.dtBIL_005.BI2RiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2RiclaColumn), Me.dtBIL_005.BI2RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2Decre() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2DecreColumn), Me.dtBIL_005.BI2DecreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2DecreColumn), value, Me.dtBIL_005.BI2DecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2DecreColumn), Me.dtBIL_005.BI2DecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2Rival() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2RivalColumn), Me.dtBIL_005.BI2RivalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2RivalColumn), value, Me.dtBIL_005.BI2RivalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2Rival(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2RivalColumn), Me.dtBIL_005.BI2RivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2Ammo() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2AmmoColumn), Me.dtBIL_005.BI2AmmoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2AmmoColumn), value, Me.dtBIL_005.BI2AmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2Ammo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2AmmoColumn), Me.dtBIL_005.BI2AmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2AmmoConto() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2AmmoContoColumn), Me.dtBIL_005.BI2AmmoContoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2AmmoContoColumn), value, Me.dtBIL_005.BI2AmmoContoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2AmmoConto(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2AmmoContoColumn), Me.dtBIL_005.BI2AmmoContoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2UtiFndAmmo() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2UtiFndAmmoColumn), Me.dtBIL_005.BI2UtiFndAmmoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2UtiFndAmmoColumn), value, Me.dtBIL_005.BI2UtiFndAmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2UtiFndAmmo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2UtiFndAmmoColumn), Me.dtBIL_005.BI2UtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2UtiFndSval() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2UtiFndSvalColumn), Me.dtBIL_005.BI2UtiFndSvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2UtiFndSvalColumn), value, Me.dtBIL_005.BI2UtiFndSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2UtiFndSval(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2UtiFndSvalColumn), Me.dtBIL_005.BI2UtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2Sval() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2SvalColumn), Me.dtBIL_005.BI2SvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2SvalColumn), value, Me.dtBIL_005.BI2SvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2Sval(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2SvalColumn), Me.dtBIL_005.BI2SvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2AltreVar() As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2AltreVarColumn), Me.dtBIL_005.BI2AltreVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BI2AltreVarColumn), value, Me.dtBIL_005.BI2AltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2AltreVar(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Of Object)(Me(Me.dtBIL_005.BI2AltreVarColumn), Me.dtBIL_005.BI2AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property BI2TotVar() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2TotVarColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2TotVarColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2TotVarColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI2TotVarColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI2TotVar(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2TotVarColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2TotVarColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI2Costo() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2CostoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2CostoColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2CostoColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI2CostoColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI2Costo(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2CostoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2CostoColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI2RivalTot() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalTotColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2RivalTotColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalTotColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI2RivalTotColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI2RivalTot(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalTotColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2RivalTotColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI2RivalLegge() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalLeggeColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2RivalLeggeColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalLeggeColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI2RivalLeggeColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI2RivalLegge(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalLeggeColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2RivalLeggeColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI2RivalEconomica() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalEconomicaColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2RivalEconomicaColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalEconomicaColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI2RivalEconomicaColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI2RivalEconomica(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2RivalEconomicaColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2RivalEconomicaColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI2AmmoTot() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2AmmoTotColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2AmmoTotColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2AmmoTotColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI2AmmoTotColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI2AmmoTot(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2AmmoTotColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2AmmoTotColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI2SvalTot() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2SvalTotColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2SvalTotColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2SvalTotColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI2SvalTotColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI2SvalTot(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI2SvalTotColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI2SvalTotColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3Column
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3Column.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3Column
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3Column.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3Column
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3Column.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property Q_BI3() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.Q_BI3Column
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.Q_BI3Column.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.Q_BI3Column
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.Q_BI3Column.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property Q_BI3(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.Q_BI3Column
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.Q_BI3Column.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3Incre() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3IncreColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3IncreColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3IncreColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3IncreColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3Incre(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3IncreColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3IncreColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3Ricla() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RiclaColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3RiclaColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RiclaColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3RiclaColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3Ricla(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RiclaColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3RiclaColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3Decre() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3DecreColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3DecreColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3DecreColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3DecreColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3Decre(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3DecreColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3DecreColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3Rival() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RivalColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3RivalColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RivalColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3RivalColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3Rival(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RivalColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3RivalColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3Ammo() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AmmoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3AmmoColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AmmoColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3AmmoColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3Ammo(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AmmoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3AmmoColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3AmmoConto() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AmmoContoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3AmmoContoColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AmmoContoColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3AmmoContoColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3AmmoConto(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AmmoContoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3AmmoContoColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3UtiFndAmmo() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3UtiFndAmmoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3UtiFndAmmoColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3UtiFndAmmoColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3UtiFndAmmoColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3UtiFndAmmo(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3UtiFndAmmoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3UtiFndAmmoColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3UtiFndSval() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3UtiFndSvalColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3UtiFndSvalColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3UtiFndSvalColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3UtiFndSvalColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3UtiFndSval(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3UtiFndSvalColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3UtiFndSvalColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3Sval() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3SvalColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3SvalColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3SvalColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3SvalColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3Sval(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3SvalColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3SvalColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3AltreVar() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AltreVarColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3AltreVarColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AltreVarColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3AltreVarColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3AltreVar(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3AltreVarColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3AltreVarColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3TotVar() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3TotVarColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3TotVarColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3TotVarColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3TotVarColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3TotVar(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3TotVarColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3TotVarColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3Costo() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3CostoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3CostoColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3CostoColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3CostoColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3Costo(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3CostoColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3CostoColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property
        
        Public Property BI3RivalTot() As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RivalTotColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3RivalTotColumn.ColumnName, False)
                Me(_col) = _value

                Return _ret
            End Get
            Set
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RivalTotColumn
                Dim _value As Object = Me(_col)
                Me.SetField(_value, value, Me.dtBIL_005.BI3RivalTotColumn.ColumnName)
                Me(_col) = _value
            End Set
        End Property
        
        Public ReadOnly Property BI3RivalTot(bolNegative As Boolean) As Long
            Get
                Dim _col As System.Data.DataColumn = Me.dtBIL_005.BI3RivalTotColumn
                Dim _value As Object = Me(_col)
                Dim _ret = Me.GetFieldlong(_value, Me.dtBIL_005.BI3RivalTotColumn.ColumnName, bolNegative)
                Me(_col) = _value
            
                Return _ret
            End Get
        End Property

    End Class

End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Overloads Property BI3RivalLegge() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI3RivalLeggeColumn), Me.dtBIL_005.BI3RivalLeggeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI3RivalLeggeColumn), value, Me.dtBIL_005.BI3RivalLeggeColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI3RivalLegge(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI3RivalLeggeColumn), Me.dtBIL_005.BI3RivalLeggeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI3RivalEconomica() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI3RivalEconomicaColumn), Me.dtBIL_005.BI3RivalEconomicaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI3RivalEconomicaColumn), value, Me.dtBIL_005.BI3RivalEconomicaColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI3RivalEconomica(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI3RivalEconomicaColumn), Me.dtBIL_005.BI3RivalEconomicaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI3AmmoTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI3AmmoTotColumn), Me.dtBIL_005.BI3AmmoTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI3AmmoTotColumn), value, Me.dtBIL_005.BI3AmmoTotColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI3AmmoTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI3AmmoTotColumn), Me.dtBIL_005.BI3AmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI3SvalTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI3SvalTotColumn), Me.dtBIL_005.BI3SvalTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI3SvalTotColumn), value, Me.dtBIL_005.BI3SvalTotColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI3SvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI3SvalTotColumn), Me.dtBIL_005.BI3SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4Column), Me.dtBIL_005.BI4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4Column), value, Me.dtBIL_005.BI4Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4Column), Me.dtBIL_005.BI4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Q_BI4() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.Q_BI4Column), Me.dtBIL_005.Q_BI4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.Q_BI4Column), value, Me.dtBIL_005.Q_BI4Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Q_BI4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.Q_BI4Column), Me.dtBIL_005.Q_BI4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4Incre() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4IncreColumn), Me.dtBIL_005.BI4IncreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4IncreColumn), value, Me.dtBIL_005.BI4IncreColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4IncreColumn), Me.dtBIL_005.BI4IncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4Ricla() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RiclaColumn), Me.dtBIL_005.BI4RiclaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4RiclaColumn), value, Me.dtBIL_005.BI4RiclaColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RiclaColumn), Me.dtBIL_005.BI4RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4Decre() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4DecreColumn), Me.dtBIL_005.BI4DecreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4DecreColumn), value, Me.dtBIL_005.BI4DecreColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4DecreColumn), Me.dtBIL_005.BI4DecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4Rival() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RivalColumn), Me.dtBIL_005.BI4RivalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4RivalColumn), value, Me.dtBIL_005.BI4RivalColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4Rival(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RivalColumn), Me.dtBIL_005.BI4RivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4Ammo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4AmmoColumn), Me.dtBIL_005.BI4AmmoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4AmmoColumn), value, Me.dtBIL_005.BI4AmmoColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4Ammo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4AmmoColumn), Me.dtBIL_005.BI4AmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4AmmoConto() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4AmmoContoColumn), Me.dtBIL_005.BI4AmmoContoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4AmmoContoColumn), value, Me.dtBIL_005.BI4AmmoContoColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4AmmoConto(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4AmmoContoColumn), Me.dtBIL_005.BI4AmmoContoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4UtiFndAmmo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4UtiFndAmmoColumn), Me.dtBIL_005.BI4UtiFndAmmoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4UtiFndAmmoColumn), value, Me.dtBIL_005.BI4UtiFndAmmoColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4UtiFndAmmo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4UtiFndAmmoColumn), Me.dtBIL_005.BI4UtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4UtiFndSval() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4UtiFndSvalColumn), Me.dtBIL_005.BI4UtiFndSvalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4UtiFndSvalColumn), value, Me.dtBIL_005.BI4UtiFndSvalColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4UtiFndSval(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4UtiFndSvalColumn), Me.dtBIL_005.BI4UtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4Sval() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4SvalColumn), Me.dtBIL_005.BI4SvalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4SvalColumn), value, Me.dtBIL_005.BI4SvalColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4Sval(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4SvalColumn), Me.dtBIL_005.BI4SvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4AltreVar() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4AltreVarColumn), Me.dtBIL_005.BI4AltreVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4AltreVarColumn), value, Me.dtBIL_005.BI4AltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4AltreVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4AltreVarColumn), Me.dtBIL_005.BI4AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4TotVar() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4TotVarColumn), Me.dtBIL_005.BI4TotVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4TotVarColumn), value, Me.dtBIL_005.BI4TotVarColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4TotVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4TotVarColumn), Me.dtBIL_005.BI4TotVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4Costo() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4CostoColumn), Me.dtBIL_005.BI4CostoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4CostoColumn), value, Me.dtBIL_005.BI4CostoColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4Costo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4CostoColumn), Me.dtBIL_005.BI4CostoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4RivalTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RivalTotColumn), Me.dtBIL_005.BI4RivalTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4RivalTotColumn), value, Me.dtBIL_005.BI4RivalTotColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4RivalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RivalTotColumn), Me.dtBIL_005.BI4RivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4RivalLegge() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RivalLeggeColumn), Me.dtBIL_005.BI4RivalLeggeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4RivalLeggeColumn), value, Me.dtBIL_005.BI4RivalLeggeColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4RivalLegge(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RivalLeggeColumn), Me.dtBIL_005.BI4RivalLeggeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4RivalEconomica() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RivalEconomicaColumn), Me.dtBIL_005.BI4RivalEconomicaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4RivalEconomicaColumn), value, Me.dtBIL_005.BI4RivalEconomicaColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4RivalEconomica(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4RivalEconomicaColumn), Me.dtBIL_005.BI4RivalEconomicaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BI4AmmoTot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4AmmoTotColumn), Me.dtBIL_005.BI4AmmoTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_005.BI4AmmoTotColumn), value, Me.dtBIL_005.BI4AmmoTotColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property BI4AmmoTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_005.BI4AmmoTotColumn), Me.dtBIL_005.BI4AmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property BII4UtiFndAmmo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4UtiFndAmmoColumn), Me.dtBIL_005.BII4UtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4UtiFndSval() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4UtiFndSvalColumn), Me.dtBIL_005.BII4UtiFndSvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4UtiFndSvalColumn), value, Me.dtBIL_005.BII4UtiFndSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4UtiFndSval(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4UtiFndSvalColumn), Me.dtBIL_005.BII4UtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4Sval() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4SvalColumn), Me.dtBIL_005.BII4SvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4SvalColumn), value, Me.dtBIL_005.BII4SvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4Sval(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4SvalColumn), Me.dtBIL_005.BII4SvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4AltreVar() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4AltreVarColumn), Me.dtBIL_005.BII4AltreVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4AltreVarColumn), value, Me.dtBIL_005.BII4AltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4AltreVar(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4AltreVarColumn), Me.dtBIL_005.BII4AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4TotVar() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4TotVarColumn), Me.dtBIL_005.BII4TotVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4TotVarColumn), value, Me.dtBIL_005.BII4TotVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4TotVar(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4TotVarColumn), Me.dtBIL_005.BII4TotVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4Costo() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4CostoColumn), Me.dtBIL_005.BII4CostoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4CostoColumn), value, Me.dtBIL_005.BII4CostoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4Costo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4CostoColumn), Me.dtBIL_005.BII4CostoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4RivalTot() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4RivalTotColumn), Me.dtBIL_005.BII4RivalTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4RivalTotColumn), value, Me.dtBIL_005.BII4RivalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4RivalTot(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4RivalTotColumn), Me.dtBIL_005.BII4RivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4RivalLegge() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4RivalLeggeColumn), Me.dtBIL_005.BII4RivalLeggeColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4RivalLeggeColumn), value, Me.dtBIL_005.BII4RivalLeggeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4RivalLegge(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4RivalLeggeColumn), Me.dtBIL_005.BII4RivalLeggeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4RivalEconomica() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4RivalEconomicaColumn), Me.dtBIL_005.BII4RivalEconomicaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4RivalEconomicaColumn), value, Me.dtBIL_005.BII4RivalEconomicaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4RivalEconomica(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4RivalEconomicaColumn), Me.dtBIL_005.BII4RivalEconomicaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4AmmoTot() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4AmmoTotColumn), Me.dtBIL_005.BII4AmmoTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4AmmoTotColumn), value, Me.dtBIL_005.BII4AmmoTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4AmmoTot(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4AmmoTotColumn), Me.dtBIL_005.BII4AmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4SvalTot() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4SvalTotColumn), Me.dtBIL_005.BII4SvalTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII4SvalTotColumn), value, Me.dtBIL_005.BII4SvalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4SvalTot(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4SvalTotColumn), Me.dtBIL_005.BII4SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5Column), Me.dtBIL_005.BII5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5Column), value, Me.dtBIL_005.BII5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5Column), Me.dtBIL_005.BII5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_BII5() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.Q_BII5Column), Me.dtBIL_005.Q_BII5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.Q_BII5Column), value, Me.dtBIL_005.Q_BII5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_BII5(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.Q_BII5Column), Me.dtBIL_005.Q_BII5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5Incre() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5IncreColumn), Me.dtBIL_005.BII5IncreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5IncreColumn), value, Me.dtBIL_005.BII5IncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5Incre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5IncreColumn), Me.dtBIL_005.BII5IncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5Ricla() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5RiclaColumn), Me.dtBIL_005.BII5RiclaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5RiclaColumn), value, Me.dtBIL_005.BII5RiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5Ricla(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5RiclaColumn), Me.dtBIL_005.BII5RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5Decre() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5DecreColumn), Me.dtBIL_005.BII5DecreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5DecreColumn), value, Me.dtBIL_005.BII5DecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5Decre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5DecreColumn), Me.dtBIL_005.BII5DecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5Rival() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5RivalColumn), Me.dtBIL_005.BII5RivalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5RivalColumn), value, Me.dtBIL_005.BII5RivalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5Rival(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5RivalColumn), Me.dtBIL_005.BII5RivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5Ammo() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5AmmoColumn), Me.dtBIL_005.BII5AmmoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5AmmoColumn), value, Me.dtBIL_005.BII5AmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5Ammo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5AmmoColumn), Me.dtBIL_005.BII5AmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5UtiFndAmmo() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5UtiFndAmmoColumn), Me.dtBIL_005.BII5UtiFndAmmoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5UtiFndAmmoColumn), value, Me.dtBIL_005.BII5UtiFndAmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5UtiFndAmmo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5UtiFndAmmoColumn), Me.dtBIL_005.BII5UtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5UtiFndSval() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5UtiFndSvalColumn), Me.dtBIL_005.BII5UtiFndSvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5UtiFndSvalColumn), value, Me.dtBIL_005.BII5UtiFndSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5UtiFndSval(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5UtiFndSvalColumn), Me.dtBIL_005.BII5UtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5Sval() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5SvalColumn), Me.dtBIL_005.BII5SvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5SvalColumn), value, Me.dtBIL_005.BII5SvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5Sval(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5SvalColumn), Me.dtBIL_005.BII5SvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5AltreVar() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5AltreVarColumn), Me.dtBIL_005.BII5AltreVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5AltreVarColumn), value, Me.dtBIL_005.BII5AltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5AltreVar(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5AltreVarColumn), Me.dtBIL_005.BII5AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5TotVar() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5TotVarColumn), Me.dtBIL_005.BII5TotVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_005.BII5TotVarColumn), value, Me.dtBIL_005.BII5TotVarColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property FILLER35(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER35Column), Me.dtBIL_005.FILLER35Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER36() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_005.FILLER36Column), Me.dtBIL_005.FILLER36Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtBIL_005.FILLER36Column), value, Me.dtBIL_005.FILLER36Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER36(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_005.FILLER36Column), Me.dtBIL_005.FILLER36Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER37() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.FILLER37Column), Me.dtBIL_005.FILLER37Column.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtBIL_005.FILLER37Column), value, Me.dtBIL_005.FILLER37Column.ColumnName)
            End Set
        End Property
        
        Public Property FILLER38() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER38Column), Me.dtBIL_005.FILLER38Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER38Column), value, Me.dtBIL_005.FILLER38Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER38(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER38Column), Me.dtBIL_005.FILLER38Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER39() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER39Column), Me.dtBIL_005.FILLER39Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER39Column), value, Me.dtBIL_005.FILLER39Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER39(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER39Column), Me.dtBIL_005.FILLER39Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER40() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER40Column), Me.dtBIL_005.FILLER40Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER40Column), value, Me.dtBIL_005.FILLER40Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER40(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER40Column), Me.dtBIL_005.FILLER40Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER41() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER41Column), Me.dtBIL_005.FILLER41Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER41Column), value, Me.dtBIL_005.FILLER41Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER41(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER41Column), Me.dtBIL_005.FILLER41Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER42() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER42Column), Me.dtBIL_005.FILLER42Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER42Column), value, Me.dtBIL_005.FILLER42Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER42(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER42Column), Me.dtBIL_005.FILLER42Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER43() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER43Column), Me.dtBIL_005.FILLER43Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER43Column), value, Me.dtBIL_005.FILLER43Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER43(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER43Column), Me.dtBIL_005.FILLER43Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER44() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER44Column), Me.dtBIL_005.FILLER44Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER44Column), value, Me.dtBIL_005.FILLER44Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER44(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER44Column), Me.dtBIL_005.FILLER44Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER45() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_005.FILLER45Column), Me.dtBIL_005.FILLER45Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtBIL_005.FILLER45Column), value, Me.dtBIL_005.FILLER45Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER45(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_005.FILLER45Column), Me.dtBIL_005.FILLER45Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER46() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.FILLER46Column), Me.dtBIL_005.FILLER46Column.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtBIL_005.FILLER46Column), value, Me.dtBIL_005.FILLER46Column.ColumnName)
            End Set
        End Property
        
        Public Property FILLER47() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER47Column), Me.dtBIL_005.FILLER47Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER47Column), value, Me.dtBIL_005.FILLER47Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER47(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER47Column), Me.dtBIL_005.FILLER47Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER48() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_005.FILLER48Column), Me.dtBIL_005.FILLER48Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtBIL_005.FILLER48Column), value, Me.dtBIL_005.FILLER48Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER48(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_005.FILLER48Column), Me.dtBIL_005.FILLER48Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER49() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.FILLER49Column), Me.dtBIL_005.FILLER49Column.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtBIL_005.FILLER49Column), value, Me.dtBIL_005.FILLER49Column.ColumnName)
            End Set
        End Property
        
        Public Property FILLER50() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER50Column), Me.dtBIL_005.FILLER50Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER50Column), value, Me.dtBIL_005.FILLER50Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER50(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER50Column), Me.dtBIL_005.FILLER50Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER51() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER51Column), Me.dtBIL_005.FILLER51Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER51Column), value, Me.dtBIL_005.FILLER51Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER51(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER51Column), Me.dtBIL_005.FILLER51Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER80() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_005.FILLER80Column), Me.dtBIL_005.FILLER80Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_005.FILLER80Column), value, Me.dtBIL_005.FILLER80Column.ColumnName)
            End Set
        End Property
        
        Public Property CalcDetLoc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.CalcDetLocColumn), Me.dtBIL_005.CalcDetLocColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtBIL_005.CalcDetLocColumn), value, Me.dtBIL_005.CalcDetLocColumn.ColumnName)
            End Set
        End Property
        
        Public Property FILLER52() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER52Column), Me.dtBIL_005.FILLER52Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER52Column), value, Me.dtBIL_005.FILLER52Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER52(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER52Column), Me.dtBIL_005.FILLER52Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER53() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER53Column), Me.dtBIL_005.FILLER53Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER53Column), value, Me.dtBIL_005.FILLER53Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER53(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER53Column), Me.dtBIL_005.FILLER53Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER54() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER54Column), Me.dtBIL_005.FILLER54Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER54Column), value, Me.dtBIL_005.FILLER54Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER54(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER54Column), Me.dtBIL_005.FILLER54Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER55() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER55Column), Me.dtBIL_005.FILLER55Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER55Column), value, Me.dtBIL_005.FILLER55Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER55(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER55Column), Me.dtBIL_005.FILLER55Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER56() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER56Column), Me.dtBIL_005.FILLER56Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER56Column), value, Me.dtBIL_005.FILLER56Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER56(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER56Column), Me.dtBIL_005.FILLER56Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FILLER57() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER57Column), Me.dtBIL_005.FILLER57Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_005.FILLER57Column), value, Me.dtBIL_005.FILLER57Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property FILLER57(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER57Column), Me.dtBIL_005.FILLER57Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property BIII1d(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dColumn), dtBIL_005.BIII1dColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_BIII1d() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.Q_BIII1dColumn), dtBIL_005.Q_BIII1dColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.Q_BIII1dColumn), value, dtBIL_005.Q_BIII1dColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_BIII1d(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.Q_BIII1dColumn), dtBIL_005.Q_BIII1dColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dIncre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dIncreColumn), dtBIL_005.BIII1dIncreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dIncreColumn), value, dtBIL_005.BIII1dIncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dIncre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dIncreColumn), dtBIL_005.BIII1dIncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dDecre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dDecreColumn), dtBIL_005.BIII1dDecreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dDecreColumn), value, dtBIL_005.BIII1dDecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dDecre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dDecreColumn), dtBIL_005.BIII1dDecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dSval() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dSvalColumn), dtBIL_005.BIII1dSvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dSvalColumn), value, dtBIL_005.BIII1dSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dSval(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dSvalColumn), dtBIL_005.BIII1dSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dRival() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dRivalColumn), dtBIL_005.BIII1dRivalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dRivalColumn), value, dtBIL_005.BIII1dRivalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dRival(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dRivalColumn), dtBIL_005.BIII1dRivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dRicla() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dRiclaColumn), dtBIL_005.BIII1dRiclaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dRiclaColumn), value, dtBIL_005.BIII1dRiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dRicla(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dRiclaColumn), dtBIL_005.BIII1dRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dAltreVar() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dAltreVarColumn), dtBIL_005.BIII1dAltreVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dAltreVarColumn), value, dtBIL_005.BIII1dAltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dAltreVar(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dAltreVarColumn), dtBIL_005.BIII1dAltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dTotVar() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dTotVarColumn), dtBIL_005.BIII1dTotVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dTotVarColumn), value, dtBIL_005.BIII1dTotVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dTotVar(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dTotVarColumn), dtBIL_005.BIII1dTotVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dCosto() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dCostoColumn), dtBIL_005.BIII1dCostoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dCostoColumn), value, dtBIL_005.BIII1dCostoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dCosto(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dCostoColumn), dtBIL_005.BIII1dCostoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dRivalTot() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dRivalTotColumn), dtBIL_005.BIII1dRivalTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dRivalTotColumn), value, dtBIL_005.BIII1dRivalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dRivalTot(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dRivalTotColumn), dtBIL_005.BIII1dRivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dSvalTot() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dSvalTotColumn), dtBIL_005.BIII1dSvalTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dSvalTotColumn), value, dtBIL_005.BIII1dSvalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dSvalTot(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dSvalTotColumn), dtBIL_005.BIII1dSvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisColumn), dtBIL_005.BIII1dbisColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisColumn), value, dtBIL_005.BIII1dbisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbis(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisColumn), dtBIL_005.BIII1dbisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_BIII1dbis() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.Q_BIII1dbisColumn), dtBIL_005.Q_BIII1dbisColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.Q_BIII1dbisColumn), value, dtBIL_005.Q_BIII1dbisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_BIII1dbis(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.Q_BIII1dbisColumn), dtBIL_005.Q_BIII1dbisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisIncre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisIncreColumn), dtBIL_005.BIII1dbisIncreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisIncreColumn), value, dtBIL_005.BIII1dbisIncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisIncre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisIncreColumn), dtBIL_005.BIII1dbisIncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisDecre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisDecreColumn), dtBIL_005.BIII1dbisDecreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisDecreColumn), value, dtBIL_005.BIII1dbisDecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisDecre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisDecreColumn), dtBIL_005.BIII1dbisDecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisSval() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisSvalColumn), dtBIL_005.BIII1dbisSvalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisSvalColumn), value, dtBIL_005.BIII1dbisSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisSval(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisSvalColumn), dtBIL_005.BIII1dbisSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisRival() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisRivalColumn), dtBIL_005.BIII1dbisRivalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisRivalColumn), value, dtBIL_005.BIII1dbisRivalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisRival(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisRivalColumn), dtBIL_005.BIII1dbisRivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisRicla() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisRiclaColumn), dtBIL_005.BIII1dbisRiclaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisRiclaColumn), value, dtBIL_005.BIII1dbisRiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisRicla(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisRiclaColumn), dtBIL_005.BIII1dbisRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisAltreVar() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisAltreVarColumn), dtBIL_005.BIII1dbisAltreVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisAltreVarColumn), value, dtBIL_005.BIII1dbisAltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisAltreVar(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisAltreVarColumn), dtBIL_005.BIII1dbisAltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisTotVar() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisTotVarColumn), dtBIL_005.BIII1dbisTotVarColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisTotVarColumn), value, dtBIL_005.BIII1dbisTotVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisTotVar(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisTotVarColumn), dtBIL_005.BIII1dbisTotVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisCosto() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisCostoColumn), dtBIL_005.BIII1dbisCostoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(dtBIL_005.BIII1dbisCostoColumn), value, dtBIL_005.BIII1dbisCostoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisCosto(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIII1dbisCostoColumn), dtBIL_005.BIII1dbisCostoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property BIII1dbisRivalTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1dbisRivalTotColumn), Me.dtBIL_005.BIII1dbisRivalTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1dbisRivalTotColumn), value, Me.dtBIL_005.BIII1dbisRivalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisRivalTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1dbisRivalTotColumn), Me.dtBIL_005.BIII1dbisRivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1dbisSvalTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1dbisSvalTotColumn), Me.dtBIL_005.BIII1dbisSvalTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1dbisSvalTotColumn), value, Me.dtBIL_005.BIII1dbisSvalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1dbisSvalTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1dbisSvalTotColumn), Me.dtBIL_005.BIII1dbisSvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1Column), Me.dtBIL_005.BIII1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1Column), value, Me.dtBIL_005.BIII1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1Column), Me.dtBIL_005.BIII1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_BIII1 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.Q_BIII1Column), Me.dtBIL_005.Q_BIII1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.Q_BIII1Column), value, Me.dtBIL_005.Q_BIII1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_BIII1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.Q_BIII1Column), Me.dtBIL_005.Q_BIII1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1Incre As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1IncreColumn), Me.dtBIL_005.BIII1IncreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1IncreColumn), value, Me.dtBIL_005.BIII1IncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1Incre(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1IncreColumn), Me.dtBIL_005.BIII1IncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1Decre As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1DecreColumn), Me.dtBIL_005.BIII1DecreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1DecreColumn), value, Me.dtBIL_005.BIII1DecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1Decre(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1DecreColumn), Me.dtBIL_005.BIII1DecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1Sval As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1SvalColumn), Me.dtBIL_005.BIII1SvalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1SvalColumn), value, Me.dtBIL_005.BIII1SvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1Sval(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1SvalColumn), Me.dtBIL_005.BIII1SvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1Rival As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1RivalColumn), Me.dtBIL_005.BIII1RivalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1RivalColumn), value, Me.dtBIL_005.BIII1RivalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1Rival(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1RivalColumn), Me.dtBIL_005.BIII1RivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1Ricla As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1RiclaColumn), Me.dtBIL_005.BIII1RiclaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1RiclaColumn), value, Me.dtBIL_005.BIII1RiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1Ricla(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1RiclaColumn), Me.dtBIL_005.BIII1RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1AltreVar As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1AltreVarColumn), Me.dtBIL_005.BIII1AltreVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1AltreVarColumn), value, Me.dtBIL_005.BIII1AltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1AltreVar(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1AltreVarColumn), Me.dtBIL_005.BIII1AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1TotVar As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1TotVarColumn), Me.dtBIL_005.BIII1TotVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1TotVarColumn), value, Me.dtBIL_005.BIII1TotVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1TotVar(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1TotVarColumn), Me.dtBIL_005.BIII1TotVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1Costo As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1CostoColumn), Me.dtBIL_005.BIII1CostoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1CostoColumn), value, Me.dtBIL_005.BIII1CostoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1Costo(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1CostoColumn), Me.dtBIL_005.BIII1CostoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1RivalTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1RivalTotColumn), Me.dtBIL_005.BIII1RivalTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1RivalTotColumn), value, Me.dtBIL_005.BIII1RivalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1RivalTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1RivalTotColumn), Me.dtBIL_005.BIII1RivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII1SvalTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1SvalTotColumn), Me.dtBIL_005.BIII1SvalTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII1SvalTotColumn), value, Me.dtBIL_005.BIII1SvalTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII1SvalTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII1SvalTotColumn), Me.dtBIL_005.BIII1SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII3 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3Column), Me.dtBIL_005.BIII3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII3Column), value, Me.dtBIL_005.BIII3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII3(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3Column), Me.dtBIL_005.BIII3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_BIII3 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.Q_BIII3Column), Me.dtBIL_005.Q_BIII3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.Q_BIII3Column), value, Me.dtBIL_005.Q_BIII3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_BIII3(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.Q_BIII3Column), Me.dtBIL_005.Q_BIII3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII3Incre As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3IncreColumn), Me.dtBIL_005.BIII3IncreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII3IncreColumn), value, Me.dtBIL_005.BIII3IncreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII3Incre(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3IncreColumn), Me.dtBIL_005.BIII3IncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII3Decre As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3DecreColumn), Me.dtBIL_005.BIII3DecreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII3DecreColumn), value, Me.dtBIL_005.BIII3DecreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII3Decre(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3DecreColumn), Me.dtBIL_005.BIII3DecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII3Sval As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3SvalColumn), Me.dtBIL_005.BIII3SvalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII3SvalColumn), value, Me.dtBIL_005.BIII3SvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII3Sval(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3SvalColumn), Me.dtBIL_005.BIII3SvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII3Rival As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3RivalColumn), Me.dtBIL_005.BIII3RivalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII3RivalColumn), value, Me.dtBIL_005.BIII3RivalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII3Rival(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3RivalColumn), Me.dtBIL_005.BIII3RivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII3Ricla As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3RiclaColumn), Me.dtBIL_005.BIII3RiclaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII3RiclaColumn), value, Me.dtBIL_005.BIII3RiclaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII3Ricla(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3RiclaColumn), Me.dtBIL_005.BIII3RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII3AltreVar As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3AltreVarColumn), Me.dtBIL_005.BIII3AltreVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII3AltreVarColumn), value, Me.dtBIL_005.BIII3AltreVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII3AltreVar(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII3AltreVarColumn), Me.dtBIL_005.BIII3AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits DataRowBase
        
        Public Property BIII2aOltre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2aOltreColumn), Me.dtBIL_005.BIII2aOltreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2aOltreColumn), value, Me.dtBIL_005.BIII2aOltreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2aOltre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2aOltreColumn), Me.dtBIL_005.BIII2aOltreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2aOltre5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2aOltre5Column), Me.dtBIL_005.BIII2aOltre5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2aOltre5Column), value, Me.dtBIL_005.BIII2aOltre5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2aOltre5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2aOltre5Column), Me.dtBIL_005.BIII2aOltre5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2b() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bColumn), Me.dtBIL_005.BIII2bColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2bColumn), value, Me.dtBIL_005.BIII2bColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2b(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bColumn), Me.dtBIL_005.BIII2bColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2bVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bVarColumn), Me.dtBIL_005.BIII2bVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2bVarColumn), value, Me.dtBIL_005.BIII2bVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2bVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bVarColumn), Me.dtBIL_005.BIII2bVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2bEntro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bEntroColumn), Me.dtBIL_005.BIII2bEntroColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2bEntroColumn), value, Me.dtBIL_005.BIII2bEntroColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2bEntro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bEntroColumn), Me.dtBIL_005.BIII2bEntroColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2bOltre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bOltreColumn), Me.dtBIL_005.BIII2bOltreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2bOltreColumn), value, Me.dtBIL_005.BIII2bOltreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2bOltre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bOltreColumn), Me.dtBIL_005.BIII2bOltreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2bOltre5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bOltre5Column), Me.dtBIL_005.BIII2bOltre5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2bOltre5Column), value, Me.dtBIL_005.BIII2bOltre5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2bOltre5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2bOltre5Column), Me.dtBIL_005.BIII2bOltre5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2c() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cColumn), Me.dtBIL_005.BIII2cColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2cColumn), value, Me.dtBIL_005.BIII2cColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2c(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cColumn), Me.dtBIL_005.BIII2cColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2cVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cVarColumn), Me.dtBIL_005.BIII2cVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2cVarColumn), value, Me.dtBIL_005.BIII2cVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2cVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cVarColumn), Me.dtBIL_005.BIII2cVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2cEntro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cEntroColumn), Me.dtBIL_005.BIII2cEntroColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2cEntroColumn), value, Me.dtBIL_005.BIII2cEntroColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2cEntro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cEntroColumn), Me.dtBIL_005.BIII2cEntroColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2cOltre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cOltreColumn), Me.dtBIL_005.BIII2cOltreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2cOltreColumn), value, Me.dtBIL_005.BIII2cOltreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2cOltre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cOltreColumn), Me.dtBIL_005.BIII2cOltreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2cOltre5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cOltre5Column), Me.dtBIL_005.BIII2cOltre5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2cOltre5Column), value, Me.dtBIL_005.BIII2cOltre5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2cOltre5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2cOltre5Column), Me.dtBIL_005.BIII2cOltre5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2d() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dColumn), Me.dtBIL_005.BIII2dColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dColumn), value, Me.dtBIL_005.BIII2dColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2d(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dColumn), Me.dtBIL_005.BIII2dColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dVarColumn), Me.dtBIL_005.BIII2dVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dVarColumn), value, Me.dtBIL_005.BIII2dVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dVarColumn), Me.dtBIL_005.BIII2dVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dEntro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dEntroColumn), Me.dtBIL_005.BIII2dEntroColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dEntroColumn), value, Me.dtBIL_005.BIII2dEntroColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dEntro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dEntroColumn), Me.dtBIL_005.BIII2dEntroColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dOltre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dOltreColumn), Me.dtBIL_005.BIII2dOltreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dOltreColumn), value, Me.dtBIL_005.BIII2dOltreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dOltre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dOltreColumn), Me.dtBIL_005.BIII2dOltreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dOltre5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dOltre5Column), Me.dtBIL_005.BIII2dOltre5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dOltre5Column), value, Me.dtBIL_005.BIII2dOltre5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dOltre5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dOltre5Column), Me.dtBIL_005.BIII2dOltre5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dbis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisColumn), Me.dtBIL_005.BIII2dbisColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dbisColumn), value, Me.dtBIL_005.BIII2dbisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dbis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisColumn), Me.dtBIL_005.BIII2dbisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dbisVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisVarColumn), Me.dtBIL_005.BIII2dbisVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dbisVarColumn), value, Me.dtBIL_005.BIII2dbisVarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dbisVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisVarColumn), Me.dtBIL_005.BIII2dbisVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dbisEntro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisEntroColumn), Me.dtBIL_005.BIII2dbisEntroColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dbisEntroColumn), value, Me.dtBIL_005.BIII2dbisEntroColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dbisEntro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisEntroColumn), Me.dtBIL_005.BIII2dbisEntroColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dbisOltre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisOltreColumn), Me.dtBIL_005.BIII2dbisOltreColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dbisOltreColumn), value, Me.dtBIL_005.BIII2dbisOltreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dbisOltre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisOltreColumn), Me.dtBIL_005.BIII2dbisOltreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIII2dbisOltre5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisOltre5Column), Me.dtBIL_005.BIII2dbisOltre5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIII2dbisOltre5Column), value, Me.dtBIL_005.BIII2dbisOltre5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIII2dbisOltre5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIII2dbisOltre5Column), Me.dtBIL_005.BIII2dbisOltre5Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property CII5quaterRetro(ByVal bolNegative As Boolean) As Long
            Get
                Dim temp As Object = Me(Me.dtBIL_005.CII5quaterRetroColumn)
                CII5quaterRetro = Me.GetFieldlong(temp, Me.dtBIL_005.CII5quaterRetroColumn.ColumnName, bolNegative)
                Me(Me.dtBIL_005.CII5quaterRetroColumn) = temp
            End Get
		End Property
		
		Public Property CIIRetro As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIIRetroColumn)
				CIIRetro = Me.GetFieldlong(temp, Me.dtBIL_005.CIIRetroColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIIRetroColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIIRetroColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIIRetroColumn.ColumnName)
				Me(Me.dtBIL_005.CIIRetroColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIIRetro(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIIRetroColumn)
				CIIRetro = Me.GetFieldlong(temp, Me.dtBIL_005.CIIRetroColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIIRetroColumn) = temp
			End Get
		End Property
		
		Public Property CommentoCIIRetro As String
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CommentoCIIRetroColumn)
				CommentoCIIRetro = Me.GetFieldString(temp, Me.dtBIL_005.CommentoCIIRetroColumn.ColumnName)
				Me(Me.dtBIL_005.CommentoCIIRetroColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CommentoCIIRetroColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CommentoCIIRetroColumn.ColumnName)
				Me(Me.dtBIL_005.CommentoCIIRetroColumn) = temp
			End Set
		End Property
		
		Public Property CommentoCII As String
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CommentoCIIColumn)
				CommentoCII = Me.GetFieldString(temp, Me.dtBIL_005.CommentoCIIColumn.ColumnName)
				Me(Me.dtBIL_005.CommentoCIIColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CommentoCIIColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CommentoCIIColumn.ColumnName)
				Me(Me.dtBIL_005.CommentoCIIColumn) = temp
			End Set
		End Property
		
		Public Property IntroCIII As String
			Get
				Dim temp As Object = Me(Me.dtBIL_005.IntroCIIIColumn)
				IntroCIII = Me.GetFieldString(temp, Me.dtBIL_005.IntroCIIIColumn.ColumnName)
				Me(Me.dtBIL_005.IntroCIIIColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.IntroCIIIColumn)
				Me.SetField(temp, value, Me.dtBIL_005.IntroCIIIColumn.ColumnName)
				Me(Me.dtBIL_005.IntroCIIIColumn) = temp
			End Set
		End Property
		
		Public Property CIII1 As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII1Column)
				CIII1 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII1Column.ColumnName, False)
				Me(Me.dtBIL_005.CIII1Column) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII1Column)
				Me.SetField(temp, value, Me.dtBIL_005.CIII1Column.ColumnName)
				Me(Me.dtBIL_005.CIII1Column) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII1(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII1Column)
				CIII1 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII1Column.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII1Column) = temp
			End Get
		End Property
		
		Public Property CIII1Var As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII1VarColumn)
				CIII1Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII1VarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII1VarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII1VarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII1VarColumn.ColumnName)
				Me(Me.dtBIL_005.CIII1VarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII1Var(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII1VarColumn)
				CIII1Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII1VarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII1VarColumn) = temp
			End Get
		End Property
		
		Public Property CIII2 As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII2Column)
				CIII2 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII2Column.ColumnName, False)
				Me(Me.dtBIL_005.CIII2Column) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII2Column)
				Me.SetField(temp, value, Me.dtBIL_005.CIII2Column.ColumnName)
				Me(Me.dtBIL_005.CIII2Column) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII2(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII2Column)
				CIII2 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII2Column.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII2Column) = temp
			End Get
		End Property
		
		Public Property CIII2Var As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII2VarColumn)
				CIII2Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII2VarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII2VarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII2VarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII2VarColumn.ColumnName)
				Me(Me.dtBIL_005.CIII2VarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII2Var(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII2VarColumn)
				CIII2Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII2VarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII2VarColumn) = temp
			End Get
		End Property
		
		Public Property CIII3 As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII3Column)
				CIII3 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII3Column.ColumnName, False)
				Me(Me.dtBIL_005.CIII3Column) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII3Column)
				Me.SetField(temp, value, Me.dtBIL_005.CIII3Column.ColumnName)
				Me(Me.dtBIL_005.CIII3Column) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII3(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII3Column)
				CIII3 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII3Column.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII3Column) = temp
			End Get
		End Property
		
		Public Property CIII3Var As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII3VarColumn)
				CIII3Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII3VarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII3VarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII3VarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII3VarColumn.ColumnName)
				Me(Me.dtBIL_005.CIII3VarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII3Var(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII3VarColumn)
				CIII3Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII3VarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII3VarColumn) = temp
			End Get
		End Property
		
		Public Property CIII3bis As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII3bisColumn)
				CIII3bis = Me.GetFieldlong(temp, Me.dtBIL_005.CIII3bisColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII3bisColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII3bisColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII3bisColumn.ColumnName)
				Me(Me.dtBIL_005.CIII3bisColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII3bis(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII3bisColumn)
				CIII3bis = Me.GetFieldlong(temp, Me.dtBIL_005.CIII3bisColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII3bisColumn) = temp
			End Get
		End Property
		
		Public Property CIII3bisVar As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII3bisVarColumn)
				CIII3bisVar = Me.GetFieldlong(temp, Me.dtBIL_005.CIII3bisVarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII3bisVarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII3bisVarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII3bisVarColumn.ColumnName)
				Me(Me.dtBIL_005.CIII3bisVarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII3bisVar(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII3bisVarColumn)
				CIII3bisVar = Me.GetFieldlong(temp, Me.dtBIL_005.CIII3bisVarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII3bisVarColumn) = temp
			End Get
		End Property
		
		Public Property CIII4 As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII4Column)
				CIII4 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII4Column.ColumnName, False)
				Me(Me.dtBIL_005.CIII4Column) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII4Column)
				Me.SetField(temp, value, Me.dtBIL_005.CIII4Column.ColumnName)
				Me(Me.dtBIL_005.CIII4Column) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII4(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII4Column)
				CIII4 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII4Column.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII4Column) = temp
			End Get
		End Property
		
		Public Property CIII4Var As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII4VarColumn)
				CIII4Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII4VarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII4VarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII4VarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII4VarColumn.ColumnName)
				Me(Me.dtBIL_005.CIII4VarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII4Var(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII4VarColumn)
				CIII4Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII4VarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII4VarColumn) = temp
			End Get
		End Property
		
		Public Property CIII5 As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII5Column)
				CIII5 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII5Column.ColumnName, False)
				Me(Me.dtBIL_005.CIII5Column) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII5Column)
				Me.SetField(temp, value, Me.dtBIL_005.CIII5Column.ColumnName)
				Me(Me.dtBIL_005.CIII5Column) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII5(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII5Column)
				CIII5 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII5Column.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII5Column) = temp
			End Get
		End Property
		
		Public Property CIII5Var As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII5VarColumn)
				CIII5Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII5VarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII5VarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII5VarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII5VarColumn.ColumnName)
				Me(Me.dtBIL_005.CIII5VarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII5Var(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII5VarColumn)
				CIII5Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII5VarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII5VarColumn) = temp
			End Get
		End Property
		
		Public Property CIII6 As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII6Column)
				CIII6 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII6Column.ColumnName, False)
				Me(Me.dtBIL_005.CIII6Column) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII6Column)
				Me.SetField(temp, value, Me.dtBIL_005.CIII6Column.ColumnName)
				Me(Me.dtBIL_005.CIII6Column) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII6(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII6Column)
				CIII6 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII6Column.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII6Column) = temp
			End Get
		End Property
		
		Public Property CIII6Var As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII6VarColumn)
				CIII6Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII6VarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII6VarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII6VarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII6VarColumn.ColumnName)
				Me(Me.dtBIL_005.CIII6VarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII6Var(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII6VarColumn)
				CIII6Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII6VarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII6VarColumn) = temp
			End Get
		End Property
		
		Public Property CIII7 As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII7Column)
				CIII7 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII7Column.ColumnName, False)
				Me(Me.dtBIL_005.CIII7Column) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII7Column)
				Me.SetField(temp, value, Me.dtBIL_005.CIII7Column.ColumnName)
				Me(Me.dtBIL_005.CIII7Column) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII7(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII7Column)
				CIII7 = Me.GetFieldlong(temp, Me.dtBIL_005.CIII7Column.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII7Column) = temp
			End Get
		End Property
		
		Public Property CIII7Var As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII7VarColumn)
				CIII7Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII7VarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIII7VarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIII7VarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIII7VarColumn.ColumnName)
				Me(Me.dtBIL_005.CIII7VarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII7Var(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIII7VarColumn)
				CIII7Var = Me.GetFieldlong(temp, Me.dtBIL_005.CIII7VarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIII7VarColumn) = temp
			End Get
		End Property
		
		Public Property CIII As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIIIColumn)
				CIII = Me.GetFieldlong(temp, Me.dtBIL_005.CIIIColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIIIColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIIIColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIIIColumn.ColumnName)
				Me(Me.dtBIL_005.CIIIColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIII(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIIIColumn)
				CIII = Me.GetFieldlong(temp, Me.dtBIL_005.CIIIColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIIIColumn) = temp
			End Get
		End Property
		
		Public Property CIIIVar As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIIIVarColumn)
				CIIIVar = Me.GetFieldlong(temp, Me.dtBIL_005.CIIIVarColumn.ColumnName, False)
				Me(Me.dtBIL_005.CIIIVarColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CIIIVarColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CIIIVarColumn.ColumnName)
				Me(Me.dtBIL_005.CIIIVarColumn) = temp
			End Set
		End Property
		
		Public ReadOnly Property CIIIVar(ByVal bolNegative As Boolean) As Long
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CIIIVarColumn)
				CIIIVar = Me.GetFieldlong(temp, Me.dtBIL_005.CIIIVarColumn.ColumnName, bolNegative)
				Me(Me.dtBIL_005.CIIIVarColumn) = temp
			End Get
		End Property
		
		Public Property CommentoCIII As String
			Get
				Dim temp As Object = Me(Me.dtBIL_005.CommentoCIIIColumn)
				CommentoCIII = Me.GetFieldString(temp, Me.dtBIL_005.CommentoCIIIColumn.ColumnName)
				Me(Me.dtBIL_005.CommentoCIIIColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.CommentoCIIIColumn)
				Me.SetField(temp, value, Me.dtBIL_005.CommentoCIIIColumn.ColumnName)
				Me(Me.dtBIL_005.CommentoCIIIColumn) = temp
			End Set
		End Property
		
		Public Property IntroPartContrAC As String
			Get
				Dim temp As Object = Me(Me.dtBIL_005.IntroPartContrACColumn)
				IntroPartContrAC = Me.GetFieldString(temp, Me.dtBIL_005.IntroPartContrACColumn.ColumnName)
				Me(Me.dtBIL_005.IntroPartContrACColumn) = temp
			End Get
			Set
				Dim temp As Object = Me(Me.dtBIL_005.IntroPartContrACColumn)
				Me.SetField(temp, value, Me.dtBIL_005.IntroPartContrACColumn.ColumnName)
				Me(Me.dtBIL_005.IntroPartContrACColumn) = temp
			End Set
		End Property
		
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property TotDettD(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.TotDettDColumn), Me.dtBIL_005.TotDettDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_TotDettD() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.Q_TotDettDColumn), Me.dtBIL_005.Q_TotDettDColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.Q_TotDettDColumn), value, Me.dtBIL_005.Q_TotDettDColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_TotDettD(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.Q_TotDettDColumn), Me.dtBIL_005.Q_TotDettDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CommentoD() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.CommentoDColumn), Me.dtBIL_005.CommentoDColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.CommentoDColumn), value, Me.dtBIL_005.CommentoDColumn.ColumnName)
            End Set
        End Property
        
        Public Property IntroOneri() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.IntroOneriColumn), Me.dtBIL_005.IntroOneriColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.IntroOneriColumn), value, Me.dtBIL_005.IntroOneriColumn.ColumnName)
            End Set
        End Property
        
        Public Property BI1Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI1OneriColumn), Me.dtBIL_005.BI1OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BI1OneriColumn), value, Me.dtBIL_005.BI1OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI1OneriColumn), Me.dtBIL_005.BI1OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI2OneriColumn), Me.dtBIL_005.BI2OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BI2OneriColumn), value, Me.dtBIL_005.BI2OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI2OneriColumn), Me.dtBIL_005.BI2OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI3Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI3OneriColumn), Me.dtBIL_005.BI3OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BI3OneriColumn), value, Me.dtBIL_005.BI3OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI3Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI3OneriColumn), Me.dtBIL_005.BI3OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI4Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI4OneriColumn), Me.dtBIL_005.BI4OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BI4OneriColumn), value, Me.dtBIL_005.BI4OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI4Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI4OneriColumn), Me.dtBIL_005.BI4OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI5Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI5OneriColumn), Me.dtBIL_005.BI5OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BI5OneriColumn), value, Me.dtBIL_005.BI5OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI5Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BI5OneriColumn), Me.dtBIL_005.BI5OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIAltre() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BIAltreColumn), Me.dtBIL_005.BIAltreColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BIAltreColumn), value, Me.dtBIL_005.BIAltreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIAltre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BIAltreColumn), Me.dtBIL_005.BIAltreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII1Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII1OneriColumn), Me.dtBIL_005.BII1OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BII1OneriColumn), value, Me.dtBIL_005.BII1OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII1Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII1OneriColumn), Me.dtBIL_005.BII1OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII2Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII2OneriColumn), Me.dtBIL_005.BII2OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BII2OneriColumn), value, Me.dtBIL_005.BII2OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII2Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII2OneriColumn), Me.dtBIL_005.BII2OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII3Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3OneriColumn), Me.dtBIL_005.BII3OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BII3OneriColumn), value, Me.dtBIL_005.BII3OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII3Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII3OneriColumn), Me.dtBIL_005.BII3OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4OneriColumn), Me.dtBIL_005.BII4OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BII4OneriColumn), value, Me.dtBIL_005.BII4OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII4OneriColumn), Me.dtBIL_005.BII4OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII5Oneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5OneriColumn), Me.dtBIL_005.BII5OneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BII5OneriColumn), value, Me.dtBIL_005.BII5OneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII5Oneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BII5OneriColumn), Me.dtBIL_005.BII5OneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ProdottiOneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.ProdottiOneriColumn), Me.dtBIL_005.ProdottiOneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.ProdottiOneriColumn), value, Me.dtBIL_005.ProdottiOneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ProdottiOneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.ProdottiOneriColumn), Me.dtBIL_005.ProdottiOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property LavoriOneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.LavoriOneriColumn), Me.dtBIL_005.LavoriOneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.LavoriOneriColumn), value, Me.dtBIL_005.LavoriOneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property LavoriOneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.LavoriOneriColumn), Me.dtBIL_005.LavoriOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ProdFinitiOneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.ProdFinitiOneriColumn), Me.dtBIL_005.ProdFinitiOneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.ProdFinitiOneriColumn), value, Me.dtBIL_005.ProdFinitiOneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ProdFinitiOneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.ProdFinitiOneriColumn), Me.dtBIL_005.ProdFinitiOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AccontiOneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.AccontiOneriColumn), Me.dtBIL_005.AccontiOneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.AccontiOneriColumn), value, Me.dtBIL_005.AccontiOneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AccontiOneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.AccontiOneriColumn), Me.dtBIL_005.AccontiOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotaleOneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.TotaleOneriColumn), Me.dtBIL_005.TotaleOneriColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.TotaleOneriColumn), value, Me.dtBIL_005.TotaleOneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotaleOneri(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.TotaleOneriColumn), Me.dtBIL_005.TotaleOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIOneriAbb() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BIOneriAbbColumn), Me.dtBIL_005.BIOneriAbbColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BIOneriAbbColumn), value, Me.dtBIL_005.BIOneriAbbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIOneriAbb(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BIOneriAbbColumn), Me.dtBIL_005.BIOneriAbbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIIOneriAbb() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BIIOneriAbbColumn), Me.dtBIL_005.BIIOneriAbbColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.BIIOneriAbbColumn), value, Me.dtBIL_005.BIIOneriAbbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIIOneriAbb(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.BIIOneriAbbColumn), Me.dtBIL_005.BIIOneriAbbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RimOneriAbb() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.RimOneriAbbColumn), Me.dtBIL_005.RimOneriAbbColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.RimOneriAbbColumn), value, Me.dtBIL_005.RimOneriAbbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RimOneriAbb(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.RimOneriAbbColumn), Me.dtBIL_005.RimOneriAbbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CommentoOneri() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.CommentoOneriColumn), Me.dtBIL_005.CommentoOneriColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_005.CommentoOneriColumn), value, Me.dtBIL_005.CommentoOneriColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property BITotUtiFndAmmo As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BITotUtiFndAmmoColumn), Me.dtBIL_005.BITotUtiFndAmmoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BITotUtiFndAmmoColumn), value, Me.dtBIL_005.BITotUtiFndAmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BITotUtiFndAmmo(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BITotUtiFndAmmoColumn), Me.dtBIL_005.BITotUtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIITotUtiFndAmmo As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIITotUtiFndAmmoColumn), Me.dtBIL_005.BIITotUtiFndAmmoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIITotUtiFndAmmoColumn), value, Me.dtBIL_005.BIITotUtiFndAmmoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIITotUtiFndAmmo(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIITotUtiFndAmmoColumn), Me.dtBIL_005.BIITotUtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BITotUtiFndSval As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BITotUtiFndSvalColumn), Me.dtBIL_005.BITotUtiFndSvalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BITotUtiFndSvalColumn), value, Me.dtBIL_005.BITotUtiFndSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BITotUtiFndSval(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BITotUtiFndSvalColumn), Me.dtBIL_005.BITotUtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIITotUtiFndSval As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIITotUtiFndSvalColumn), Me.dtBIL_005.BIITotUtiFndSvalColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIITotUtiFndSvalColumn), value, Me.dtBIL_005.BIITotUtiFndSvalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIITotUtiFndSval(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIITotUtiFndSvalColumn), Me.dtBIL_005.BIITotUtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B_Ammo_Abbr_Flag As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.B_Ammo_Abbr_FlagColumn), Me.dtBIL_005.B_Ammo_Abbr_FlagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.B_Ammo_Abbr_FlagColumn), value, Me.dtBIL_005.B_Ammo_Abbr_FlagColumn.ColumnName)
            End Set
        End Property
        
        Public Property B_Sval_Abbr_Flag As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.B_Sval_Abbr_FlagColumn), Me.dtBIL_005.B_Sval_Abbr_FlagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.B_Sval_Abbr_FlagColumn), value, Me.dtBIL_005.B_Sval_Abbr_FlagColumn.ColumnName)
            End Set
        End Property
        
        Public Property BI_Ammo_Ord_Flag As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.BI_Ammo_Ord_FlagColumn), Me.dtBIL_005.BI_Ammo_Ord_FlagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI_Ammo_Ord_FlagColumn), value, Me.dtBIL_005.BI_Ammo_Ord_FlagColumn.ColumnName)
            End Set
        End Property
        
        Public Property BI_Sval_Ord_Flag As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.BI_Sval_Ord_FlagColumn), Me.dtBIL_005.BI_Sval_Ord_FlagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI_Sval_Ord_FlagColumn), value, Me.dtBIL_005.BI_Sval_Ord_FlagColumn.ColumnName)
            End Set
        End Property
        
        Public Property BII_Ammo_Ord_Flag As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.BII_Ammo_Ord_FlagColumn), Me.dtBIL_005.BII_Ammo_Ord_FlagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BII_Ammo_Ord_FlagColumn), value, Me.dtBIL_005.BII_Ammo_Ord_FlagColumn.ColumnName)
            End Set
        End Property
        
        Public Property BII_Sval_Ord_Flag As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.BII_Sval_Ord_FlagColumn), Me.dtBIL_005.BII_Sval_Ord_FlagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BII_Sval_Ord_FlagColumn), value, Me.dtBIL_005.BII_Sval_Ord_FlagColumn.ColumnName)
            End Set
        End Property
        
        Public Property BI1AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI1AltreVarTotColumn), Me.dtBIL_005.BI1AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI1AltreVarTotColumn), value, Me.dtBIL_005.BI1AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI1AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI1AltreVarTotColumn), Me.dtBIL_005.BI1AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI2AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI2AltreVarTotColumn), Me.dtBIL_005.BI2AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI2AltreVarTotColumn), value, Me.dtBIL_005.BI2AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI2AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI2AltreVarTotColumn), Me.dtBIL_005.BI2AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI3AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI3AltreVarTotColumn), Me.dtBIL_005.BI3AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI3AltreVarTotColumn), value, Me.dtBIL_005.BI3AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI3AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI3AltreVarTotColumn), Me.dtBIL_005.BI3AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI4AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI4AltreVarTotColumn), Me.dtBIL_005.BI4AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI4AltreVarTotColumn), value, Me.dtBIL_005.BI4AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI4AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI4AltreVarTotColumn), Me.dtBIL_005.BI4AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI5AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI5AltreVarTotColumn), Me.dtBIL_005.BI5AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI5AltreVarTotColumn), value, Me.dtBIL_005.BI5AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI5AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI5AltreVarTotColumn), Me.dtBIL_005.BI5AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI6AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI6AltreVarTotColumn), Me.dtBIL_005.BI6AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI6AltreVarTotColumn), value, Me.dtBIL_005.BI6AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI6AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI6AltreVarTotColumn), Me.dtBIL_005.BI6AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BI7AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI7AltreVarTotColumn), Me.dtBIL_005.BI7AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BI7AltreVarTotColumn), value, Me.dtBIL_005.BI7AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BI7AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BI7AltreVarTotColumn), Me.dtBIL_005.BI7AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIAltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIAltreVarTotColumn), Me.dtBIL_005.BIAltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIAltreVarTotColumn), value, Me.dtBIL_005.BIAltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BIAltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BIAltreVarTotColumn), Me.dtBIL_005.BIAltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BIAltreVarTot_Flag As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_005.BIAltreVarTot_FlagColumn), Me.dtBIL_005.BIAltreVarTot_FlagColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BIAltreVarTot_FlagColumn), value, Me.dtBIL_005.BIAltreVarTot_FlagColumn.ColumnName)
            End Set
        End Property
        
        Public Property BII1AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII1AltreVarTotColumn), Me.dtBIL_005.BII1AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BII1AltreVarTotColumn), value, Me.dtBIL_005.BII1AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII1AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII1AltreVarTotColumn), Me.dtBIL_005.BII1AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII2AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII2AltreVarTotColumn), Me.dtBIL_005.BII2AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BII2AltreVarTotColumn), value, Me.dtBIL_005.BII2AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII2AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII2AltreVarTotColumn), Me.dtBIL_005.BII2AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII3AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII3AltreVarTotColumn), Me.dtBIL_005.BII3AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BII3AltreVarTotColumn), value, Me.dtBIL_005.BII3AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII3AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII3AltreVarTotColumn), Me.dtBIL_005.BII3AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BII4AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII4AltreVarTotColumn), Me.dtBIL_005.BII4AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BII4AltreVarTotColumn), value, Me.dtBIL_005.BII4AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BII4AltreVarTot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII4AltreVarTotColumn), Me.dtBIL_005.BII4AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property BII5AltreVarTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.BII5AltreVarTotColumn), Me.dtBIL_005.BII5AltreVarTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.BII5AltreVarTotColumn), value, Me.dtBIL_005.BII5AltreVarTotColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property Blocca146() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca146Column), Me.dtBIL_005.Blocca146Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca146Column), value, Me.dtBIL_005.Blocca146Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca138() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca138Column), Me.dtBIL_005.Blocca138Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca138Column), value, Me.dtBIL_005.Blocca138Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca142() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca142Column), Me.dtBIL_005.Blocca142Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca142Column), value, Me.dtBIL_005.Blocca142Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca140() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca140Column), Me.dtBIL_005.Blocca140Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca140Column), value, Me.dtBIL_005.Blocca140Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca141() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca141Column), Me.dtBIL_005.Blocca141Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca141Column), value, Me.dtBIL_005.Blocca141Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca147() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca147Column), Me.dtBIL_005.Blocca147Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca147Column), value, Me.dtBIL_005.Blocca147Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca139() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca139Column), Me.dtBIL_005.Blocca139Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca139Column), value, Me.dtBIL_005.Blocca139Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca144() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca144Column), Me.dtBIL_005.Blocca144Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca144Column), value, Me.dtBIL_005.Blocca144Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca137() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca137Column), Me.dtBIL_005.Blocca137Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca137Column), value, Me.dtBIL_005.Blocca137Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca135() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca135Column), Me.dtBIL_005.Blocca135Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca135Column), value, Me.dtBIL_005.Blocca135Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca126() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca126Column), Me.dtBIL_005.Blocca126Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca126Column), value, Me.dtBIL_005.Blocca126Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca127() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca127Column), Me.dtBIL_005.Blocca127Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca127Column), value, Me.dtBIL_005.Blocca127Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca130() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca130Column), Me.dtBIL_005.Blocca130Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca130Column), value, Me.dtBIL_005.Blocca130Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca131() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.Blocca131Column), Me.dtBIL_005.Blocca131Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.Blocca131Column), value, Me.dtBIL_005.Blocca131Column.ColumnName)
            End Set
        End Property
        
        Public Property BloccaN86() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.BloccaN86Column), Me.dtBIL_005.BloccaN86Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_005.BloccaN86Column), value, Me.dtBIL_005.BloccaN86Column.ColumnName)
            End Set
        End Property
        
        Public Property _BIL_001RowParent() As _BIL_001Row
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BIL_001BIL_005")),_BIL_001Row)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("BIL_001BIL_005"))
            End Set
        End Property
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_006DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Friend Sub New()
            MyBase.New("BIL_006")
            Me.InitClass()
            MyBase.NomeDatabase = "BNSTUDIO"
            MyBase.YearForDbUnico = "0000"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 2
            MyBase.ProgramNs = "obbedor"
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            MyBase.NomeDatabase = "BNSTUDIO"
            MyBase.YearForDbUnico = "0000"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 2
            MyBase.ProgramNs = "obbedor"
        End Sub
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_006DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Public ReadOnly Property D3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD3
            End Get
        End Property
        
        Public ReadOnly Property VarD3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD3
            End Get
        End Property
        
        Public ReadOnly Property EntroD3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD3
            End Get
        End Property
        
        Public ReadOnly Property OltreD3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD3
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D3
            End Get
        End Property
        
        Public ReadOnly Property D4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD4
            End Get
        End Property
        
        Public ReadOnly Property VarD4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD4
            End Get
        End Property
        
        Public ReadOnly Property EntroD4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD4
            End Get
        End Property
        
        Public ReadOnly Property OltreD4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD4
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D4
            End Get
        End Property
        
        Public ReadOnly Property D5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD5
            End Get
        End Property
        
        Public ReadOnly Property VarD5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD5
            End Get
        End Property
        
        Public ReadOnly Property EntroD5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD5
            End Get
        End Property
        
        Public ReadOnly Property OltreD5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD5
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D5
            End Get
        End Property
        
        Public ReadOnly Property D6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD6
            End Get
        End Property
        
        Public ReadOnly Property VarD6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD6
            End Get
        End Property
        
        Public ReadOnly Property EntroD6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD6
            End Get
        End Property
        
        Public ReadOnly Property OltreD6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD6
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D6
            End Get
        End Property
        
        Public ReadOnly Property D7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD7
            End Get
        End Property
        
        Public ReadOnly Property VarD7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD7
            End Get
        End Property
        
        Public ReadOnly Property EntroD7LeasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD7Leas
            End Get
        End Property
        
        Public ReadOnly Property EntroD7AltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD7Altri
            End Get
        End Property
        
        Public ReadOnly Property EntroD7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD7
            End Get
        End Property
        
        Public ReadOnly Property OltreD7LeasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD7Leas
            End Get
        End Property
        
        Public ReadOnly Property OltreD7AltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD7Altri
            End Get
        End Property
        
        Public ReadOnly Property OltreD7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD7
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D7
            End Get
        End Property
        
        Public ReadOnly Property D8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD8
            End Get
        End Property
        
        Public ReadOnly Property VarD8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD8
            End Get
        End Property
        
        Public ReadOnly Property EntroD8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD8
            End Get
        End Property
        
        Public ReadOnly Property OltreD8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD8
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D8
            End Get
        End Property
        
        Public ReadOnly Property D9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD9
            End Get
        End Property
        
        Public ReadOnly Property VarD9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD9
            End Get
        End Property
        
        Public ReadOnly Property EntroD9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD9
            End Get
        End Property
        
        Public ReadOnly Property OltreD9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD9
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D9
            End Get
        End Property
        
        Public ReadOnly Property D10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD10
            End Get
        End Property
        
        Public ReadOnly Property VarD10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD10
            End Get
        End Property
        
        Public ReadOnly Property EntroD10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD10
            End Get
        End Property
        
        Public ReadOnly Property OltreD10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD10
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D10
            End Get
        End Property
        
        Public ReadOnly Property D11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD11
            End Get
        End Property
        
        Public ReadOnly Property VarD11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD11
            End Get
        End Property
        
        Public ReadOnly Property EntroD11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD11
            End Get
        End Property
        
        Public ReadOnly Property OltreD11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD11
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D11
            End Get
        End Property
        
        Public ReadOnly Property D11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD11b
            End Get
        End Property
        
        Public ReadOnly Property VarD11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD11b
            End Get
        End Property
        
        Public ReadOnly Property EntroD11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD11b
            End Get
        End Property
        
        Public ReadOnly Property OltreD11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD11b
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D11b
            End Get
        End Property
        
        Public ReadOnly Property D12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD12
            End Get
        End Property
        
        Public ReadOnly Property VarD12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD12
            End Get
        End Property
        
        Public ReadOnly Property EntroD12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD12
            End Get
        End Property
        
        Public ReadOnly Property OltreD12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD12
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D12
            End Get
        End Property
        
        Public ReadOnly Property D12DaContabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD12DaContab
            End Get
        End Property
        
        Public ReadOnly Property D12DaImposteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD12DaImposte
            End Get
        End Property
        
        Public ReadOnly Property D13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD13
            End Get
        End Property
        
        Public ReadOnly Property VarD13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD13
            End Get
        End Property
        
        Public ReadOnly Property EntroD13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD13
            End Get
        End Property
        
        Public ReadOnly Property OltreD13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD13
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D13
            End Get
        End Property
        
        Public ReadOnly Property D14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcD14
            End Get
        End Property
        
        Public ReadOnly Property VarD14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD14
            End Get
        End Property
        
        Public ReadOnly Property EntroD14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD14
            End Get
        End Property
        
        Public ReadOnly Property OltreD14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD14
            End Get
        End Property
        
        Public ReadOnly Property Oltre5D14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D14
            End Get
        End Property
        
        Public ReadOnly Property DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD
            End Get
        End Property
        
        Public ReadOnly Property VarDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarD
            End Get
        End Property
        
        Public ReadOnly Property EntroDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD
            End Get
        End Property
        
        Public ReadOnly Property OltreDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD
            End Get
        End Property
        
        Public ReadOnly Property Oltre5DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltre5D
            End Get
        End Property
        
        Public ReadOnly Property CommentoVarDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoVarD
            End Get
        End Property
        
        Public ReadOnly Property IntroDAreaGeoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroDAreaGeo
            End Get
        End Property
        
        Public ReadOnly Property Q_D1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D1
            End Get
        End Property
        
        Public ReadOnly Property Q_D2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D2
            End Get
        End Property
        
        Public ReadOnly Property Q_D3GeoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D3Geo
            End Get
        End Property
        
        Public ReadOnly Property Q_D4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D4
            End Get
        End Property
        
        Public ReadOnly Property Q_D5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D5
            End Get
        End Property
        
        Public ReadOnly Property Q_D6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D6
            End Get
        End Property
        
        Public ReadOnly Property Q_D7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D7
            End Get
        End Property
        
        Public ReadOnly Property Q_D8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D8
            End Get
        End Property
        
        Public ReadOnly Property Q_D9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D9
            End Get
        End Property
        
        Public ReadOnly Property Q_D10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D10
            End Get
        End Property
        
        Public ReadOnly Property Q_D11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D11
            End Get
        End Property
        
        Public ReadOnly Property Q_D11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D11b
            End Get
        End Property
        
        Public ReadOnly Property Q_D12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D12
            End Get
        End Property
        
        Public ReadOnly Property Q_D13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D13
            End Get
        End Property
        
        Public ReadOnly Property Q_D14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D14
            End Get
        End Property
        
        Public ReadOnly Property CommentoDAreaGeoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoDAreaGeo
            End Get
        End Property
        
        Public ReadOnly Property IntroDGaranzieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroDGaranzie
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD1
            End Get
        End Property
        
        Public ReadOnly Property PegniD1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD1
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD1
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD1
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD1
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD2
            End Get
        End Property
        
        Public ReadOnly Property PegniD2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD2
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD2
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD2
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD2
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD3
            End Get
        End Property
        
        Public ReadOnly Property PegniD3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD3
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD3
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD3
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD3
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD4
            End Get
        End Property
        
        Public ReadOnly Property PegniD4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD4
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD4
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD4
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD4
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD5
            End Get
        End Property
        
        Public ReadOnly Property PegniD5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD5
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD5
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD5
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD5
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD6
            End Get
        End Property
        
        Public ReadOnly Property PegniD6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD6
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD6
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD6
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD6
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD7
            End Get
        End Property
        
        Public ReadOnly Property PegniD7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD7
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD7
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD7
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD7
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD8
            End Get
        End Property
        
        Public ReadOnly Property PegniD8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD8
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD8
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD8
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD8
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD9
            End Get
        End Property
        
        Public ReadOnly Property PegniD9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD9
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD9
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD9
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD9
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD10
            End Get
        End Property
        
        Public ReadOnly Property PegniD10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD10
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD10
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD10
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD10
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD11
            End Get
        End Property
        
        Public ReadOnly Property PegniD11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD11
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD11
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD11
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD11
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD11b
            End Get
        End Property
        
        Public ReadOnly Property PegniD11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD11b
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD11b
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD11b
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD11bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD11b
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD12
            End Get
        End Property
        
        Public ReadOnly Property PegniD12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD12
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD12
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD12
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD12
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD13
            End Get
        End Property
        
        Public ReadOnly Property PegniD13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD13
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD13
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD13
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD13
            End Get
        End Property
        
        Public ReadOnly Property IpotecheD14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD14
            End Get
        End Property
        
        Public ReadOnly Property PegniD14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD14
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiD14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD14
            End Get
        End Property
        
        Public ReadOnly Property TotGaraD14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD14
            End Get
        End Property
        
        Public ReadOnly Property NoGaraD14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD14
            End Get
        End Property
        
        Public ReadOnly Property IpotecheDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheD
            End Get
        End Property
        
        Public ReadOnly Property PegniDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniD
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiD
            End Get
        End Property
        
        Public ReadOnly Property TotGaraDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraD
            End Get
        End Property
        
        Public ReadOnly Property NoGaraDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraD
            End Get
        End Property
        
        Public ReadOnly Property IpotecheDAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIpotecheDAbb
            End Get
        End Property
        
        Public ReadOnly Property PegniDAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPegniDAbb
            End Get
        End Property
        
        Public ReadOnly Property PrivilegiDAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrivilegiDAbb
            End Get
        End Property
        
        Public ReadOnly Property TotGaraDAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotGaraDAbb
            End Get
        End Property
        
        Public ReadOnly Property NoGaraDAbbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNoGaraDAbb
            End Get
        End Property
        
        Public ReadOnly Property CommentoDGaranzieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoDGaranzie
            End Get
        End Property
        
        Public ReadOnly Property IntroDRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroDRetro
            End Get
        End Property
        
        Public ReadOnly Property DRetroBancheColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroBanche
            End Get
        End Property
        
        Public ReadOnly Property DRetroAlFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroAlFin
            End Get
        End Property
        
        Public ReadOnly Property DRetroVsFoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroVsFo
            End Get
        End Property
        
        Public ReadOnly Property DRetroVsContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroVsContr
            End Get
        End Property
        
        Public ReadOnly Property DRetroVsCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroVsColl
            End Get
        End Property
        
        Public ReadOnly Property DRetroVsAntiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroVsAnti
            End Get
        End Property
        
        Public ReadOnly Property DRetroVsConControllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroVsConControll
            End Get
        End Property
        
        Public ReadOnly Property DRetroAltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroAltri
            End Get
        End Property
        
        Public ReadOnly Property DRetroTotaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDRetroTotale
            End Get
        End Property
        
        Public ReadOnly Property CommentoDRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoDRetro
            End Get
        End Property
        
        Public ReadOnly Property IntroFinaSociColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroFinaSoci
            End Get
        End Property
        
        Public ReadOnly Property Q_D3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_D3
            End Get
        End Property
        
        Public ReadOnly Property QuotaPostScaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQuotaPostSca
            End Get
        End Property
        
        Public ReadOnly Property CommentoFinaSociColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoFinaSoci
            End Get
        End Property
        
        Public ReadOnly Property CommentoDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoD
            End Get
        End Property
        
        Public ReadOnly Property IntroEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntroE
            End Get
        End Property
        
        Public ReadOnly Property RateiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRatei
            End Get
        End Property
        
        Public ReadOnly Property VarRateiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarRatei
            End Get
        End Property
        
        Public ReadOnly Property AltriRiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriRisc
            End Get
        End Property
        
        Public ReadOnly Property VarAltriRiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarAltriRisc
            End Get
        End Property
        
        Public ReadOnly Property EColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE
            End Get
        End Property
        
        Public ReadOnly Property Q_EColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_E
            End Get
        End Property
        
        Public ReadOnly Property VarEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVarE
            End Get
        End Property
        
        Public ReadOnly Property IncludiDettEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiDettE
            End Get
        End Property
        
        Public ReadOnly Property TotDettEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotDettE
            End Get
        End Property
        
        Public ReadOnly Property Q_TotDettEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettE
            End Get
        End Property
        
        Public ReadOnly Property CommentoEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoE
            End Get
        End Property
        
        Public ReadOnly Property CommentoPassivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoPassivo
            End Get
        End Property
        
        Public ReadOnly Property CommentoCOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCommentoCO
            End Get
        End Property
        
        Public ReadOnly Property CapSoc01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapSoc01
            End Get
        End Property
        
        Public ReadOnly Property CapSoc02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapSoc02
            End Get
        End Property
        
        Public ReadOnly Property RisLeg01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisLeg01
            End Get
        End Property
        
        Public ReadOnly Property RisLeg02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisLeg02
            End Get
        End Property
        
        Public ReadOnly Property AltreRis01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreRis01
            End Get
        End Property
        
        Public ReadOnly Property AltreRis02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreRis02
            End Get
        End Property
        
        Public ReadOnly Property UtPerd01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtPerd01
            End Get
        End Property
        
        Public ReadOnly Property UtPerd02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtPerd02
            End Get
        End Property
        
        Public ReadOnly Property RisNetto01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisNetto01
            End Get
        End Property
        
        Public ReadOnly Property RisNetto02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRisNetto02
            End Get
        End Property
        
        Public ReadOnly Property PatrNettoTer02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPatrNettoTer02
            End Get
        End Property
        
        Public ReadOnly Property Totale01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotale01
            End Get
        End Property
        
        Public ReadOnly Property Totale02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotale02
            End Get
        End Property
        
        Public ReadOnly Property ElimPartCons01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcElimPartCons01
            End Get
        End Property
        
        Public ReadOnly Property ElimPartCons02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcElimPartCons02
            End Get
        End Property
        
        Public ReadOnly Property ElimDiffVal01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcElimDiffVal01
            End Get
        End Property
        
        Public ReadOnly Property ElimDiffVal02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcElimDiffVal02
            End Get
        End Property
        
        Public ReadOnly Property ElimDiv01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcElimDiv01
            End Get
        End Property
        
        Public ReadOnly Property ElimDiv02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcElimDiv02
            End Get
        End Property
        
        Public ReadOnly Property ElimCess01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcElimCess01
            End Get
        End Property
        
        Public ReadOnly Property ElimCess02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcElimCess02
            End Get
        End Property
        
        Public ReadOnly Property AltreVar01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreVar01
            End Get
        End Property
        
        Public ReadOnly Property AltreVar02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltreVar02
            End Get
        End Property
        
        Public ReadOnly Property ArrEuro01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcArrEuro01
            End Get
        End Property
        
        Public ReadOnly Property ArrEuro02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcArrEuro02
            End Get
        End Property
        
        Public ReadOnly Property PatrNetto01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPatrNetto01
            End Get
        End Property
        
        Public ReadOnly Property PatrNetto02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPatrNetto02
            End Get
        End Property
        
        Public ReadOnly Property BilConsolidato01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBilConsolidato01
            End Get
        End Property
        
        Public ReadOnly Property BilConsolidato02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBilConsolidato02
            End Get
        End Property
        
        Public ReadOnly Property SaldoIniC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoIniC1
            End Get
        End Property
        
        Public ReadOnly Property AumCapSocC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAumCapSocC1
            End Get
        End Property
        
        Public ReadOnly Property VersamAziC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVersamAziC1
            End Get
        End Property
        
        Public ReadOnly Property PerdEsPreC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsPreC1
            End Get
        End Property
        
        Public ReadOnly Property PerdEsCorC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsCorC1
            End Get
        End Property
        
        Public ReadOnly Property DividendiC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDividendiC1
            End Get
        End Property
        
        Public ReadOnly Property UtiPerdEsC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPerdEsC1
            End Get
        End Property
        
        Public ReadOnly Property DifferenzeC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDifferenzeC1
            End Get
        End Property
        
        Public ReadOnly Property AltriMoviC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriMoviC1
            End Get
        End Property
        
        Public ReadOnly Property SaldoChiuC1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoChiuC1
            End Get
        End Property
        
        Public ReadOnly Property SaldoIniC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoIniC2
            End Get
        End Property
        
        Public ReadOnly Property AumCapSocC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAumCapSocC2
            End Get
        End Property
        
        Public ReadOnly Property VersamAziC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVersamAziC2
            End Get
        End Property
        
        Public ReadOnly Property PerdEsPreC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsPreC2
            End Get
        End Property
        
        Public ReadOnly Property PerdEsCorC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsCorC2
            End Get
        End Property
        
        Public ReadOnly Property DividendiC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDividendiC2
            End Get
        End Property
        
        Public ReadOnly Property UtiPerdEsC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPerdEsC2
            End Get
        End Property
        
        Public ReadOnly Property DifferenzeC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDifferenzeC2
            End Get
        End Property
        
        Public ReadOnly Property AltriMoviC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriMoviC2
            End Get
        End Property
        
        Public ReadOnly Property SaldoChiuC2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoChiuC2
            End Get
        End Property
        
        Public ReadOnly Property SaldoIniC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoIniC3
            End Get
        End Property
        
        Public ReadOnly Property AumCapSocC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAumCapSocC3
            End Get
        End Property
        
        Public ReadOnly Property VersamAziC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVersamAziC3
            End Get
        End Property
        
        Public ReadOnly Property PerdEsPreC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsPreC3
            End Get
        End Property
        
        Public ReadOnly Property PerdEsCorC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsCorC3
            End Get
        End Property
        
        Public ReadOnly Property DividendiC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDividendiC3
            End Get
        End Property
        
        Public ReadOnly Property UtiPerdEsC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPerdEsC3
            End Get
        End Property
        
        Public ReadOnly Property DifferenzeC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDifferenzeC3
            End Get
        End Property
        
        Public ReadOnly Property AltriMoviC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriMoviC3
            End Get
        End Property
        
        Public ReadOnly Property SaldoChiuC3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoChiuC3
            End Get
        End Property
        
        Public ReadOnly Property SaldoIniC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoIniC4
            End Get
        End Property
        
        Public ReadOnly Property AumCapSocC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAumCapSocC4
            End Get
        End Property
        
        Public ReadOnly Property VersamAziC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVersamAziC4
            End Get
        End Property
        
        Public ReadOnly Property PerdEsPreC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsPreC4
            End Get
        End Property
        
        Public ReadOnly Property PerdEsCorC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsCorC4
            End Get
        End Property
        
        Public ReadOnly Property DividendiC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDividendiC4
            End Get
        End Property
        
        Public ReadOnly Property UtiPerdEsC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPerdEsC4
            End Get
        End Property
        
        Public ReadOnly Property DifferenzeC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDifferenzeC4
            End Get
        End Property
        
        Public ReadOnly Property AltriMoviC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriMoviC4
            End Get
        End Property
        
        Public ReadOnly Property SaldoChiuC4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoChiuC4
            End Get
        End Property
        
        Public ReadOnly Property SaldoIniC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoIniC5
            End Get
        End Property
        
        Public ReadOnly Property AumCapSocC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAumCapSocC5
            End Get
        End Property
        
        Public ReadOnly Property VersamAziC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVersamAziC5
            End Get
        End Property
        
        Public ReadOnly Property PerdEsPreC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsPreC5
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class _BIL_006DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property PerdEsCorC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsCorC5
            End Get
        End Property
        
        Public ReadOnly Property DividendiC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDividendiC5
            End Get
        End Property
        
        Public ReadOnly Property UtiPerdEsC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPerdEsC5
            End Get
        End Property
        
        Public ReadOnly Property DifferenzeC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDifferenzeC5
            End Get
        End Property
        
        Public ReadOnly Property AltriMoviC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriMoviC5
            End Get
        End Property
        
        Public ReadOnly Property SaldoChiuC5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoChiuC5
            End Get
        End Property
        
        Public ReadOnly Property SaldoIniC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoIniC6
            End Get
        End Property
        
        Public ReadOnly Property AumCapSocC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAumCapSocC6
            End Get
        End Property
        
        Public ReadOnly Property VersamAziC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVersamAziC6
            End Get
        End Property
        
        Public ReadOnly Property PerdEsPreC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsPreC6
            End Get
        End Property
        
        Public ReadOnly Property PerdEsCorC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsCorC6
            End Get
        End Property
        
        Public ReadOnly Property DividendiC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDividendiC6
            End Get
        End Property
        
        Public ReadOnly Property UtiPerdEsC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPerdEsC6
            End Get
        End Property
        
        Public ReadOnly Property DifferenzeC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDifferenzeC6
            End Get
        End Property
        
        Public ReadOnly Property AltriMoviC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriMoviC6
            End Get
        End Property
        
        Public ReadOnly Property SaldoChiuC6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoChiuC6
            End Get
        End Property
        
        Public ReadOnly Property SaldoIniC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoIniC7
            End Get
        End Property
        
        Public ReadOnly Property AumCapSocC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAumCapSocC7
            End Get
        End Property
        
        Public ReadOnly Property VersamAziC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcVersamAziC7
            End Get
        End Property
        
        Public ReadOnly Property PerdEsPreC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsPreC7
            End Get
        End Property
        
        Public ReadOnly Property PerdEsCorC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdEsCorC7
            End Get
        End Property
        
        Public ReadOnly Property DividendiC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDividendiC7
            End Get
        End Property
        
        Public ReadOnly Property UtiPerdEsC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiPerdEsC7
            End Get
        End Property
        
        Public ReadOnly Property DifferenzeC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDifferenzeC7
            End Get
        End Property
        
        Public ReadOnly Property AltriMoviC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriMoviC7
            End Get
        End Property
        
        Public ReadOnly Property SaldoChiuC7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoChiuC7
            End Get
        End Property
        
        Public ReadOnly Property IncludiPNConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIncludiPNCons
            End Get
        End Property
        
        Public ReadOnly Property EscludiDGeoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludiDGeo
            End Get
        End Property
        
        Public ReadOnly Property EscludiDRetroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludiDRetro
            End Get
        End Property
        
        Public ReadOnly Property EscludiRateiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludiRatei
            End Get
        End Property
        
        Public ReadOnly Property EscludiDOltre5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludiDOltre5
            End Get
        End Property
        
        Public ReadOnly Property BloccaPNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBloccaPN
            End Get
        End Property
        
        Public ReadOnly Property BloccaPNAVIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBloccaPNAVII
            End Get
        End Property
        
        Public ReadOnly Property BloccaBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBloccaB
            End Get
        End Property
        
        Public ReadOnly Property BloccaCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBloccaC
            End Get
        End Property
        
        Public ReadOnly Property BloccaDebAssColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBloccaDebAss
            End Get
        End Property
        
        Public ReadOnly Property BloccaFinSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBloccaFinSoc
            End Get
        End Property
        
        Public ReadOnly Property BloccaEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBloccaE
            End Get
        End Property
        
        Public ReadOnly Property Q_AIXCopColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_AIXCop
            End Get
        End Property
        
        Public ReadOnly Property AIXCopAttrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAIXCopAttr
            End Get
        End Property
        
        Public ReadOnly Property AIXCopAltreDestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAIXCopAltreDest
            End Get
        End Property
        
        Public ReadOnly Property AIXCopIncreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAIXCopIncre
            End Get
        End Property
        
        Public ReadOnly Property AIXCopDecreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAIXCopDecre
            End Get
        End Property
        
        Public ReadOnly Property AIXCopRiclaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAIXCopRicla
            End Get
        End Property
        
        Public ReadOnly Property AVIII_UtiliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAVIII_Utili
            End Get
        End Property
        
        Public ReadOnly Property AVIII_PerditeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAVIII_Perdite
            End Get
        End Property
        
        Public ReadOnly Property EntroD_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroD_Flag
            End Get
        End Property
        
        Public ReadOnly Property OltreD_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreD_Flag
            End Get
        End Property
        
        Public ReadOnly Property EntroDAbb_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEntroDAbb_Flag
            End Get
        End Property
        
        Public ReadOnly Property OltreDAbb_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOltreDAbb_Flag
            End Get
        End Property
        
        Public ReadOnly Property D_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_Flag
            End Get
        End Property
        
        Public ReadOnly Property AIXEse_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAIXEse_Flag
            End Get
        End Property
        
        Public ReadOnly Property UtileTerzi_FlaGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtileTerzi_FlaG
            End Get
        End Property
        
        Public ReadOnly Property TotDettOrigUtiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotDettOrigUti
            End Get
        End Property
        
        Public ReadOnly Property Q_TotDettOrigUtiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_TotDettOrigUti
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
        
        Public ReadOnly Property FondiGiusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFondiGius
            End Get
        End Property
        
        Public ReadOnly Property AltriFondiGiusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriFondiGius
            End Get
        End Property
        
        Public ReadOnly Property EditCampiPNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEditCampiPN
            End Get
        End Property
        
        Public ReadOnly Property EditCampiPNAVIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEditCampiPNAVII
            End Get
        End Property
        
        Public ReadOnly Property EditCampiBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEditCampiB
            End Get
        End Property
        
        Public ReadOnly Property EditCampiCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEditCampiC
            End Get
        End Property
        
        Public ReadOnly Property EditCampiDebAssColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEditCampiDebAss
            End Get
        End Property
        
        Public ReadOnly Property ProvenienzaPNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvenienzaPN
            End Get
        End Property
        
        Public ReadOnly Property ProvenienzaPNAVIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvenienzaPNAVII
            End Get
        End Property
        
        Public ReadOnly Property ProvenienzaBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvenienzaB
            End Get
        End Property
        
        Public ReadOnly Property ProvenienzaCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvenienzaC
            End Get
        End Property
        
        Public ReadOnly Property ProvenienzaDebAssColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvenienzaDebAss
            End Get
        End Property
        
        Public ReadOnly Property Q_CapSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_CapSoc
            End Get
        End Property
        
        Public ReadOnly Property Q_RiserveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_Riserve
            End Get
        End Property
        
        Public ReadOnly Property Q_RisConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_RisCons
            End Get
        End Property
        
        Public ReadOnly Property Q_DiffConvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_DiffConv
            End Get
        End Property
        
        Public ReadOnly Property Q_UtPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_UtPerd
            End Get
        End Property
        
        Public ReadOnly Property Q_UtPerdEsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQ_UtPerdEs
            End Get
        End Property
        
        Public ReadOnly Property Blocca166Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcBlocca166
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _BIL_006Row
            Get
                Return CType(Me.Rows(index),_BIL_006Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _BIL_006DataTable = CType(MyBase.Clone,_BIL_006DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_BIL_006Row() As _BIL_006Row
            Return CType(Me.NewRow,_BIL_006Row)
        End Function
        
        Public Sub Remove_BIL_006Row(ByVal row As _BIL_006Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_BIL_006Row(ByVal row As _BIL_006Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _BIL_006Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_BIL_006Row)
        End Function
        
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _BIL_006Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}),_BIL_006Row)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _BIL_006Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtBIL_006 As _BIL_006DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dtBIL_006 = CType(Me.Table,_BIL_006DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.FLAGColumn), Me.dtBIL_006.FLAGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.FLAGColumn), value, Me.dtBIL_006.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DataVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.DataVarColumn), Me.dtBIL_006.DataVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.DataVarColumn), value, Me.dtBIL_006.DataVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.OraVarColumn), Me.dtBIL_006.OraVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.OraVarColumn), value, Me.dtBIL_006.OraVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.FlagEditColumn), Me.dtBIL_006.FlagEditColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.FlagEditColumn), value, Me.dtBIL_006.FlagEditColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadre() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.ChiavePadreColumn), Me.dtBIL_006.ChiavePadreColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.ChiavePadreColumn), value, Me.dtBIL_006.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.ChiaveCustomColumn), Me.dtBIL_006.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.ChiaveCustomColumn), value, Me.dtBIL_006.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        
        Public Property AIXEse() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXEseColumn), Me.dtBIL_006.AIXEseColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AIXEseColumn), value, Me.dtBIL_006.AIXEseColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AIXEse(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXEseColumn), Me.dtBIL_006.AIXEseColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AIXCop() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXCopColumn), Me.dtBIL_006.AIXCopColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AIXCopColumn), value, Me.dtBIL_006.AIXCopColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AIXCop(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.AIXCopColumn), Me.dtBIL_006.AIXCopColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AIXRipDa() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_006.AIXRipDaColumn), Me.dtBIL_006.AIXRipDaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.AIXRipDaColumn), value, Me.dtBIL_006.AIXRipDaColumn.ColumnName)
            End Set
        End Property
        
        Public Property RipDifArroPN() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.RipDifArroPNColumn), Me.dtBIL_006.RipDifArroPNColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RipDifArroPNColumn), value, Me.dtBIL_006.RipDifArroPNColumn.ColumnName)
            End Set
        End Property
        
        Public Property TotPass() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.TotPassColumn), Me.dtBIL_006.TotPassColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.TotPassColumn), value, Me.dtBIL_006.TotPassColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotPass(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.TotPassColumn), Me.dtBIL_006.TotPassColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B2aRipDa() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_006.B2aRipDaColumn), Me.dtBIL_006.B2aRipDaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.B2aRipDaColumn), value, Me.dtBIL_006.B2aRipDaColumn.ColumnName)
            End Set
        End Property
        
        Public Property B2a() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.B2aColumn), Me.dtBIL_006.B2aColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.B2aColumn), value, Me.dtBIL_006.B2aColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B2a(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.B2aColumn), Me.dtBIL_006.B2aColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B2b() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.B2bColumn), Me.dtBIL_006.B2bColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.B2bColumn), value, Me.dtBIL_006.B2bColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B2b(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.B2bColumn), Me.dtBIL_006.B2bColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EntroDAbb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroDAbbColumn), Me.dtBIL_006.EntroDAbbColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.EntroDAbbColumn), value, Me.dtBIL_006.EntroDAbbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EntroDAbb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.EntroDAbbColumn), Me.dtBIL_006.EntroDAbbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property OltreDAbb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreDAbbColumn), Me.dtBIL_006.OltreDAbbColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.OltreDAbbColumn), value, Me.dtBIL_006.OltreDAbbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property OltreDAbb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.OltreDAbbColumn), Me.dtBIL_006.OltreDAbbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Oltre5DAbb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5DAbbColumn), Me.dtBIL_006.Oltre5DAbbColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.Oltre5DAbbColumn), value, Me.dtBIL_006.Oltre5DAbbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Oltre5DAbb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.Oltre5DAbbColumn), Me.dtBIL_006.Oltre5DAbbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RisConso() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RisConsoColumn), Me.dtBIL_006.RisConsoColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RisConsoColumn), value, Me.dtBIL_006.RisConsoColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_006Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property PossibAII() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_006.PossibAIIColumn), Me.dtBIL_006.PossibAIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.PossibAIIColumn), Value, Me.dtBIL_006.PossibAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property QuotaAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.QuotaAIIColumn), Me.dtBIL_006.QuotaAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.QuotaAIIColumn), Value, Me.dtBIL_006.QuotaAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepCopPerdAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAIIColumn), Me.dtBIL_006.RiepCopPerdAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdAIIColumn), Value, Me.dtBIL_006.RiepCopPerdAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepCopPerdIAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAIIColumn), Me.dtBIL_006.RiepCopPerdIAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIAIIColumn), Value, Me.dtBIL_006.RiepCopPerdIAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepCopPerdIIAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAIIColumn), Me.dtBIL_006.RiepCopPerdIIAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIIAIIColumn), Value, Me.dtBIL_006.RiepCopPerdIIAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepCopPerdIIIAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAIIColumn), Me.dtBIL_006.RiepCopPerdIIIAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIIIAIIColumn), Value, Me.dtBIL_006.RiepCopPerdIIIAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepAltreAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAIIColumn), Me.dtBIL_006.RiepAltreAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreAIIColumn), Value, Me.dtBIL_006.RiepAltreAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepAltreIAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAIIColumn), Me.dtBIL_006.RiepAltreIAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIAIIColumn), Value, Me.dtBIL_006.RiepAltreIAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepAltreIIAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAIIColumn), Me.dtBIL_006.RiepAltreIIAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIIAIIColumn), Value, Me.dtBIL_006.RiepAltreIIAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepAltreIIIAII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAIIColumn), Me.dtBIL_006.RiepAltreIIIAIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIIIAIIColumn), Value, Me.dtBIL_006.RiepAltreIIIAIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property OrigineAIII() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_006.OrigineAIIIColumn), Me.dtBIL_006.OrigineAIIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.OrigineAIIIColumn), Value, Me.dtBIL_006.OrigineAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property PossibAIII() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_006.PossibAIIIColumn), Me.dtBIL_006.PossibAIIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.PossibAIIIColumn), Value, Me.dtBIL_006.PossibAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property QuotaAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.QuotaAIIIColumn), Me.dtBIL_006.QuotaAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.QuotaAIIIColumn), Value, Me.dtBIL_006.QuotaAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepCopPerdAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAIIIColumn), Me.dtBIL_006.RiepCopPerdAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdAIIIColumn), Value, Me.dtBIL_006.RiepCopPerdAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepCopPerdIAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAIIIColumn), Me.dtBIL_006.RiepCopPerdIAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIAIIIColumn), Value, Me.dtBIL_006.RiepCopPerdIAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepCopPerdIIAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAIIIColumn), Me.dtBIL_006.RiepCopPerdIIAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIIAIIIColumn), Value, Me.dtBIL_006.RiepCopPerdIIAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepCopPerdIIIAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAIIIColumn), Me.dtBIL_006.RiepCopPerdIIIAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepCopPerdIIIAIIIColumn), Value, Me.dtBIL_006.RiepCopPerdIIIAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepAltreAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAIIIColumn), Me.dtBIL_006.RiepAltreAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreAIIIColumn), Value, Me.dtBIL_006.RiepAltreAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepAltreIAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAIIIColumn), Me.dtBIL_006.RiepAltreIAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIAIIIColumn), Value, Me.dtBIL_006.RiepAltreIAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepAltreIIAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAIIIColumn), Me.dtBIL_006.RiepAltreIIAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIIAIIIColumn), Value, Me.dtBIL_006.RiepAltreIIAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property RiepAltreIIIAIII(Optional ByVal bolNegative As Boolean = False) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAIIIColumn), Me.dtBIL_006.RiepAltreIIIAIIIColumn.ColumnName, bolNegative)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.RiepAltreIIIAIIIColumn), Value, Me.dtBIL_006.RiepAltreIIIAIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property OrigineAIV() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_006.OrigineAIVColumn), Me.dtBIL_006.OrigineAIVColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.OrigineAIVColumn), Value, Me.dtBIL_006.OrigineAIVColumn.ColumnName)
            End Set
        End Property
        
        Public Property PossibAIV() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_006.PossibAIVColumn), Me.dtBIL_006.PossibAIVColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dtBIL_006.PossibAIVColumn), Value, Me.dtBIL_006.PossibAIVColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_006Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property RiepCopPerdIIIAVII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVIIColumn), Me.dtBIL_006.RiepCopPerdIIIAVIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepCopPerdIIIAVIIColumn), Value, Me.dtBIL_006.RiepCopPerdIIIAVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIIIAVII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVIIColumn), Me.dtBIL_006.RiepCopPerdIIIAVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreAVII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVIIColumn), Me.dtBIL_006.RiepAltreAVIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepAltreAVIIColumn), Value, Me.dtBIL_006.RiepAltreAVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreAVII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVIIColumn), Me.dtBIL_006.RiepAltreAVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIAVII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVIIColumn), Me.dtBIL_006.RiepAltreIAVIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepAltreIAVIIColumn), Value, Me.dtBIL_006.RiepAltreIAVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIAVII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVIIColumn), Me.dtBIL_006.RiepAltreIAVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIIAVII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVIIColumn), Me.dtBIL_006.RiepAltreIIAVIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepAltreIIAVIIColumn), Value, Me.dtBIL_006.RiepAltreIIAVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIIAVII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVIIColumn), Me.dtBIL_006.RiepAltreIIAVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIIIAVII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVIIColumn), Me.dtBIL_006.RiepAltreIIIAVIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepAltreIIIAVIIColumn), Value, Me.dtBIL_006.RiepAltreIIIAVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIIIAVII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVIIColumn), Me.dtBIL_006.RiepAltreIIIAVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImportoAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.ImportoAVIIIColumn), Me.dtBIL_006.ImportoAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.ImportoAVIIIColumn), Value, Me.dtBIL_006.ImportoAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImportoAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.ImportoAVIIIColumn), Me.dtBIL_006.ImportoAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property OrigineAVIII() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.OrigineAVIIIColumn), Me.dtBIL_006.OrigineAVIIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_006.OrigineAVIIIColumn), Value, Me.dtBIL_006.OrigineAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property PossibAVIII() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.PossibAVIIIColumn), Me.dtBIL_006.PossibAVIIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_006.PossibAVIIIColumn), Value, Me.dtBIL_006.PossibAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property QuotaAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.QuotaAVIIIColumn), Me.dtBIL_006.QuotaAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.QuotaAVIIIColumn), Value, Me.dtBIL_006.QuotaAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.QuotaAVIIIColumn), Me.dtBIL_006.QuotaAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVIIIColumn), Me.dtBIL_006.RiepCopPerdAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepCopPerdAVIIIColumn), Value, Me.dtBIL_006.RiepCopPerdAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVIIIColumn), Me.dtBIL_006.RiepCopPerdAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdIAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVIIIColumn), Me.dtBIL_006.RiepCopPerdIAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepCopPerdIAVIIIColumn), Value, Me.dtBIL_006.RiepCopPerdIAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVIIIColumn), Me.dtBIL_006.RiepCopPerdIAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdIIAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVIIIColumn), Me.dtBIL_006.RiepCopPerdIIAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepCopPerdIIAVIIIColumn), Value, Me.dtBIL_006.RiepCopPerdIIAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIIAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVIIIColumn), Me.dtBIL_006.RiepCopPerdIIAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdIIIAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVIIIColumn), Me.dtBIL_006.RiepCopPerdIIIAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepCopPerdIIIAVIIIColumn), Value, Me.dtBIL_006.RiepCopPerdIIIAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIIIAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVIIIColumn), Me.dtBIL_006.RiepCopPerdIIIAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVIIIColumn), Me.dtBIL_006.RiepAltreAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepAltreAVIIIColumn), Value, Me.dtBIL_006.RiepAltreAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVIIIColumn), Me.dtBIL_006.RiepAltreAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVIIIColumn), Me.dtBIL_006.RiepAltreIAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepAltreIAVIIIColumn), Value, Me.dtBIL_006.RiepAltreIAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVIIIColumn), Me.dtBIL_006.RiepAltreIAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIIAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVIIIColumn), Me.dtBIL_006.RiepAltreIIAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepAltreIIAVIIIColumn), Value, Me.dtBIL_006.RiepAltreIIAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIIAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVIIIColumn), Me.dtBIL_006.RiepAltreIIAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIIIAVIII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVIIIColumn), Me.dtBIL_006.RiepAltreIIIAVIIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepAltreIIIAVIIIColumn), Value, Me.dtBIL_006.RiepAltreIIIAVIIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIIIAVIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVIIIColumn), Me.dtBIL_006.RiepAltreIIIAVIIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property OrigineAX() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.OrigineAXColumn), Me.dtBIL_006.OrigineAXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_006.OrigineAXColumn), Value, Me.dtBIL_006.OrigineAXColumn.ColumnName)
            End Set
        End Property
        
        Public Property PossibAX() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.PossibAXColumn), Me.dtBIL_006.PossibAXColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtBIL_006.PossibAXColumn), Value, Me.dtBIL_006.PossibAXColumn.ColumnName)
            End Set
        End Property
        
        Public Property QuotaAX() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.QuotaAXColumn), Me.dtBIL_006.QuotaAXColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.QuotaAXColumn), Value, Me.dtBIL_006.QuotaAXColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaAX(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.QuotaAXColumn), Me.dtBIL_006.QuotaAXColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdAX() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAXColumn), Me.dtBIL_006.RiepCopPerdAXColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepCopPerdAXColumn), Value, Me.dtBIL_006.RiepCopPerdAXColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdAX(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAXColumn), Me.dtBIL_006.RiepCopPerdAXColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdIAX() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAXColumn), Me.dtBIL_006.RiepCopPerdIAXColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepCopPerdIAXColumn), Value, Me.dtBIL_006.RiepCopPerdIAXColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIAX(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAXColumn), Me.dtBIL_006.RiepCopPerdIAXColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdIIAX() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAXColumn), Me.dtBIL_006.RiepCopPerdIIAXColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dtBIL_006.RiepCopPerdIIAXColumn), Value, Me.dtBIL_006.RiepCopPerdIIAXColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_006Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ElimDiv01() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ElimDiv01Column), Me.dtBIL_006.ElimDiv01Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.ElimDiv01Column), value, Me.dtBIL_006.ElimDiv01Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ElimDiv01(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ElimDiv01Column), Me.dtBIL_006.ElimDiv01Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ElimDiv02() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ElimDiv02Column), Me.dtBIL_006.ElimDiv02Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.ElimDiv02Column), value, Me.dtBIL_006.ElimDiv02Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ElimDiv02(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ElimDiv02Column), Me.dtBIL_006.ElimDiv02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ElimCess01() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ElimCess01Column), Me.dtBIL_006.ElimCess01Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.ElimCess01Column), value, Me.dtBIL_006.ElimCess01Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ElimCess01(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ElimCess01Column), Me.dtBIL_006.ElimCess01Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ElimCess02() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ElimCess02Column), Me.dtBIL_006.ElimCess02Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.ElimCess02Column), value, Me.dtBIL_006.ElimCess02Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ElimCess02(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ElimCess02Column), Me.dtBIL_006.ElimCess02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltreVar01() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.AltreVar01Column), Me.dtBIL_006.AltreVar01Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.AltreVar01Column), value, Me.dtBIL_006.AltreVar01Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltreVar01(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.AltreVar01Column), Me.dtBIL_006.AltreVar01Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltreVar02() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.AltreVar02Column), Me.dtBIL_006.AltreVar02Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.AltreVar02Column), value, Me.dtBIL_006.AltreVar02Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltreVar02(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.AltreVar02Column), Me.dtBIL_006.AltreVar02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ArrEuro01() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ArrEuro01Column), Me.dtBIL_006.ArrEuro01Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.ArrEuro01Column), value, Me.dtBIL_006.ArrEuro01Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ArrEuro01(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ArrEuro01Column), Me.dtBIL_006.ArrEuro01Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ArrEuro02() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ArrEuro02Column), Me.dtBIL_006.ArrEuro02Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.ArrEuro02Column), value, Me.dtBIL_006.ArrEuro02Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ArrEuro02(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.ArrEuro02Column), Me.dtBIL_006.ArrEuro02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PatrNetto01() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.PatrNetto01Column), Me.dtBIL_006.PatrNetto01Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.PatrNetto01Column), value, Me.dtBIL_006.PatrNetto01Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PatrNetto01(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.PatrNetto01Column), Me.dtBIL_006.PatrNetto01Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PatrNetto02() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.PatrNetto02Column), Me.dtBIL_006.PatrNetto02Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.PatrNetto02Column), value, Me.dtBIL_006.PatrNetto02Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PatrNetto02(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.PatrNetto02Column), Me.dtBIL_006.PatrNetto02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BilConsolidato01() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.BilConsolidato01Column), Me.dtBIL_006.BilConsolidato01Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.BilConsolidato01Column), value, Me.dtBIL_006.BilConsolidato01Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BilConsolidato01(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.BilConsolidato01Column), Me.dtBIL_006.BilConsolidato01Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property BilConsolidato02() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.BilConsolidato02Column), Me.dtBIL_006.BilConsolidato02Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.BilConsolidato02Column), value, Me.dtBIL_006.BilConsolidato02Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property BilConsolidato02(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.BilConsolidato02Column), Me.dtBIL_006.BilConsolidato02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SaldoIniC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.SaldoIniC1Column), Me.dtBIL_006.SaldoIniC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.SaldoIniC1Column), value, Me.dtBIL_006.SaldoIniC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SaldoIniC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.SaldoIniC1Column), Me.dtBIL_006.SaldoIniC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AumCapSocC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.AumCapSocC1Column), Me.dtBIL_006.AumCapSocC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.AumCapSocC1Column), value, Me.dtBIL_006.AumCapSocC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AumCapSocC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.AumCapSocC1Column), Me.dtBIL_006.AumCapSocC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VersamAziC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.VersamAziC1Column), Me.dtBIL_006.VersamAziC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.VersamAziC1Column), value, Me.dtBIL_006.VersamAziC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VersamAziC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.VersamAziC1Column), Me.dtBIL_006.VersamAziC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdEsPreC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.PerdEsPreC1Column), Me.dtBIL_006.PerdEsPreC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.PerdEsPreC1Column), value, Me.dtBIL_006.PerdEsPreC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdEsPreC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.PerdEsPreC1Column), Me.dtBIL_006.PerdEsPreC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdEsCorC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.PerdEsCorC1Column), Me.dtBIL_006.PerdEsCorC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.PerdEsCorC1Column), value, Me.dtBIL_006.PerdEsCorC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdEsCorC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.PerdEsCorC1Column), Me.dtBIL_006.PerdEsCorC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DividendiC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.DividendiC1Column), Me.dtBIL_006.DividendiC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.DividendiC1Column), value, Me.dtBIL_006.DividendiC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DividendiC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.DividendiC1Column), Me.dtBIL_006.DividendiC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property UtiPerdEsC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.UtiPerdEsC1Column), Me.dtBIL_006.UtiPerdEsC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.UtiPerdEsC1Column), value, Me.dtBIL_006.UtiPerdEsC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property UtiPerdEsC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.UtiPerdEsC1Column), Me.dtBIL_006.UtiPerdEsC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DifferenzeC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.DifferenzeC1Column), Me.dtBIL_006.DifferenzeC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.DifferenzeC1Column), value, Me.dtBIL_006.DifferenzeC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DifferenzeC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.DifferenzeC1Column), Me.dtBIL_006.DifferenzeC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltriMoviC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.AltriMoviC1Column), Me.dtBIL_006.AltriMoviC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.AltriMoviC1Column), value, Me.dtBIL_006.AltriMoviC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltriMoviC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.AltriMoviC1Column), Me.dtBIL_006.AltriMoviC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SaldoChiuC1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.SaldoChiuC1Column), Me.dtBIL_006.SaldoChiuC1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dtBIL_006.SaldoChiuC1Column), value, Me.dtBIL_006.SaldoChiuC1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SaldoChiuC1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_006.SaldoChiuC1Column), Me.dtBIL_006.SaldoChiuC1Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _BIL_006Row
        Inherits DataRowBase
        
        Public Property EditCampiB() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dtBIL_006.EditCampiBColumn), Me.dtBIL_006.EditCampiBColumn.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.EditCampiBColumn), value, Me.dtBIL_006.EditCampiBColumn.ColumnName)
            End Set
        End Property
        
        Public Property EditCampiC() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dtBIL_006.EditCampiCColumn), Me.dtBIL_006.EditCampiCColumn.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.EditCampiCColumn), value, Me.dtBIL_006.EditCampiCColumn.ColumnName)
            End Set
        End Property
        
        Public Property EditCampiDebAss() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dtBIL_006.EditCampiDebAssColumn), Me.dtBIL_006.EditCampiDebAssColumn.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.EditCampiDebAssColumn), value, Me.dtBIL_006.EditCampiDebAssColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProvenienzaPN() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_006.ProvenienzaPNColumn), Me.dtBIL_006.ProvenienzaPNColumn.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.ProvenienzaPNColumn), value, Me.dtBIL_006.ProvenienzaPNColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProvenienzaPNAVII() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_006.ProvenienzaPNAVIIColumn), Me.dtBIL_006.ProvenienzaPNAVIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.ProvenienzaPNAVIIColumn), value, Me.dtBIL_006.ProvenienzaPNAVIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProvenienzaB() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_006.ProvenienzaBColumn), Me.dtBIL_006.ProvenienzaBColumn.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.ProvenienzaBColumn), value, Me.dtBIL_006.ProvenienzaBColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProvenienzaC() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_006.ProvenienzaCColumn), Me.dtBIL_006.ProvenienzaCColumn.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.ProvenienzaCColumn), value, Me.dtBIL_006.ProvenienzaCColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProvenienzaDebAss() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dtBIL_006.ProvenienzaDebAssColumn), Me.dtBIL_006.ProvenienzaDebAssColumn.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.ProvenienzaDebAssColumn), value, Me.dtBIL_006.ProvenienzaDebAssColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_CapSoc() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_CapSocColumn), Me.dtBIL_006.Q_CapSocColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.Q_CapSocColumn), value, Me.dtBIL_006.Q_CapSocColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_CapSoc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_CapSocColumn), Me.dtBIL_006.Q_CapSocColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_Riserve() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_RiserveColumn), Me.dtBIL_006.Q_RiserveColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.Q_RiserveColumn), value, Me.dtBIL_006.Q_RiserveColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_Riserve(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_RiserveColumn), Me.dtBIL_006.Q_RiserveColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_RisCons() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_RisConsColumn), Me.dtBIL_006.Q_RisConsColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.Q_RisConsColumn), value, Me.dtBIL_006.Q_RisConsColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_RisCons(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_RisConsColumn), Me.dtBIL_006.Q_RisConsColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_DiffConv() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_DiffConvColumn), Me.dtBIL_006.Q_DiffConvColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.Q_DiffConvColumn), value, Me.dtBIL_006.Q_DiffConvColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_DiffConv(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_DiffConvColumn), Me.dtBIL_006.Q_DiffConvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_UtPerd() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_UtPerdColumn), Me.dtBIL_006.Q_UtPerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.Q_UtPerdColumn), value, Me.dtBIL_006.Q_UtPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_UtPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_UtPerdColumn), Me.dtBIL_006.Q_UtPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_UtPerdEs() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_UtPerdEsColumn), Me.dtBIL_006.Q_UtPerdEsColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.Q_UtPerdEsColumn), value, Me.dtBIL_006.Q_UtPerdEsColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_UtPerdEs(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_UtPerdEsColumn), Me.dtBIL_006.Q_UtPerdEsColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Blocca166() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dtBIL_006.Blocca166Column), Me.dtBIL_006.Blocca166Column.ColumnName)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dtBIL_006.Blocca166Column), value, Me.dtBIL_006.Blocca166Column.ColumnName)
            End Set
        End Property
        
        Public Property _BIL_001RowParent() As _BIL_001Row
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BIL_001BIL_006")),_BIL_001Row)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("BIL_001BIL_006"))
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_008Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtBIL_008 As dsTraBIL_Dichiarazione._BIL_008DataTable
        
        Public Property A() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AColumn), Me.dtBIL_008.AColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.AColumn), value, Me.dtBIL_008.AColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property A(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.AColumn), Me.dtBIL_008.AColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B6a() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B6aColumn), Me.dtBIL_008.B6aColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.B6aColumn), value, Me.dtBIL_008.B6aColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B6a(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B6aColumn), Me.dtBIL_008.B6aColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B6b() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B6bColumn), Me.dtBIL_008.B6bColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.B6bColumn), value, Me.dtBIL_008.B6bColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B6b(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B6bColumn), Me.dtBIL_008.B6bColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B8Canoni() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtBIL_008.B8CanoniColumn), Me.dtBIL_008.B8CanoniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Of Decimal)(Me.Item(Me.dtBIL_008.B8CanoniColumn), value, Me.dtBIL_008.B8CanoniColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B8Canoni(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtBIL_008.B8CanoniColumn), Me.dtBIL_008.B8CanoniColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B8Godimento() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtBIL_008.B8GodimentoColumn), Me.dtBIL_008.B8GodimentoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Of Decimal)(Me.Item(Me.dtBIL_008.B8GodimentoColumn), value, Me.dtBIL_008.B8GodimentoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B8Godimento(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtBIL_008.B8GodimentoColumn), Me.dtBIL_008.B8GodimentoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B9() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B9Column), Me.dtBIL_008.B9Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.B9Column), value, Me.dtBIL_008.B9Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B9(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B9Column), Me.dtBIL_008.B9Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B10() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B10Column), Me.dtBIL_008.B10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.B10Column), value, Me.dtBIL_008.B10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B10Column), Me.dtBIL_008.B10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B11a() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B11aColumn), Me.dtBIL_008.B11aColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.B11aColumn), value, Me.dtBIL_008.B11aColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B11a(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B11aColumn), Me.dtBIL_008.B11aColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B11b() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B11bColumn), Me.dtBIL_008.B11bColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.B11bColumn), value, Me.dtBIL_008.B11bColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B11b(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B11bColumn), Me.dtBIL_008.B11bColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Diff() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.DiffColumn), Me.dtBIL_008.DiffColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.DiffColumn), value, Me.dtBIL_008.DiffColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Diff(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.DiffColumn), Me.dtBIL_008.DiffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DiffArroNeg() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.DiffArroNegColumn), Me.dtBIL_008.DiffArroNegColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.DiffArroNegColumn), value, Me.dtBIL_008.DiffArroNegColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DiffArroNeg(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.DiffArroNegColumn), Me.dtBIL_008.DiffArroNegColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property B141() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B141Column), Me.dtBIL_008.B141Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.B141Column), value, Me.dtBIL_008.B141Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property B141(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.B141Column), Me.dtBIL_008.B141Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C151() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C151Column), Me.dtBIL_008.C151Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C151Column), value, Me.dtBIL_008.C151Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C151(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C151Column), Me.dtBIL_008.C151Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C152() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C152Column), Me.dtBIL_008.C152Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C152Column), value, Me.dtBIL_008.C152Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C152(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C152Column), Me.dtBIL_008.C152Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C153() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C153Column), Me.dtBIL_008.C153Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C153Column), value, Me.dtBIL_008.C153Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C153(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C153Column), Me.dtBIL_008.C153Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C154() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C154Column), Me.dtBIL_008.C154Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C154Column), value, Me.dtBIL_008.C154Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C154(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C154Column), Me.dtBIL_008.C154Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C155() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C155Column), Me.dtBIL_008.C155Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C155Column), value, Me.dtBIL_008.C155Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C155(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C155Column), Me.dtBIL_008.C155Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C15() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C15Column), Me.dtBIL_008.C15Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C15Column), value, Me.dtBIL_008.C15Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C15(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C15Column), Me.dtBIL_008.C15Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16a1() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a1Column), Me.dtBIL_008.C16a1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C16a1Column), value, Me.dtBIL_008.C16a1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16a1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a1Column), Me.dtBIL_008.C16a1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16a2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a2Column), Me.dtBIL_008.C16a2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C16a2Column), value, Me.dtBIL_008.C16a2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16a2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a2Column), Me.dtBIL_008.C16a2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16a3() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a3Column), Me.dtBIL_008.C16a3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C16a3Column), value, Me.dtBIL_008.C16a3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16a3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a3Column), Me.dtBIL_008.C16a3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16a4() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a4Column), Me.dtBIL_008.C16a4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C16a4Column), value, Me.dtBIL_008.C16a4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16a4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a4Column), Me.dtBIL_008.C16a4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16a5() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a5Column), Me.dtBIL_008.C16a5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtBIL_008.C16a5Column), value, Me.dtBIL_008.C16a5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16a5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtBIL_008.C16a5Column), Me.dtBIL_008.C16a5Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_008Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property C16a() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16aColumn), Me.dtBIL_008.C16aColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16aColumn), value, Me.dtBIL_008.C16aColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16a(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16aColumn), Me.dtBIL_008.C16aColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16b() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16bColumn), Me.dtBIL_008.C16bColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16bColumn), value, Me.dtBIL_008.C16bColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16b(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16bColumn), Me.dtBIL_008.C16bColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16c() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16cColumn), Me.dtBIL_008.C16cColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16cColumn), value, Me.dtBIL_008.C16cColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16c(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16cColumn), Me.dtBIL_008.C16cColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16d1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d1Column), Me.dtBIL_008.C16d1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16d1Column), value, Me.dtBIL_008.C16d1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16d1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d1Column), Me.dtBIL_008.C16d1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16d2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d2Column), Me.dtBIL_008.C16d2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16d2Column), value, Me.dtBIL_008.C16d2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16d2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d2Column), Me.dtBIL_008.C16d2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16d3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d3Column), Me.dtBIL_008.C16d3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16d3Column), value, Me.dtBIL_008.C16d3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16d3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d3Column), Me.dtBIL_008.C16d3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16d4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d4Column), Me.dtBIL_008.C16d4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16d4Column), value, Me.dtBIL_008.C16d4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16d4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d4Column), Me.dtBIL_008.C16d4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16d5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d5Column), Me.dtBIL_008.C16d5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16d5Column), value, Me.dtBIL_008.C16d5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16d5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16d5Column), Me.dtBIL_008.C16d5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16d() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16dColumn), Me.dtBIL_008.C16dColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16dColumn), value, Me.dtBIL_008.C16dColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16d(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16dColumn), Me.dtBIL_008.C16dColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C16() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16Column), Me.dtBIL_008.C16Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C16Column), value, Me.dtBIL_008.C16Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C16(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C16Column), Me.dtBIL_008.C16Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C171() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C171Column), Me.dtBIL_008.C171Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C171Column), value, Me.dtBIL_008.C171Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C171(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C171Column), Me.dtBIL_008.C171Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C172() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C172Column), Me.dtBIL_008.C172Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C172Column), value, Me.dtBIL_008.C172Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C172(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C172Column), Me.dtBIL_008.C172Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C173() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C173Column), Me.dtBIL_008.C173Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C173Column), value, Me.dtBIL_008.C173Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C173(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C173Column), Me.dtBIL_008.C173Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C174() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C174Column), Me.dtBIL_008.C174Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C174Column), value, Me.dtBIL_008.C174Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C174(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C174Column), Me.dtBIL_008.C174Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C175() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C175Column), Me.dtBIL_008.C175Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C175Column), value, Me.dtBIL_008.C175Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C175(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C175Column), Me.dtBIL_008.C175Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C17() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C17Column), Me.dtBIL_008.C17Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C17Column), value, Me.dtBIL_008.C17Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C17(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C17Column), Me.dtBIL_008.C17Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C17Bis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C17BisColumn), Me.dtBIL_008.C17BisColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C17BisColumn), value, Me.dtBIL_008.C17BisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C17Bis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C17BisColumn), Me.dtBIL_008.C17BisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C17BisUtili() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C17BisUtiliColumn), Me.dtBIL_008.C17BisUtiliColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C17BisUtiliColumn), value, Me.dtBIL_008.C17BisUtiliColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C17BisUtili(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C17BisUtiliColumn), Me.dtBIL_008.C17BisUtiliColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C17BisPerdite() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C17BisPerditeColumn), Me.dtBIL_008.C17BisPerditeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.C17BisPerditeColumn), value, Me.dtBIL_008.C17BisPerditeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C17BisPerdite(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.C17BisPerditeColumn), Me.dtBIL_008.C17BisPerditeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property C() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.CColumn), Me.dtBIL_008.CColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.CColumn), value, Me.dtBIL_008.CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property C(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.CColumn), Me.dtBIL_008.CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D18a() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.D18aColumn), Me.dtBIL_008.D18aColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.D18aColumn), value, Me.dtBIL_008.D18aColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D18a(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.D18aColumn), Me.dtBIL_008.D18aColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D18b() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.D18bColumn), Me.dtBIL_008.D18bColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.D18bColumn), value, Me.dtBIL_008.D18bColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D18b(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.D18bColumn), Me.dtBIL_008.D18bColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D18c() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.D18cColumn), Me.dtBIL_008.D18cColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.D18cColumn), value, Me.dtBIL_008.D18cColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D18c(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.D18cColumn), Me.dtBIL_008.D18cColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_008Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property ImpDiffAnt_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.ImpDiffAnt_PColumn), Me.dtBIL_008.ImpDiffAnt_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpDiffAnt_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.ImpDiffAnt_CColumn), Me.dtBIL_008.ImpDiffAnt_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.ImpDiffAnt_CColumn), value, Me.dtBIL_008.ImpDiffAnt_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDiffAnt_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.ImpDiffAnt_CColumn), Me.dtBIL_008.ImpDiffAnt_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DiffAntIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffAntIRES_PColumn), Me.dtBIL_008.DiffAntIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.DiffAntIRES_PColumn), value, Me.dtBIL_008.DiffAntIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DiffAntIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffAntIRES_PColumn), Me.dtBIL_008.DiffAntIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DiffAntIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffAntIRES_CColumn), Me.dtBIL_008.DiffAntIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.DiffAntIRES_CColumn), value, Me.dtBIL_008.DiffAntIRES_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DiffAntIRES_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffAntIRES_CColumn), Me.dtBIL_008.DiffAntIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AccDiffIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.AccDiffIRES_PColumn), Me.dtBIL_008.AccDiffIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.AccDiffIRES_PColumn), value, Me.dtBIL_008.AccDiffIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AccDiffIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.AccDiffIRES_PColumn), Me.dtBIL_008.AccDiffIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AccDiffIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.AccDiffIRES_CColumn), Me.dtBIL_008.AccDiffIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.AccDiffIRES_CColumn), value, Me.dtBIL_008.AccDiffIRES_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AccDiffIRES_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.AccDiffIRES_CColumn), Me.dtBIL_008.AccDiffIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RivDiffIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RivDiffIRES_PColumn), Me.dtBIL_008.RivDiffIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.RivDiffIRES_PColumn), value, Me.dtBIL_008.RivDiffIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RivDiffIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RivDiffIRES_PColumn), Me.dtBIL_008.RivDiffIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RivDiffIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RivDiffIRES_CColumn), Me.dtBIL_008.RivDiffIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.RivDiffIRES_CColumn), value, Me.dtBIL_008.RivDiffIRES_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RivDiffIRES_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RivDiffIRES_CColumn), Me.dtBIL_008.RivDiffIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccDiffIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccDiffIRES_PColumn), Me.dtBIL_008.EccDiffIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.EccDiffIRES_PColumn), value, Me.dtBIL_008.EccDiffIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccDiffIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccDiffIRES_PColumn), Me.dtBIL_008.EccDiffIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccDiffIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccDiffIRES_CColumn), Me.dtBIL_008.EccDiffIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.EccDiffIRES_CColumn), value, Me.dtBIL_008.EccDiffIRES_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccDiffIRES_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccDiffIRES_CColumn), Me.dtBIL_008.EccDiffIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccRivDiffIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccRivDiffIRES_PColumn), Me.dtBIL_008.EccRivDiffIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.EccRivDiffIRES_PColumn), value, Me.dtBIL_008.EccRivDiffIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccRivDiffIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccRivDiffIRES_PColumn), Me.dtBIL_008.EccRivDiffIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccRivDiffIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccRivDiffIRES_CColumn), Me.dtBIL_008.EccRivDiffIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.EccRivDiffIRES_CColumn), value, Me.dtBIL_008.EccRivDiffIRES_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccRivDiffIRES_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccRivDiffIRES_CColumn), Me.dtBIL_008.EccRivDiffIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DiffIRESPrec_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffIRESPrec_PColumn), Me.dtBIL_008.DiffIRESPrec_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.DiffIRESPrec_PColumn), value, Me.dtBIL_008.DiffIRESPrec_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DiffIRESPrec_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffIRESPrec_PColumn), Me.dtBIL_008.DiffIRESPrec_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DiffIRESPrec_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffIRESPrec_CColumn), Me.dtBIL_008.DiffIRESPrec_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.DiffIRESPrec_CColumn), value, Me.dtBIL_008.DiffIRESPrec_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DiffIRESPrec_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.DiffIRESPrec_CColumn), Me.dtBIL_008.DiffIRESPrec_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AccAntIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.AccAntIRES_PColumn), Me.dtBIL_008.AccAntIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.AccAntIRES_PColumn), value, Me.dtBIL_008.AccAntIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AccAntIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.AccAntIRES_PColumn), Me.dtBIL_008.AccAntIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AccAntIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.AccAntIRES_CColumn), Me.dtBIL_008.AccAntIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.AccAntIRES_CColumn), value, Me.dtBIL_008.AccAntIRES_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AccAntIRES_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.AccAntIRES_CColumn), Me.dtBIL_008.AccAntIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RivAntIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RivAntIRES_PColumn), Me.dtBIL_008.RivAntIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.RivAntIRES_PColumn), value, Me.dtBIL_008.RivAntIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RivAntIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RivAntIRES_PColumn), Me.dtBIL_008.RivAntIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RivAntIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RivAntIRES_CColumn), Me.dtBIL_008.RivAntIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.RivAntIRES_CColumn), value, Me.dtBIL_008.RivAntIRES_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RivAntIRES_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.RivAntIRES_CColumn), Me.dtBIL_008.RivAntIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccAntIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccAntIRES_PColumn), Me.dtBIL_008.EccAntIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.EccAntIRES_PColumn), value, Me.dtBIL_008.EccAntIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccAntIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccAntIRES_PColumn), Me.dtBIL_008.EccAntIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccAntIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccAntIRES_CColumn), Me.dtBIL_008.EccAntIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.EccAntIRES_CColumn), value, Me.dtBIL_008.EccAntIRES_CColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccAntIRES_C(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccAntIRES_CColumn), Me.dtBIL_008.EccAntIRES_CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccRivAntIRES_P() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccRivAntIRES_PColumn), Me.dtBIL_008.EccRivAntIRES_PColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.EccRivAntIRES_PColumn), value, Me.dtBIL_008.EccRivAntIRES_PColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EccRivAntIRES_P(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccRivAntIRES_PColumn), Me.dtBIL_008.EccRivAntIRES_PColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EccRivAntIRES_C() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_008.EccRivAntIRES_CColumn), Me.dtBIL_008.EccRivAntIRES_CColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(Me(Me.dtBIL_008.EccRivAntIRES_CColumn), value, Me.dtBIL_008.EccRivAntIRES_CColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_008Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property IresCorrente(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.IresCorrenteColumn), Me.dtBIL_008.IresCorrenteColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IrapCorrente() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.IrapCorrenteColumn), Me.dtBIL_008.IrapCorrenteColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.IrapCorrenteColumn), value, Me.dtBIL_008.IrapCorrenteColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IrapCorrente(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.IrapCorrenteColumn), Me.dtBIL_008.IrapCorrenteColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.ImpSostColumn), Me.dtBIL_008.ImpSostColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.ImpSostColumn), value, Me.dtBIL_008.ImpSostColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.ImpSostColumn), Me.dtBIL_008.ImpSostColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotCanoniLeasing() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.TotCanoniLeasingColumn), Me.dtBIL_008.TotCanoniLeasingColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.TotCanoniLeasingColumn), value, Me.dtBIL_008.TotCanoniLeasingColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotCanoniLeasing(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_008.TotCanoniLeasingColumn), Me.dtBIL_008.TotCanoniLeasingColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EditCampiTribComp() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.EditCampiTribCompColumn), Me.dtBIL_008.EditCampiTribCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.EditCampiTribCompColumn), value, Me.dtBIL_008.EditCampiTribCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property EditCampiImpDiff() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.EditCampiImpDiffColumn), Me.dtBIL_008.EditCampiImpDiffColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.EditCampiImpDiffColumn), value, Me.dtBIL_008.EditCampiImpDiffColumn.ColumnName)
            End Set
        End Property
        
        Public Property EditCampiPerdFisc() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.EditCampiPerdFiscColumn), Me.dtBIL_008.EditCampiPerdFiscColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.EditCampiPerdFiscColumn), value, Me.dtBIL_008.EditCampiPerdFiscColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProvenienzaTribComp() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_008.ProvenienzaTribCompColumn), Me.dtBIL_008.ProvenienzaTribCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.ProvenienzaTribCompColumn), value, Me.dtBIL_008.ProvenienzaTribCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property Blocca205() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca205Column), Me.dtBIL_008.Blocca205Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca205Column), value, Me.dtBIL_008.Blocca205Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca206() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca206Column), Me.dtBIL_008.Blocca206Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca206Column), value, Me.dtBIL_008.Blocca206Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca207() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca207Column), Me.dtBIL_008.Blocca207Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca207Column), value, Me.dtBIL_008.Blocca207Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca208() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca208Column), Me.dtBIL_008.Blocca208Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca208Column), value, Me.dtBIL_008.Blocca208Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca209() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca209Column), Me.dtBIL_008.Blocca209Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca209Column), value, Me.dtBIL_008.Blocca209Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca210() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca210Column), Me.dtBIL_008.Blocca210Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca210Column), value, Me.dtBIL_008.Blocca210Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca203() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca203Column), Me.dtBIL_008.Blocca203Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca203Column), value, Me.dtBIL_008.Blocca203Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca204() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca204Column), Me.dtBIL_008.Blocca204Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca204Column), value, Me.dtBIL_008.Blocca204Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca191() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca191Column), Me.dtBIL_008.Blocca191Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca191Column), value, Me.dtBIL_008.Blocca191Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca192() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca192Column), Me.dtBIL_008.Blocca192Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca192Column), value, Me.dtBIL_008.Blocca192Column.ColumnName)
            End Set
        End Property
        
        Public Property Blocca193() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_008.Blocca193Column), Me.dtBIL_008.Blocca193Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_008.Blocca193Column), value, Me.dtBIL_008.Blocca193Column.ColumnName)
            End Set
        End Property
        
        Public Property [_BIL_001RowParent]() As _BIL_001Row
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BIL_001BIL_008")),_BIL_001Row)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("BIL_001BIL_008"))
            End Set
        End Property
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_088DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcPronSta = MyBase.Columns("PronSta")
            Me.dcTipoBil = MyBase.Columns("TipoBil")
            Me.dcSimulazione = MyBase.Columns("Simulazione")
            Me.dcConfronto = MyBase.Columns("Confronto")
            Me.dcPeriodoCorrenteIni = MyBase.Columns("PeriodoCorrenteIni")
            Me.dcPeriodoCorrenteFin = MyBase.Columns("PeriodoCorrenteFin")
            Me.dcPeriodoPrecIni1 = MyBase.Columns("PeriodoPrecIni1")
            Me.dcPeriodoPrecFin1 = MyBase.Columns("PeriodoPrecFin1")
            Me.dcConsorzi = MyBase.Columns("Consorzi")
            Me.dcScaricaDettaglio = MyBase.Columns("ScaricaDettaglio")
            Me.dcFiller01 = MyBase.Columns("Filler01")
            Me.dcFiller02 = MyBase.Columns("Filler02")
            Me.dcFiller03 = MyBase.Columns("Filler03")
            Me.dcFiller04 = MyBase.Columns("Filler04")
            Me.dcVar_DataContab = MyBase.Columns("Var_DataContab")
            Me.dcVar_OraContab = MyBase.Columns("Var_OraContab")
            Me.dcVar_Data = MyBase.Columns("Var_Data")
            Me.dcVar_Ora = MyBase.Columns("Var_Ora")
            Me.dcVar_SiglaOp = MyBase.Columns("Var_SiglaOp")
            Me.dcVar_DataCCIAA = MyBase.Columns("Var_DataCCIAA")
            Me.dcVar_OraCCIAA = MyBase.Columns("Var_OraCCIAA")
            Me.dcVar_SiglaOpCCIAA = MyBase.Columns("Var_SiglaOpCCIAA")
            Me.dcNumPratica = MyBase.Columns("NumPratica")
            Me.dcArcPratica = MyBase.Columns("ArcPratica")
            Me.dcCompilaS3 = MyBase.Columns("CompilaS3")
            Me.dcCompilaModS = MyBase.Columns("CompilaModS")
            Me.dcConfermaSoci = MyBase.Columns("ConfermaSoci")
            Me.dcFiller18 = MyBase.Columns("Filler18")
            Me.dcBarrTracont = MyBase.Columns("BarrTracont")
            Me.dcLavDocWordFinito = MyBase.Columns("LavDocWordFinito")
            Me.dcBilancioWGen = MyBase.Columns("BilancioWGen")
            Me.dcSituPatrWGen = MyBase.Columns("SituPatrWGen")
            Me.dcRelaGestWGen = MyBase.Columns("RelaGestWGen")
            Me.dcRelaCollWGen = MyBase.Columns("RelaCollWGen")
            Me.dcRelaReviWGen = MyBase.Columns("RelaReviWGen")
            Me.dcVerbApprWGen = MyBase.Columns("VerbApprWGen")
            Me.dcVerb180gWGen = MyBase.Columns("Verb180gWGen")
            Me.dcVerbNomiWGen = MyBase.Columns("VerbNomiWGen")
            Me.dcVerbAsseWGen = MyBase.Columns("VerbAsseWGen")
            Me.dcVerbRiunWGen = MyBase.Columns("VerbRiunWGen")
            Me.dcCreazioneBil = MyBase.Columns("CreazioneBil")
            Me.dcCreazioneConsorzi = MyBase.Columns("CreazioneConsorzi")
            Me.dcCreazioneRelaGest = MyBase.Columns("CreazioneRelaGest")
            Me.dcCreazioneRelaColl = MyBase.Columns("CreazioneRelaColl")
            Me.dcCreazioneRelaRevi = MyBase.Columns("CreazioneRelaRevi")
            Me.dcCreazioneVerbale = MyBase.Columns("CreazioneVerbale")
            Me.dcCreazioneVerbAppr = MyBase.Columns("CreazioneVerbAppr")
            Me.dcCreazioneVerbDese = MyBase.Columns("CreazioneVerbDese")
            Me.dcCreazioneNotaDepo = MyBase.Columns("CreazioneNotaDepo")
            Me.dcCreazioneNotaInte = MyBase.Columns("CreazioneNotaInte")
            Me.dcCreazioneXbrl = MyBase.Columns("CreazioneXbrl")
            Me.dcMailBilancio = MyBase.Columns("MailBilancio")
            Me.dcMailConsorzi = MyBase.Columns("MailConsorzi")
            Me.dcMailRelaGest = MyBase.Columns("MailRelaGest")
            Me.dcMailRelaColl = MyBase.Columns("MailRelaColl")
            Me.dcMailRevisore = MyBase.Columns("MailRevisore")
            Me.dcMailVerbale = MyBase.Columns("MailVerbale")
            Me.dcMailVerbAppr = MyBase.Columns("MailVerbAppr")
            Me.dcMailVerbCdA = MyBase.Columns("MailVerbCdA")
            Me.dcMailVerbNomi = MyBase.Columns("MailVerbNomi")
            Me.dcMailVerbDese = MyBase.Columns("MailVerbDese")
            Me.dcMailNotaDepo = MyBase.Columns("MailNotaDepo")
            Me.dcMailIstanzaXBRL = MyBase.Columns("MailIstanzaXBRL")
            Me.dcMailInviataAnaBil = MyBase.Columns("MailInviataAnaBil")
            Me.dcTrasTracont = MyBase.Columns("TrasTracont")
            Me.dcCoopMutuaPrev = MyBase.Columns("CoopMutuaPrev")
            Me.dcFiller19 = MyBase.Columns("Filler19")
            Me.dcCalcBilRicla = MyBase.Columns("CalcBilRicla")
            Me.dcRiclaFinanziario = MyBase.Columns("RiclaFinanziario")
            Me.dcCalcRendiconto = MyBase.Columns("CalcRendiconto")
            Me.dcRicalcolo = MyBase.Columns("Ricalcolo")
            Me.dcAggNotaInt = MyBase.Columns("AggNotaInt")
            Me.dcUltPagBil = MyBase.Columns("UltPagBil")
            Me.dcTrasfSoci = MyBase.Columns("TrasfSoci")
            Me.dcTrasTracont_Ric = MyBase.Columns("TrasTracont_Ric")
            Me.dcNumPraticaCon = MyBase.Columns("NumPraticaCon")
            Me.dcArcPraticaCon = MyBase.Columns("ArcPraticaCon")
            Me.dcCompilaS3Con = MyBase.Columns("CompilaS3Con")
            Me.dcConfermaSociCon = MyBase.Columns("ConfermaSociCon")
            Me.dcCompilaModSCon = MyBase.Columns("CompilaModSCon")
            Me.dcVar_DataCon = MyBase.Columns("Var_DataCon")
            Me.dcVar_OraCon = MyBase.Columns("Var_OraCon")
            Me.dcVar_SiglaOpCon = MyBase.Columns("Var_SiglaOpCon")
            Me.dcVar_DataCCIAACon = MyBase.Columns("Var_DataCCIAACon")
            Me.dcVar_OraCCIAACon = MyBase.Columns("Var_OraCCIAACon")
            Me.dcVar_SiglaOpCCIAACon = MyBase.Columns("Var_SiglaOpCCIAACon")
            Me.dcLavDocWordFinitoCon = MyBase.Columns("LavDocWordFinitoCon")
            Me.dcBilancioWGenCon = MyBase.Columns("BilancioWGenCon")
            Me.dcNotaInteWGenCon = MyBase.Columns("NotaInteWGenCon")
            Me.dcRelaGestWGenCon = MyBase.Columns("RelaGestWGenCon")
            Me.dcRelaCollWGenCon = MyBase.Columns("RelaCollWGenCon")
            Me.dcRelaReviWGenCon = MyBase.Columns("RelaReviWGenCon")
            Me.dcVerbApprWGenCon = MyBase.Columns("VerbApprWGenCon")
            Me.dcCreazioneNotaAlCon = MyBase.Columns("CreazioneNotaAlCon")
            Me.dcCreazioneRelaGeCon = MyBase.Columns("CreazioneRelaGeCon")
            Me.dcCreazioneRelaCoCon = MyBase.Columns("CreazioneRelaCoCon")
            Me.dcCreazioneRelaReCon = MyBase.Columns("CreazioneRelaReCon")
            Me.dcCreazioneVerbalCon = MyBase.Columns("CreazioneVerbalCon")
            Me.dcCreazioneXbrlCon = MyBase.Columns("CreazioneXbrlCon")
            Me.dcMailBilancioCon = MyBase.Columns("MailBilancioCon")
            Me.dcMailNotaInteCon = MyBase.Columns("MailNotaInteCon")
            Me.dcMailRelaGestCon = MyBase.Columns("MailRelaGestCon")
            Me.dcMailRelaCollCon = MyBase.Columns("MailRelaCollCon")
            Me.dcMailRevisoreCon = MyBase.Columns("MailRevisoreCon")
            Me.dcMailVerbaleCon = MyBase.Columns("MailVerbaleCon")
            Me.dcMailIstanzaXBRLCon = MyBase.Columns("MailIstanzaXBRLCon")
            Me.dcCodicePratica = MyBase.Columns("CodicePratica")
            Me.dcCodicePraticaCon = MyBase.Columns("CodicePraticaCon")
            Me.dcTipoNota_Cons = MyBase.Columns("TipoNota_Cons")
            Me.dcCoopMutuaPrev_Cons = MyBase.Columns("CoopMutuaPrev_Cons")
            Me.dcFiller05 = MyBase.Columns("Filler05")
            Me.dcFiller06 = MyBase.Columns("Filler06")
            Me.dcInseRendiFin_Cons = MyBase.Columns("InseRendiFin_Cons")
            Me.dcInseAnaReddi_Cons = MyBase.Columns("InseAnaReddi_Cons")
            Me.dcAggNotaIntCons = MyBase.Columns("AggNotaIntCons")
            Me.dcAllegatiWGenCon = MyBase.Columns("AllegatiWGenCon")
            Me.dcCreazioneAllegaCon = MyBase.Columns("CreazioneAllegaCon")
            Me.dcMailAllegatiCon = MyBase.Columns("MailAllegatiCon")
            Me.dcNewPerImpoXBRL = MyBase.Columns("NewPerImpoXBRL")
            Me.dcNewPerImpoXBRL_Cons = MyBase.Columns("NewPerImpoXBRL_Cons")
            Me.dcVar_DataImp = MyBase.Columns("Var_DataImp")
            Me.dcVar_OraImp = MyBase.Columns("Var_OraImp")
            Me.dcTraCont = MyBase.Columns("TraCont")
            Me.dcChkLst_TraContYes = MyBase.Columns("ChkLst_TraContYes")
            Me.dcChkLst_TraContNo = MyBase.Columns("ChkLst_TraContNo")
            Me.dcChkLst_TraContUnNec = MyBase.Columns("ChkLst_TraContUnNec")
            Me.dcChkLst_TraImpYes = MyBase.Columns("ChkLst_TraImpYes")
            Me.dcChkLst_TraImpNo = MyBase.Columns("ChkLst_TraImpNo")
            Me.dcChkLst_TraImpUnNec = MyBase.Columns("ChkLst_TraImpUnNec")
            Me.dcBilValutaWGen = MyBase.Columns("BilValutaWGen")
            Me.dcMailBilValuta = MyBase.Columns("MailBilValuta")
            Me.dcBilValutaWGenCon = MyBase.Columns("BilValutaWGenCon")
            Me.dcMailBilValutaCon = MyBase.Columns("MailBilValutaCon")
            Me.dcLinguaStp = MyBase.Columns("LinguaStp")
            Me.dcCodiceValutaStp = MyBase.Columns("CodiceValutaStp")
            Me.dcLinguaStpCon = MyBase.Columns("LinguaStpCon")
            Me.dcCodiceValutaStpCon = MyBase.Columns("CodiceValutaStpCon")
            Me.dcRiservaConvCon = MyBase.Columns("RiservaConvCon")
            Me.dcDifferenzaConv = MyBase.Columns("DifferenzaConv")
            Me.dcUtilePerditaIMP = MyBase.Columns("UtilePerditaIMP")
            Me.dcMancataQuadratura = MyBase.Columns("MancataQuadratura")
            Me.dcFiller07 = MyBase.Columns("Filler07")
            Me.dcFiller08 = MyBase.Columns("Filler08")
            Me.dcFiller09 = MyBase.Columns("Filler09")
            Me.dcFiller10 = MyBase.Columns("Filler10")
            Me.dcSchemaNotaInte = MyBase.Columns("SchemaNotaInte")
            Me.dcCompBilOrd = MyBase.Columns("CompBilOrd")
            Me.dcXBRLSenzaImporti = MyBase.Columns("XBRLSenzaImporti")
            Me.dcXBRLConDichConf = MyBase.Columns("XBRLConDichConf")
            Me.dcMetodoRendiconto = MyBase.Columns("MetodoRendiconto")
            Me.dcTassoUtilizzata = MyBase.Columns("TassoUtilizzata")
            Me.dcTassoUtilizzataCon = MyBase.Columns("TassoUtilizzataCon")
            Me.dcGenXBRLConConf = MyBase.Columns("GenXBRLConConf")
            Me.dcEscludiBilancio = MyBase.Columns("EscludiBilancio")
            Me.dcFormatoFile = MyBase.Columns("FormatoFile")
            Me.dcMailXbrlDoc = MyBase.Columns("MailXbrlDoc")
            Me.dcMessaggi = MyBase.Columns("Messaggi")
            Me.dcStartUp = MyBase.Columns("StartUp")
            Me.dcRich_N01 = MyBase.Columns("Rich_N01")
            Me.dcFiller11 = MyBase.Columns("Filler11")
            Me.dcRich_N02 = MyBase.Columns("Rich_N02")
            Me.dcRich_N03 = MyBase.Columns("Rich_N03")
            Me.dcRich_N96 = MyBase.Columns("Rich_N96")
            Me.dcRich_N98 = MyBase.Columns("Rich_N98")
            Me.dcRich_N04 = MyBase.Columns("Rich_N04")
            Me.dcRich_N06 = MyBase.Columns("Rich_N06")
            Me.dcRich_N05 = MyBase.Columns("Rich_N05")
            Me.dcRich_N07 = MyBase.Columns("Rich_N07")
            Me.dcRich_N08 = MyBase.Columns("Rich_N08")
            Me.dcRich_N09 = MyBase.Columns("Rich_N09")
            Me.dcRich_N10 = MyBase.Columns("Rich_N10")
            Me.dcRich_N11 = MyBase.Columns("Rich_N11")
            Me.dcRich_N12 = MyBase.Columns("Rich_N12")
            Me.dcRich_N13 = MyBase.Columns("Rich_N13")
            Me.dcRich_N14 = MyBase.Columns("Rich_N14")
            Me.dcRich_N15 = MyBase.Columns("Rich_N15")
            Me.dcRich_N16 = MyBase.Columns("Rich_N16")
            Me.dcRich_N17 = MyBase.Columns("Rich_N17")
            Me.dcRich_N18 = MyBase.Columns("Rich_N18")
            Me.dcRich_N85 = MyBase.Columns("Rich_N85")
            Me.dcRich_N19 = MyBase.Columns("Rich_N19")
            Me.dcRich_N20 = MyBase.Columns("Rich_N20")
            Me.dcRich_N21 = MyBase.Columns("Rich_N21")
            Me.dcRich_N22 = MyBase.Columns("Rich_N22")
            Me.dcRich_N23 = MyBase.Columns("Rich_N23")
            Me.dcRich_N24 = MyBase.Columns("Rich_N24")
            Me.dcRich_N25 = MyBase.Columns("Rich_N25")
            Me.dcRich_N26 = MyBase.Columns("Rich_N26")
            Me.dcRich_N65 = MyBase.Columns("Rich_N65")
            Me.dcRich_N92 = MyBase.Columns("Rich_N92")
            Me.dcRich_N27 = MyBase.Columns("Rich_N27")
            Me.dcRich_N90 = MyBase.Columns("Rich_N90")
            Me.dcRich_N28 = MyBase.Columns("Rich_N28")
            Me.dcRich_N30 = MyBase.Columns("Rich_N30")
            Me.dcRich_N31 = MyBase.Columns("Rich_N31")
            Me.dcRich_N32 = MyBase.Columns("Rich_N32")
            Me.dcRich_N33 = MyBase.Columns("Rich_N33")
            Me.dcRich_N34 = MyBase.Columns("Rich_N34")
            Me.dcRich_N35 = MyBase.Columns("Rich_N35")
            Me.dcRich_N69 = MyBase.Columns("Rich_N69")
            Me.dcRich_N36 = MyBase.Columns("Rich_N36")
            Me.dcRich_N37 = MyBase.Columns("Rich_N37")
            Me.dcRich_N38 = MyBase.Columns("Rich_N38")
            Me.dcRich_N39 = MyBase.Columns("Rich_N39")
            Me.dcRich_N40 = MyBase.Columns("Rich_N40")
            Me.dcRich_N41 = MyBase.Columns("Rich_N41")
            Me.dcRich_N42 = MyBase.Columns("Rich_N42")
            Me.dcRich_N43 = MyBase.Columns("Rich_N43")
            Me.dcRich_N44 = MyBase.Columns("Rich_N44")
            Me.dcRich_N45 = MyBase.Columns("Rich_N45")
            Me.dcRich_N46 = MyBase.Columns("Rich_N46")
            Me.dcRich_N47 = MyBase.Columns("Rich_N47")
            Me.dcRich_N50 = MyBase.Columns("Rich_N50")
            Me.dcRich_N51 = MyBase.Columns("Rich_N51")
            Me.dcRich_N52 = MyBase.Columns("Rich_N52")
            Me.dcRich_N53 = MyBase.Columns("Rich_N53")
            Me.dcRich_N54 = MyBase.Columns("Rich_N54")
            Me.dcRich_N55 = MyBase.Columns("Rich_N55")
            Me.dcRich_N57 = MyBase.Columns("Rich_N57")
            Me.dcRich_N58 = MyBase.Columns("Rich_N58")
            Me.dcRich_N61 = MyBase.Columns("Rich_N61")
            Me.dcRich_N64 = MyBase.Columns("Rich_N64")
            Me.dcRich_N66 = MyBase.Columns("Rich_N66")
            Me.dcRich_N62 = MyBase.Columns("Rich_N62")
            Me.dcRich_N63 = MyBase.Columns("Rich_N63")
            Me.dcRich_N67 = MyBase.Columns("Rich_N67")
            Me.dcRich_N70 = MyBase.Columns("Rich_N70")
            Me.dcRich_N72 = MyBase.Columns("Rich_N72")
            Me.dcRich_N73 = MyBase.Columns("Rich_N73")
            Me.dcRich_N84 = MyBase.Columns("Rich_N84")
            Me.dcRich_N74 = MyBase.Columns("Rich_N74")
            Me.dcRich_N75 = MyBase.Columns("Rich_N75")
            Me.dcRich_N76 = MyBase.Columns("Rich_N76")
            Me.dcRich_N77 = MyBase.Columns("Rich_N77")
            Me.dcRich_N78 = MyBase.Columns("Rich_N78")
            Me.dcRich_N68 = MyBase.Columns("Rich_N68")
            Me.dcRich_N79 = MyBase.Columns("Rich_N79")
            Me.dcRich_N97 = MyBase.Columns("Rich_N97")
            Me.dcRich_N80 = MyBase.Columns("Rich_N80")
            Me.dcRich_N81 = MyBase.Columns("Rich_N81")
            Me.dcRich_N82 = MyBase.Columns("Rich_N82")
            Me.dcRich_N83 = MyBase.Columns("Rich_N83")
            Me.dcComp_N01 = MyBase.Columns("Comp_N01")
            Me.dcFiller12 = MyBase.Columns("Filler12")
            Me.dcComp_N02 = MyBase.Columns("Comp_N02")
            Me.dcComp_N03 = MyBase.Columns("Comp_N03")
            Me.dcComp_N96 = MyBase.Columns("Comp_N96")
            Me.dcComp_N98 = MyBase.Columns("Comp_N98")
            Me.dcComp_N04 = MyBase.Columns("Comp_N04")
            Me.dcComp_N06 = MyBase.Columns("Comp_N06")
            Me.dcComp_N05 = MyBase.Columns("Comp_N05")
            Me.dcComp_N07 = MyBase.Columns("Comp_N07")
            Me.dcComp_N08 = MyBase.Columns("Comp_N08")
            Me.dcComp_N09 = MyBase.Columns("Comp_N09")
            Me.dcComp_N10 = MyBase.Columns("Comp_N10")
            Me.dcComp_N11 = MyBase.Columns("Comp_N11")
            Me.dcComp_N12 = MyBase.Columns("Comp_N12")
            Me.dcComp_N13 = MyBase.Columns("Comp_N13")
            Me.dcComp_N14 = MyBase.Columns("Comp_N14")
            Me.dcComp_N15 = MyBase.Columns("Comp_N15")
            Me.dcComp_N16 = MyBase.Columns("Comp_N16")
            Me.dcComp_N17 = MyBase.Columns("Comp_N17")
            Me.dcComp_N18 = MyBase.Columns("Comp_N18")
            Me.dcComp_N85 = MyBase.Columns("Comp_N85")
            Me.dcComp_N19 = MyBase.Columns("Comp_N19")
            Me.dcComp_N20 = MyBase.Columns("Comp_N20")
            Me.dcComp_N21 = MyBase.Columns("Comp_N21")
            Me.dcComp_N22 = MyBase.Columns("Comp_N22")
            Me.dcComp_N23 = MyBase.Columns("Comp_N23")
            Me.dcComp_N24 = MyBase.Columns("Comp_N24")
            Me.dcComp_N25 = MyBase.Columns("Comp_N25")
            Me.dcComp_N26 = MyBase.Columns("Comp_N26")
            Me.dcComp_N65 = MyBase.Columns("Comp_N65")
            Me.dcComp_N92 = MyBase.Columns("Comp_N92")
            Me.dcComp_N27 = MyBase.Columns("Comp_N27")
            Me.dcComp_N90 = MyBase.Columns("Comp_N90")
            Me.dcComp_N28 = MyBase.Columns("Comp_N28")
            Me.dcComp_N30 = MyBase.Columns("Comp_N30")
            Me.dcComp_N31 = MyBase.Columns("Comp_N31")
            Me.dcComp_N32 = MyBase.Columns("Comp_N32")
            Me.dcComp_N33 = MyBase.Columns("Comp_N33")
            Me.dcComp_N34 = MyBase.Columns("Comp_N34")
            Me.dcComp_N35 = MyBase.Columns("Comp_N35")
            Me.dcComp_N69 = MyBase.Columns("Comp_N69")
            Me.dcComp_N36 = MyBase.Columns("Comp_N36")
            Me.dcComp_N37 = MyBase.Columns("Comp_N37")
            Me.dcComp_N38 = MyBase.Columns("Comp_N38")
            Me.dcComp_N39 = MyBase.Columns("Comp_N39")
            Me.dcComp_N40 = MyBase.Columns("Comp_N40")
            Me.dcComp_N41 = MyBase.Columns("Comp_N41")
            Me.dcComp_N42 = MyBase.Columns("Comp_N42")
            Me.dcComp_N43 = MyBase.Columns("Comp_N43")
            Me.dcComp_N44 = MyBase.Columns("Comp_N44")
            Me.dcComp_N45 = MyBase.Columns("Comp_N45")
            Me.dcComp_N46 = MyBase.Columns("Comp_N46")
            Me.dcComp_N47 = MyBase.Columns("Comp_N47")
            Me.dcComp_N50 = MyBase.Columns("Comp_N50")
            Me.dcComp_N51 = MyBase.Columns("Comp_N51")
            Me.dcComp_N52 = MyBase.Columns("Comp_N52")
            Me.dcComp_N53 = MyBase.Columns("Comp_N53")
            Me.dcComp_N54 = MyBase.Columns("Comp_N54")
            Me.dcComp_N55 = MyBase.Columns("Comp_N55")
            Me.dcComp_N57 = MyBase.Columns("Comp_N57")
            Me.dcComp_N58 = MyBase.Columns("Comp_N58")
            Me.dcComp_N61 = MyBase.Columns("Comp_N61")
            Me.dcComp_N64 = MyBase.Columns("Comp_N64")
            Me.dcComp_N66 = MyBase.Columns("Comp_N66")
            Me.dcComp_N62 = MyBase.Columns("Comp_N62")
            Me.dcComp_N63 = MyBase.Columns("Comp_N63")
            Me.dcComp_N67 = MyBase.Columns("Comp_N67")
            Me.dcComp_N70 = MyBase.Columns("Comp_N70")
            Me.dcComp_N72 = MyBase.Columns("Comp_N72")
            Me.dcComp_N73 = MyBase.Columns("Comp_N73")
            Me.dcComp_N84 = MyBase.Columns("Comp_N84")
            Me.dcComp_N74 = MyBase.Columns("Comp_N74")
            Me.dcComp_N75 = MyBase.Columns("Comp_N75")
            Me.dcComp_N76 = MyBase.Columns("Comp_N76")
            Me.dcComp_N77 = MyBase.Columns("Comp_N77")
            Me.dcComp_N78 = MyBase.Columns("Comp_N78")
            Me.dcComp_N68 = MyBase.Columns("Comp_N68")
            Me.dcComp_N79 = MyBase.Columns("Comp_N79")
            Me.dcComp_N97 = MyBase.Columns("Comp_N97")
            Me.dcComp_N80 = MyBase.Columns("Comp_N80")
            Me.dcComp_N81 = MyBase.Columns("Comp_N81")
            Me.dcComp_N82 = MyBase.Columns("Comp_N82")
            Me.dcComp_N83 = MyBase.Columns("Comp_N83")
            Me.dcRich_B01 = MyBase.Columns("Rich_B01")
            Me.dcRich_B02 = MyBase.Columns("Rich_B02")
            Me.dcRich_B16 = MyBase.Columns("Rich_B16")
            Me.dcRich_B17 = MyBase.Columns("Rich_B17")
            Me.dcRich_B03 = MyBase.Columns("Rich_B03")
            Me.dcRich_B18 = MyBase.Columns("Rich_B18")
            Me.dcRich_B19 = MyBase.Columns("Rich_B19")
            Me.dcRich_B20 = MyBase.Columns("Rich_B20")
            Me.dcRich_B04 = MyBase.Columns("Rich_B04")
            Me.dcRich_B05 = MyBase.Columns("Rich_B05")
            Me.dcRich_B06 = MyBase.Columns("Rich_B06")
            Me.dcRich_B07 = MyBase.Columns("Rich_B07")
            Me.dcRich_B08 = MyBase.Columns("Rich_B08")
            Me.dcRich_B09 = MyBase.Columns("Rich_B09")
            Me.dcRich_B11 = MyBase.Columns("Rich_B11")
            Me.dcRich_B12 = MyBase.Columns("Rich_B12")
            Me.dcRich_B13 = MyBase.Columns("Rich_B13")
            Me.dcRich_B14 = MyBase.Columns("Rich_B14")
            Me.dcRich_B15 = MyBase.Columns("Rich_B15")
            Me.dcRich_B10 = MyBase.Columns("Rich_B10")
            Me.dcComp_B01 = MyBase.Columns("Comp_B01")
            Me.dcComp_B02 = MyBase.Columns("Comp_B02")
            Me.dcComp_B16 = MyBase.Columns("Comp_B16")
            Me.dcComp_B17 = MyBase.Columns("Comp_B17")
            Me.dcComp_B03 = MyBase.Columns("Comp_B03")
            Me.dcComp_B18 = MyBase.Columns("Comp_B18")
            Me.dcComp_B19 = MyBase.Columns("Comp_B19")
            Me.dcComp_B20 = MyBase.Columns("Comp_B20")
            Me.dcComp_B04 = MyBase.Columns("Comp_B04")
            Me.dcComp_B05 = MyBase.Columns("Comp_B05")
            Me.dcComp_B06 = MyBase.Columns("Comp_B06")
            Me.dcComp_B07 = MyBase.Columns("Comp_B07")
            Me.dcComp_B08 = MyBase.Columns("Comp_B08")
            Me.dcComp_B09 = MyBase.Columns("Comp_B09")
            Me.dcComp_B11 = MyBase.Columns("Comp_B11")
            Me.dcComp_B12 = MyBase.Columns("Comp_B12")
            Me.dcComp_B13 = MyBase.Columns("Comp_B13")
            Me.dcComp_B14 = MyBase.Columns("Comp_B14")
            Me.dcComp_B15 = MyBase.Columns("Comp_B15")
            Me.dcComp_B10 = MyBase.Columns("Comp_B10")
            Me.dcErro_N01 = MyBase.Columns("Erro_N01")
            Me.dcFiller13 = MyBase.Columns("Filler13")
            Me.dcErro_N02 = MyBase.Columns("Erro_N02")
            Me.dcErro_N03 = MyBase.Columns("Erro_N03")
            Me.dcErro_N96 = MyBase.Columns("Erro_N96")
            Me.dcErro_N98 = MyBase.Columns("Erro_N98")
            Me.dcErro_N04 = MyBase.Columns("Erro_N04")
            Me.dcErro_N06 = MyBase.Columns("Erro_N06")
            Me.dcErro_N05 = MyBase.Columns("Erro_N05")
            Me.dcErro_N07 = MyBase.Columns("Erro_N07")
            Me.dcErro_N08 = MyBase.Columns("Erro_N08")
            Me.dcErro_N09 = MyBase.Columns("Erro_N09")
            Me.dcErro_N10 = MyBase.Columns("Erro_N10")
            Me.dcErro_N11 = MyBase.Columns("Erro_N11")
            Me.dcErro_N12 = MyBase.Columns("Erro_N12")
            Me.dcErro_N13 = MyBase.Columns("Erro_N13")
            Me.dcErro_N14 = MyBase.Columns("Erro_N14")
            Me.dcErro_N15 = MyBase.Columns("Erro_N15")
            Me.dcErro_N16 = MyBase.Columns("Erro_N16")
            Me.dcErro_N17 = MyBase.Columns("Erro_N17")
            Me.dcErro_N18 = MyBase.Columns("Erro_N18")
            Me.dcErro_N85 = MyBase.Columns("Erro_N85")
            Me.dcErro_N19 = MyBase.Columns("Erro_N19")
            Me.dcErro_N20 = MyBase.Columns("Erro_N20")
            Me.dcErro_N21 = MyBase.Columns("Erro_N21")
            Me.dcErro_N22 = MyBase.Columns("Erro_N22")
            Me.dcErro_N23 = MyBase.Columns("Erro_N23")
            Me.dcErro_N24 = MyBase.Columns("Erro_N24")
            Me.dcErro_N25 = MyBase.Columns("Erro_N25")
            Me.dcErro_N26 = MyBase.Columns("Erro_N26")
            Me.dcErro_N65 = MyBase.Columns("Erro_N65")
            Me.dcErro_N92 = MyBase.Columns("Erro_N92")
            Me.dcErro_N27 = MyBase.Columns("Erro_N27")
            Me.dcErro_N90 = MyBase.Columns("Erro_N90")
            Me.dcErro_N28 = MyBase.Columns("Erro_N28")
            Me.dcErro_N30 = MyBase.Columns("Erro_N30")
            Me.dcErro_N31 = MyBase.Columns("Erro_N31")
            Me.dcErro_N32 = MyBase.Columns("Erro_N32")
            Me.dcErro_N33 = MyBase.Columns("Erro_N33")
            Me.dcErro_N34 = MyBase.Columns("Erro_N34")
            Me.dcErro_N35 = MyBase.Columns("Erro_N35")
            Me.dcErro_N69 = MyBase.Columns("Erro_N69")
            Me.dcErro_N36 = MyBase.Columns("Erro_N36")
            Me.dcErro_N37 = MyBase.Columns("Erro_N37")
            Me.dcErro_N38 = MyBase.Columns("Erro_N38")
            Me.dcErro_N39 = MyBase.Columns("Erro_N39")
            Me.dcErro_N40 = MyBase.Columns("Erro_N40")
            Me.dcErro_N41 = MyBase.Columns("Erro_N41")
            Me.dcErro_N42 = MyBase.Columns("Erro_N42")
            Me.dcErro_N43 = MyBase.Columns("Erro_N43")
            Me.dcErro_N44 = MyBase.Columns("Erro_N44")
            Me.dcErro_N45 = MyBase.Columns("Erro_N45")
            Me.dcErro_N46 = MyBase.Columns("Erro_N46")
            Me.dcErro_N47 = MyBase.Columns("Erro_N47")
            Me.dcErro_N50 = MyBase.Columns("Erro_N50")
            Me.dcErro_N51 = MyBase.Columns("Erro_N51")
            Me.dcErro_N52 = MyBase.Columns("Erro_N52")
            Me.dcErro_N53 = MyBase.Columns("Erro_N53")
            Me.dcErro_N54 = MyBase.Columns("Erro_N54")
            Me.dcErro_N55 = MyBase.Columns("Erro_N55")
            Me.dcErro_N57 = MyBase.Columns("Erro_N57")
            Me.dcErro_N58 = MyBase.Columns("Erro_N58")
            Me.dcErro_N61 = MyBase.Columns("Erro_N61")
            Me.dcErro_N64 = MyBase.Columns("Erro_N64")
            Me.dcErro_N66 = MyBase.Columns("Erro_N66")
            Me.dcErro_N62 = MyBase.Columns("Erro_N62")
            Me.dcErro_N63 = MyBase.Columns("Erro_N63")
            Me.dcErro_N67 = MyBase.Columns("Erro_N67")
            Me.dcErro_N70 = MyBase.Columns("Erro_N70")
            Me.dcErro_N72 = MyBase.Columns("Erro_N72")
            Me.dcErro_N73 = MyBase.Columns("Erro_N73")
            Me.dcErro_N84 = MyBase.Columns("Erro_N84")
            Me.dcErro_N74 = MyBase.Columns("Erro_N74")
            Me.dcErro_N75 = MyBase.Columns("Erro_N75")
            Me.dcErro_N76 = MyBase.Columns("Erro_N76")
            Me.dcErro_N77 = MyBase.Columns("Erro_N77")
            Me.dcErro_N78 = MyBase.Columns("Erro_N78")
            Me.dcErro_N68 = MyBase.Columns("Erro_N68")
            Me.dcErro_N79 = MyBase.Columns("Erro_N79")
            Me.dcErro_N97 = MyBase.Columns("Erro_N97")
            Me.dcErro_N80 = MyBase.Columns("Erro_N80")
            Me.dcErro_N81 = MyBase.Columns("Erro_N81")
            Me.dcErro_N82 = MyBase.Columns("Erro_N82")
            Me.dcErro_N83 = MyBase.Columns("Erro_N83")
            Me.dcBil_N03 = MyBase.Columns("Bil_N03")
            Me.dcBil_N98 = MyBase.Columns("Bil_N98")
            Me.dcBil_N06 = MyBase.Columns("Bil_N06")
            Me.dcBil_N08 = MyBase.Columns("Bil_N08")
            Me.dcBil_N12 = MyBase.Columns("Bil_N12")
            Me.dcBil_N13 = MyBase.Columns("Bil_N13")
            Me.dcBil_N14 = MyBase.Columns("Bil_N14")
            Me.dcBil_N15 = MyBase.Columns("Bil_N15")
            Me.dcBil_N16 = MyBase.Columns("Bil_N16")
            Me.dcBil_N20 = MyBase.Columns("Bil_N20")
            Me.dcBil_N22 = MyBase.Columns("Bil_N22")
            Me.dcBil_N23 = MyBase.Columns("Bil_N23")
            Me.dcBil_N26 = MyBase.Columns("Bil_N26")
            Me.dcBil_N65 = MyBase.Columns("Bil_N65")
            Me.dcBil_N92 = MyBase.Columns("Bil_N92")
            Me.dcBil_N27 = MyBase.Columns("Bil_N27")
            Me.dcBil_N28 = MyBase.Columns("Bil_N28")
            Me.dcBil_N34 = MyBase.Columns("Bil_N34")
            Me.dcBil_N69 = MyBase.Columns("Bil_N69")
            Me.dcBil_N35 = MyBase.Columns("Bil_N35")
            Me.dcBil_N37 = MyBase.Columns("Bil_N37")
            Me.dcBil_N38 = MyBase.Columns("Bil_N38")
            Me.dcBil_N40 = MyBase.Columns("Bil_N40")
            Me.dcBil_N41 = MyBase.Columns("Bil_N41")
            Me.dcBil_N42 = MyBase.Columns("Bil_N42")
            Me.dcBil_N44 = MyBase.Columns("Bil_N44")
            Me.dcBil_N46 = MyBase.Columns("Bil_N46")
            Me.dcBil_N52 = MyBase.Columns("Bil_N52")
            Me.dcBil_N53 = MyBase.Columns("Bil_N53")
            Me.dcBil_N55 = MyBase.Columns("Bil_N55")
            Me.dcBil_N64 = MyBase.Columns("Bil_N64")
            Me.dcBil_N67 = MyBase.Columns("Bil_N67")
            Me.dcRichC_B01 = MyBase.Columns("RichC_B01")
            Me.dcRichC_B02 = MyBase.Columns("RichC_B02")
            Me.dcRichC_B16 = MyBase.Columns("RichC_B16")
            Me.dcRichC_B17 = MyBase.Columns("RichC_B17")
            Me.dcRichC_B03 = MyBase.Columns("RichC_B03")
            Me.dcRichC_B18 = MyBase.Columns("RichC_B18")
            Me.dcRichC_B19 = MyBase.Columns("RichC_B19")
            Me.dcRichC_B20 = MyBase.Columns("RichC_B20")
            Me.dcRichC_B04 = MyBase.Columns("RichC_B04")
            Me.dcRichC_B05 = MyBase.Columns("RichC_B05")
            Me.dcRichC_B06 = MyBase.Columns("RichC_B06")
            Me.dcRichC_B07 = MyBase.Columns("RichC_B07")
            Me.dcRichC_B08 = MyBase.Columns("RichC_B08")
            Me.dcRichC_B09 = MyBase.Columns("RichC_B09")
            Me.dcRichC_B11 = MyBase.Columns("RichC_B11")
            Me.dcRichC_B12 = MyBase.Columns("RichC_B12")
            Me.dcRichC_B13 = MyBase.Columns("RichC_B13")
            Me.dcRichC_B14 = MyBase.Columns("RichC_B14")
            Me.dcRichC_B15 = MyBase.Columns("RichC_B15")
            Me.dcRichC_B10 = MyBase.Columns("RichC_B10")
            Me.dcCompC_B01 = MyBase.Columns("CompC_B01")
            Me.dcCompC_B02 = MyBase.Columns("CompC_B02")
            Me.dcCompC_B16 = MyBase.Columns("CompC_B16")
            Me.dcCompC_B17 = MyBase.Columns("CompC_B17")
            Me.dcCompC_B03 = MyBase.Columns("CompC_B03")
            Me.dcCompC_B18 = MyBase.Columns("CompC_B18")
            Me.dcCompC_B19 = MyBase.Columns("CompC_B19")
            Me.dcCompC_B20 = MyBase.Columns("CompC_B20")
            Me.dcCompC_B04 = MyBase.Columns("CompC_B04")
            Me.dcCompC_B05 = MyBase.Columns("CompC_B05")
            Me.dcCompC_B06 = MyBase.Columns("CompC_B06")
            Me.dcCompC_B07 = MyBase.Columns("CompC_B07")
            Me.dcCompC_B08 = MyBase.Columns("CompC_B08")
            Me.dcCompC_B09 = MyBase.Columns("CompC_B09")
            Me.dcCompC_B11 = MyBase.Columns("CompC_B11")
            Me.dcCompC_B12 = MyBase.Columns("CompC_B12")
            Me.dcCompC_B13 = MyBase.Columns("CompC_B13")
            Me.dcCompC_B14 = MyBase.Columns("CompC_B14")
            Me.dcCompC_B15 = MyBase.Columns("CompC_B15")
            Me.dcCompC_B10 = MyBase.Columns("CompC_B10")
            Me.dcRaccordoPdcCee = MyBase.Columns("RaccordoPdcCee")
            Me.dcScRettiCont = MyBase.Columns("ScRettiCont")
            Me.dcCodiceProfilo = MyBase.Columns("CodiceProfilo")
            Me.dcTipoDoc11 = MyBase.Columns("TipoDoc11")
            Me.dcTipoDoc16 = MyBase.Columns("TipoDoc16")
            Me.dcTipoDoc09 = MyBase.Columns("TipoDoc09")
            Me.dcTipoDoc17 = MyBase.Columns("TipoDoc17")
            Me.dcTipoDoc18 = MyBase.Columns("TipoDoc18")
            Me.dcTipoDoc15 = MyBase.Columns("TipoDoc15")
            Me.dcTipoDoc10 = MyBase.Columns("TipoDoc10")
            Me.dcTipoDoc14 = MyBase.Columns("TipoDoc14")
            Me.dcFirmaDoc = MyBase.Columns("FirmaDoc")
            Me.dcLinguaDocumenti = MyBase.Columns("LinguaDocumenti")
            Me.dcBilancioOrd = MyBase.Columns("BilancioOrd")
            Me.dcBilancioAbb = MyBase.Columns("BilancioAbb")
            Me.dcBilancioCons = MyBase.Columns("BilancioCons")
            Me.dcRelaReviCons = MyBase.Columns("RelaReviCons")
            Me.dcFiller16 = MyBase.Columns("Filler16")
            Me.dcRelaColleCons = MyBase.Columns("RelaColleCons")
            Me.dcTipoDocAlleCons = MyBase.Columns("TipoDocAlleCons")
            Me.dcRelaGestCons = MyBase.Columns("RelaGestCons")
            Me.dcVerbApproCons = MyBase.Columns("VerbApproCons")
            Me.dcFirmaDocCons = MyBase.Columns("FirmaDocCons")
            Me.dcFiller17 = MyBase.Columns("Filler17")
            Me.dcRichC_N01 = MyBase.Columns("RichC_N01")
            Me.dcRichC_N02 = MyBase.Columns("RichC_N02")
            Me.dcRichC_N03 = MyBase.Columns("RichC_N03")
            Me.dcRichC_N04 = MyBase.Columns("RichC_N04")
            Me.dcRichC_N06 = MyBase.Columns("RichC_N06")
            Me.dcRichC_N05 = MyBase.Columns("RichC_N05")
            Me.dcRichC_N07 = MyBase.Columns("RichC_N07")
            Me.dcRichC_N08 = MyBase.Columns("RichC_N08")
            Me.dcRichC_N09 = MyBase.Columns("RichC_N09")
            Me.dcRichC_N10 = MyBase.Columns("RichC_N10")
            Me.dcRichC_N11 = MyBase.Columns("RichC_N11")
            Me.dcRichC_N12 = MyBase.Columns("RichC_N12")
            Me.dcRichC_N13 = MyBase.Columns("RichC_N13")
            Me.dcRichC_N16 = MyBase.Columns("RichC_N16")
            Me.dcRichC_N18 = MyBase.Columns("RichC_N18")
            Me.dcRichC_N85 = MyBase.Columns("RichC_N85")
            Me.dcRichC_N20 = MyBase.Columns("RichC_N20")
            Me.dcRichC_N21 = MyBase.Columns("RichC_N21")
            Me.dcRichC_N22 = MyBase.Columns("RichC_N22")
            Me.dcRichC_N23 = MyBase.Columns("RichC_N23")
            Me.dcRichC_N25 = MyBase.Columns("RichC_N25")
            Me.dcRichC_N26 = MyBase.Columns("RichC_N26")
            Me.dcRichC_N27 = MyBase.Columns("RichC_N27")
            Me.dcRichC_N90 = MyBase.Columns("RichC_N90")
            Me.dcRichC_N28 = MyBase.Columns("RichC_N28")
            Me.dcRichC_N30 = MyBase.Columns("RichC_N30")
            Me.dcRichC_N31 = MyBase.Columns("RichC_N31")
            Me.dcRichC_N32 = MyBase.Columns("RichC_N32")
            Me.dcRichC_N37 = MyBase.Columns("RichC_N37")
            Me.dcRichC_N38 = MyBase.Columns("RichC_N38")
            Me.dcRichC_N39 = MyBase.Columns("RichC_N39")
            Me.dcRichC_N40 = MyBase.Columns("RichC_N40")
            Me.dcRichC_N41 = MyBase.Columns("RichC_N41")
            Me.dcRichC_N45 = MyBase.Columns("RichC_N45")
            Me.dcRichC_N46 = MyBase.Columns("RichC_N46")
            Me.dcRichC_N47 = MyBase.Columns("RichC_N47")
            Me.dcRichC_N50 = MyBase.Columns("RichC_N50")
            Me.dcRichC_N51 = MyBase.Columns("RichC_N51")
            Me.dcRichC_N52 = MyBase.Columns("RichC_N52")
            Me.dcRichC_N53 = MyBase.Columns("RichC_N53")
            Me.dcRichC_N54 = MyBase.Columns("RichC_N54")
            Me.dcRichC_N61 = MyBase.Columns("RichC_N61")
            Me.dcRichC_N62 = MyBase.Columns("RichC_N62")
            Me.dcRichC_N63 = MyBase.Columns("RichC_N63")
            Me.dcRichC_N73 = MyBase.Columns("RichC_N73")
            Me.dcRichC_N84 = MyBase.Columns("RichC_N84")
            Me.dcRichC_N74 = MyBase.Columns("RichC_N74")
            Me.dcRichC_N75 = MyBase.Columns("RichC_N75")
            Me.dcRichC_N68 = MyBase.Columns("RichC_N68")
            Me.dcRichC_N81 = MyBase.Columns("RichC_N81")
            Me.dcRichC_N82 = MyBase.Columns("RichC_N82")
            Me.dcRichC_N87 = MyBase.Columns("RichC_N87")
            Me.dcRichC_N88 = MyBase.Columns("RichC_N88")
            Me.dcRichC_N89 = MyBase.Columns("RichC_N89")
            Me.dcRichC_N91 = MyBase.Columns("RichC_N91")
            Me.dcRichC_N59 = MyBase.Columns("RichC_N59")
            Me.dcRichC_N60 = MyBase.Columns("RichC_N60")
            Me.dcCompC_N01 = MyBase.Columns("CompC_N01")
            Me.dcCompC_N02 = MyBase.Columns("CompC_N02")
            Me.dcCompC_N03 = MyBase.Columns("CompC_N03")
            Me.dcCompC_N04 = MyBase.Columns("CompC_N04")
            Me.dcCompC_N06 = MyBase.Columns("CompC_N06")
            Me.dcCompC_N05 = MyBase.Columns("CompC_N05")
            Me.dcCompC_N07 = MyBase.Columns("CompC_N07")
            Me.dcCompC_N08 = MyBase.Columns("CompC_N08")
            Me.dcCompC_N09 = MyBase.Columns("CompC_N09")
            Me.dcCompC_N10 = MyBase.Columns("CompC_N10")
            Me.dcCompC_N11 = MyBase.Columns("CompC_N11")
            Me.dcCompC_N12 = MyBase.Columns("CompC_N12")
            Me.dcCompC_N13 = MyBase.Columns("CompC_N13")
            Me.dcCompC_N16 = MyBase.Columns("CompC_N16")
            Me.dcCompC_N18 = MyBase.Columns("CompC_N18")
            Me.dcCompC_N85 = MyBase.Columns("CompC_N85")
            Me.dcCompC_N20 = MyBase.Columns("CompC_N20")
            Me.dcCompC_N21 = MyBase.Columns("CompC_N21")
            Me.dcCompC_N22 = MyBase.Columns("CompC_N22")
            Me.dcCompC_N23 = MyBase.Columns("CompC_N23")
            Me.dcCompC_N25 = MyBase.Columns("CompC_N25")
            Me.dcCompC_N26 = MyBase.Columns("CompC_N26")
            Me.dcCompC_N27 = MyBase.Columns("CompC_N27")
            Me.dcCompC_N90 = MyBase.Columns("CompC_N90")
            Me.dcCompC_N28 = MyBase.Columns("CompC_N28")
            Me.dcCompC_N30 = MyBase.Columns("CompC_N30")
            Me.dcCompC_N31 = MyBase.Columns("CompC_N31")
            Me.dcCompC_N32 = MyBase.Columns("CompC_N32")
            Me.dcCompC_N37 = MyBase.Columns("CompC_N37")
            Me.dcCompC_N38 = MyBase.Columns("CompC_N38")
            Me.dcCompC_N39 = MyBase.Columns("CompC_N39")
            Me.dcCompC_N40 = MyBase.Columns("CompC_N40")
            Me.dcCompC_N41 = MyBase.Columns("CompC_N41")
            Me.dcCompC_N45 = MyBase.Columns("CompC_N45")
            Me.dcCompC_N46 = MyBase.Columns("CompC_N46")
            Me.dcCompC_N47 = MyBase.Columns("CompC_N47")
            Me.dcCompC_N50 = MyBase.Columns("CompC_N50")
            Me.dcCompC_N51 = MyBase.Columns("CompC_N51")
            Me.dcCompC_N52 = MyBase.Columns("CompC_N52")
            Me.dcCompC_N53 = MyBase.Columns("CompC_N53")
            Me.dcCompC_N54 = MyBase.Columns("CompC_N54")
            Me.dcCompC_N61 = MyBase.Columns("CompC_N61")
            Me.dcCompC_N62 = MyBase.Columns("CompC_N62")
            Me.dcCompC_N63 = MyBase.Columns("CompC_N63")
            Me.dcCompC_N73 = MyBase.Columns("CompC_N73")
            Me.dcCompC_N84 = MyBase.Columns("CompC_N84")
            Me.dcCompC_N74 = MyBase.Columns("CompC_N74")
            Me.dcCompC_N75 = MyBase.Columns("CompC_N75")
            Me.dcCompC_N68 = MyBase.Columns("CompC_N68")
            Me.dcCompC_N81 = MyBase.Columns("CompC_N81")
            Me.dcCompC_N82 = MyBase.Columns("CompC_N82")
            Me.dcCompC_N87 = MyBase.Columns("CompC_N87")
            Me.dcCompC_N88 = MyBase.Columns("CompC_N88")
            Me.dcCompC_N89 = MyBase.Columns("CompC_N89")
            Me.dcCompC_N91 = MyBase.Columns("CompC_N91")
            Me.dcCompC_N59 = MyBase.Columns("CompC_N59")
            Me.dcCompC_N60 = MyBase.Columns("CompC_N60")
            Me.dcErroC_N01 = MyBase.Columns("ErroC_N01")
            Me.dcErroC_N02 = MyBase.Columns("ErroC_N02")
            Me.dcErroC_N03 = MyBase.Columns("ErroC_N03")
            Me.dcErroC_N04 = MyBase.Columns("ErroC_N04")
            Me.dcErroC_N06 = MyBase.Columns("ErroC_N06")
            Me.dcErroC_N05 = MyBase.Columns("ErroC_N05")
            Me.dcErroC_N07 = MyBase.Columns("ErroC_N07")
            Me.dcErroC_N08 = MyBase.Columns("ErroC_N08")
            Me.dcErroC_N09 = MyBase.Columns("ErroC_N09")
            Me.dcErroC_N10 = MyBase.Columns("ErroC_N10")
            Me.dcErroC_N11 = MyBase.Columns("ErroC_N11")
            Me.dcErroC_N12 = MyBase.Columns("ErroC_N12")
            Me.dcErroC_N13 = MyBase.Columns("ErroC_N13")
            Me.dcErroC_N16 = MyBase.Columns("ErroC_N16")
            Me.dcErroC_N18 = MyBase.Columns("ErroC_N18")
            Me.dcErroC_N85 = MyBase.Columns("ErroC_N85")
            Me.dcErroC_N20 = MyBase.Columns("ErroC_N20")
            Me.dcErroC_N21 = MyBase.Columns("ErroC_N21")
            Me.dcErroC_N22 = MyBase.Columns("ErroC_N22")
            Me.dcErroC_N23 = MyBase.Columns("ErroC_N23")
            Me.dcErroC_N25 = MyBase.Columns("ErroC_N25")
            Me.dcErroC_N26 = MyBase.Columns("ErroC_N26")
            Me.dcErroC_N27 = MyBase.Columns("ErroC_N27")
            Me.dcErroC_N90 = MyBase.Columns("ErroC_N90")
            Me.dcErroC_N28 = MyBase.Columns("ErroC_N28")
            Me.dcErroC_N30 = MyBase.Columns("ErroC_N30")
            Me.dcErroC_N31 = MyBase.Columns("ErroC_N31")
            Me.dcErroC_N32 = MyBase.Columns("ErroC_N32")
            Me.dcErroC_N37 = MyBase.Columns("ErroC_N37")
            Me.dcErroC_N38 = MyBase.Columns("ErroC_N38")
            Me.dcErroC_N39 = MyBase.Columns("ErroC_N39")
            Me.dcErroC_N40 = MyBase.Columns("ErroC_N40")
            Me.dcErroC_N41 = MyBase.Columns("ErroC_N41")
            Me.dcErroC_N45 = MyBase.Columns("ErroC_N45")
            Me.dcErroC_N46 = MyBase.Columns("ErroC_N46")
            Me.dcErroC_N47 = MyBase.Columns("ErroC_N47")
            Me.dcErroC_N50 = MyBase.Columns("ErroC_N50")
            Me.dcErroC_N51 = MyBase.Columns("ErroC_N51")
            Me.dcErroC_N52 = MyBase.Columns("ErroC_N52")
            Me.dcErroC_N53 = MyBase.Columns("ErroC_N53")
            Me.dcErroC_N54 = MyBase.Columns("ErroC_N54")
            Me.dcErroC_N61 = MyBase.Columns("ErroC_N61")
            Me.dcErroC_N62 = MyBase.Columns("ErroC_N62")
            Me.dcErroC_N63 = MyBase.Columns("ErroC_N63")
            Me.dcErroC_N73 = MyBase.Columns("ErroC_N73")
            Me.dcErroC_N84 = MyBase.Columns("ErroC_N84")
            Me.dcErroC_N74 = MyBase.Columns("ErroC_N74")
            Me.dcErroC_N75 = MyBase.Columns("ErroC_N75")
            Me.dcErroC_N68 = MyBase.Columns("ErroC_N68")
            Me.dcErroC_N81 = MyBase.Columns("ErroC_N81")
            Me.dcErroC_N82 = MyBase.Columns("ErroC_N82")
            Me.dcErroC_N87 = MyBase.Columns("ErroC_N87")
            Me.dcErroC_N88 = MyBase.Columns("ErroC_N88")
            Me.dcErroC_N89 = MyBase.Columns("ErroC_N89")
            Me.dcErroC_N91 = MyBase.Columns("ErroC_N91")
            Me.dcErroC_N59 = MyBase.Columns("ErroC_N59")
            Me.dcErroC_N60 = MyBase.Columns("ErroC_N60")
            Me.dcBilC_N03 = MyBase.Columns("BilC_N03")
            Me.dcBilC_N06 = MyBase.Columns("BilC_N06")
            Me.dcBilC_N08 = MyBase.Columns("BilC_N08")
            Me.dcBilC_N12 = MyBase.Columns("BilC_N12")
            Me.dcBilC_N13 = MyBase.Columns("BilC_N13")
            Me.dcBilC_N16 = MyBase.Columns("BilC_N16")
            Me.dcBilC_N20 = MyBase.Columns("BilC_N20")
            Me.dcBilC_N22 = MyBase.Columns("BilC_N22")
            Me.dcBilC_N23 = MyBase.Columns("BilC_N23")
            Me.dcBilC_N26 = MyBase.Columns("BilC_N26")
            Me.dcBilC_N27 = MyBase.Columns("BilC_N27")
            Me.dcBilC_N28 = MyBase.Columns("BilC_N28")
            Me.dcBilC_N37 = MyBase.Columns("BilC_N37")
            Me.dcBilC_N38 = MyBase.Columns("BilC_N38")
            Me.dcBilC_N40 = MyBase.Columns("BilC_N40")
            Me.dcBilC_N41 = MyBase.Columns("BilC_N41")
            Me.dcBilC_N46 = MyBase.Columns("BilC_N46")
            Me.dcBilC_N52 = MyBase.Columns("BilC_N52")
            Me.dcBilC_N53 = MyBase.Columns("BilC_N53")
            Me.dcMessaggiCons = MyBase.Columns("MessaggiCons")
            Me.dcMetodoRendicontoCon = MyBase.Columns("MetodoRendicontoCon")
            Me.dcErro_661 = MyBase.Columns("Erro_661")
            Me.dcErro_B01 = MyBase.Columns("Erro_B01")
            Me.dcErro_B02 = MyBase.Columns("Erro_B02")
            Me.dcErro_B03 = MyBase.Columns("Erro_B03")
            Me.dcErro_B04 = MyBase.Columns("Erro_B04")
            Me.dcErro_B05 = MyBase.Columns("Erro_B05")
            Me.dcErro_B06 = MyBase.Columns("Erro_B06")
            Me.dcErro_B07 = MyBase.Columns("Erro_B07")
            Me.dcErro_B08 = MyBase.Columns("Erro_B08")
            Me.dcErro_B09 = MyBase.Columns("Erro_B09")
            Me.dcErro_B10 = MyBase.Columns("Erro_B10")
            Me.dcErro_B11 = MyBase.Columns("Erro_B11")
            Me.dcErro_B12 = MyBase.Columns("Erro_B12")
            Me.dcErro_B13 = MyBase.Columns("Erro_B13")
            Me.dcErro_B14 = MyBase.Columns("Erro_B14")
            Me.dcErro_B15 = MyBase.Columns("Erro_B15")
            Me.dcErro_B16 = MyBase.Columns("Erro_B16")
            Me.dcErro_B17 = MyBase.Columns("Erro_B17")
            Me.dcErro_B18 = MyBase.Columns("Erro_B18")
            Me.dcErro_B19 = MyBase.Columns("Erro_B19")
            Me.dcErro_B20 = MyBase.Columns("Erro_B20")
            Me.dcErroC_B01 = MyBase.Columns("ErroC_B01")
            Me.dcErroC_B02 = MyBase.Columns("ErroC_B02")
            Me.dcErroC_B03 = MyBase.Columns("ErroC_B03")
            Me.dcErroC_B04 = MyBase.Columns("ErroC_B04")
            Me.dcErroC_B05 = MyBase.Columns("ErroC_B05")
            Me.dcErroC_B06 = MyBase.Columns("ErroC_B06")
            Me.dcErroC_B07 = MyBase.Columns("ErroC_B07")
            Me.dcErroC_B08 = MyBase.Columns("ErroC_B08")
            Me.dcErroC_B09 = MyBase.Columns("ErroC_B09")
            Me.dcErroC_B10 = MyBase.Columns("ErroC_B10")
            Me.dcErroC_B11 = MyBase.Columns("ErroC_B11")
            Me.dcErroC_B12 = MyBase.Columns("ErroC_B12")
            Me.dcErroC_B13 = MyBase.Columns("ErroC_B13")
            Me.dcErroC_B14 = MyBase.Columns("ErroC_B14")
            Me.dcErroC_B15 = MyBase.Columns("ErroC_B15")
            Me.dcErroC_B16 = MyBase.Columns("ErroC_B16")
            Me.dcErroC_B17 = MyBase.Columns("ErroC_B17")
            Me.dcErroC_B18 = MyBase.Columns("ErroC_B18")
            Me.dcErroC_B19 = MyBase.Columns("ErroC_B19")
            Me.dcErroC_B20 = MyBase.Columns("ErroC_B20")
            Me.dcNonGeneraProCEE = MyBase.Columns("NonGeneraProCEE")
            Me.dcRichC_N72 = MyBase.Columns("RichC_N72")
            Me.dcCompC_N72 = MyBase.Columns("CompC_N72")
            Me.dcErroC_N72 = MyBase.Columns("ErroC_N72")
            Me.dcRichC_N19 = MyBase.Columns("RichC_N19")
            Me.dcCompC_N19 = MyBase.Columns("CompC_N19")
            Me.dcErroC_N19 = MyBase.Columns("ErroC_N19")
            Me.dcTrasTracontSitCont = MyBase.Columns("TrasTracontSitCont")
            Me.dcRich_N29 = MyBase.Columns("Rich_N29")
            Me.dcComp_N29 = MyBase.Columns("Comp_N29")
            Me.dcBil_N29 = MyBase.Columns("Bil_N29")
            Me.dcErro_N29 = MyBase.Columns("Erro_N29")
            Me.dcRich_N48 = MyBase.Columns("Rich_N48")
            Me.dcComp_N48 = MyBase.Columns("Comp_N48")
            Me.dcErro_N48 = MyBase.Columns("Erro_N48")
            Me.dcRich_N49 = MyBase.Columns("Rich_N49")
            Me.dcComp_N49 = MyBase.Columns("Comp_N49")
            Me.dcErro_N49 = MyBase.Columns("Erro_N49")
            Me.dcRich_N71 = MyBase.Columns("Rich_N71")
            Me.dcComp_N71 = MyBase.Columns("Comp_N71")
            Me.dcErro_N71 = MyBase.Columns("Erro_N71")
            Me.dcRich_N99 = MyBase.Columns("Rich_N99")
            Me.dcComp_N99 = MyBase.Columns("Comp_N99")
            Me.dcErro_N99 = MyBase.Columns("Erro_N99")
            Me.dcRich_NA1 = MyBase.Columns("Rich_NA1")
            Me.dcComp_NA1 = MyBase.Columns("Comp_NA1")
            Me.dcErro_NA1 = MyBase.Columns("Erro_NA1")
            Me.dcRich_NA2 = MyBase.Columns("Rich_NA2")
            Me.dcComp_NA2 = MyBase.Columns("Comp_NA2")
            Me.dcErro_NA2 = MyBase.Columns("Erro_NA2")
            Me.dcRich_NA3 = MyBase.Columns("Rich_NA3")
            Me.dcComp_NA3 = MyBase.Columns("Comp_NA3")
            Me.dcErro_NA3 = MyBase.Columns("Erro_NA3")
            Me.dcRich_NA4 = MyBase.Columns("Rich_NA4")
            Me.dcComp_NA4 = MyBase.Columns("Comp_NA4")
            Me.dcErro_NA4 = MyBase.Columns("Erro_NA4")
            Me.dcRich_B21 = MyBase.Columns("Rich_B21")
            Me.dcComp_B21 = MyBase.Columns("Comp_B21")
            Me.dcErro_B21 = MyBase.Columns("Erro_B21")
            Me.dcRich_B22 = MyBase.Columns("Rich_B22")
            Me.dcComp_B22 = MyBase.Columns("Comp_B22")
            Me.dcErro_B22 = MyBase.Columns("Erro_B22")
            Me.dcRich_B23 = MyBase.Columns("Rich_B23")
            Me.dcComp_B23 = MyBase.Columns("Comp_B23")
            Me.dcErro_B23 = MyBase.Columns("Erro_B23")
            Me.dcRich_B24 = MyBase.Columns("Rich_B24")
            Me.dcComp_B24 = MyBase.Columns("Comp_B24")
            Me.dcErro_B24 = MyBase.Columns("Erro_B24")
            Me.dcRich_B25 = MyBase.Columns("Rich_B25")
            Me.dcComp_B25 = MyBase.Columns("Comp_B25")
            Me.dcErro_B25 = MyBase.Columns("Erro_B25")
            Me.dcRichC_B21 = MyBase.Columns("RichC_B21")
            Me.dcCompC_B21 = MyBase.Columns("CompC_B21")
            Me.dcErroC_B21 = MyBase.Columns("ErroC_B21")
            Me.dcRichC_B22 = MyBase.Columns("RichC_B22")
            Me.dcCompC_B22 = MyBase.Columns("CompC_B22")
            Me.dcErroC_B22 = MyBase.Columns("ErroC_B22")
            Me.dcRichC_B23 = MyBase.Columns("RichC_B23")
            Me.dcCompC_B23 = MyBase.Columns("CompC_B23")
            Me.dcErroC_B23 = MyBase.Columns("ErroC_B23")
            Me.dcRichC_B24 = MyBase.Columns("RichC_B24")
            Me.dcCompC_B24 = MyBase.Columns("CompC_B24")
            Me.dcErroC_B24 = MyBase.Columns("ErroC_B24")
            Me.dcRichC_B25 = MyBase.Columns("RichC_B25")
            Me.dcCompC_B25 = MyBase.Columns("CompC_B25")
            Me.dcErroC_B25 = MyBase.Columns("ErroC_B25")
            Me.dcBilancioMic = MyBase.Columns("BilancioMic")
            Me.dcGeneraSitContabile = MyBase.Columns("GeneraSitContabile")
            Me.dcRipCEE = MyBase.Columns("RipCEE")
            Me.dcRipCons = MyBase.Columns("RipCons")
            Me.dcCodiceProfiloCons = MyBase.Columns("CodiceProfiloCons")
            Me.dcScaricaRend = MyBase.Columns("ScaricaRend")
            Me.dcVisualizzaProCEE = MyBase.Columns("VisualizzaProCEE")
            Me.dcComp_B26 = MyBase.Columns("Comp_B26")
            Me.dcCompC_B26 = MyBase.Columns("CompC_B26")
            Me.dcVerbSindWGen = MyBase.Columns("VerbSindWGen")
            Me.dcMailVerbSind = MyBase.Columns("MailVerbSind")
            Me.dcTipoDoc19 = MyBase.Columns("TipoDoc19")
            Me.dcVar_DataAll = MyBase.Columns("Var_DataAll")
            Me.dcVar_OraAll = MyBase.Columns("Var_OraAll")
            Me.dcVar_SiglaOpAll = MyBase.Columns("Var_SiglaOpAll")
            Me.dcVar_DataAll_C = MyBase.Columns("Var_DataAll_C")
            Me.dcVar_OraAll_C = MyBase.Columns("Var_OraAll_C")
            Me.dcVar_SiglaOpAll_C = MyBase.Columns("Var_SiglaOpAll_C")
            Me.dcAssProfEseguita = MyBase.Columns("AssProfEseguita")
            Me.dcRich_NA5 = MyBase.Columns("Rich_NA5")
            Me.dcComp_NA5 = MyBase.Columns("Comp_NA5")
            Me.dcErro_NA5 = MyBase.Columns("Erro_NA5")
            Me.dcCreazioneTEBENI = MyBase.Columns("CreazioneTEBENI")
            Me.dcXBRLUtPerdZero = MyBase.Columns("XBRLUtPerdZero")
            Me.dcExpCrisiImp = MyBase.Columns("ExpCrisiImp")
            Me.dcRichC_B27 = MyBase.Columns("RichC_B27")
            Me.dcCompC_B27 = MyBase.Columns("CompC_B27")
            Me.dcErroC_B27 = MyBase.Columns("ErroC_B27")
            Me.dcRich_B27 = MyBase.Columns("Rich_B27")
            Me.dcComp_B27 = MyBase.Columns("Comp_B27")
            Me.dcErro_B27 = MyBase.Columns("Erro_B27")
            Me.dcRendFinWGenCon = MyBase.Columns("RendFinWGenCon")
            Me.dcBilConsMan = MyBase.Columns("BilConsMan")
            Me.dcVar_DataBilMan = MyBase.Columns("Var_DataBilMan")
            Me.dcVar_OraBilMan = MyBase.Columns("Var_OraBilMan")
            Me.dcVar_SiglaOpBilMan = MyBase.Columns("Var_SiglaOpBilMan")
            Me.dcErro_C03 = MyBase.Columns("Erro_C03")
            Me.dcErro_C14 = MyBase.Columns("Erro_C14")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
            Me.dcTrasSitCont = MyBase.Columns("TrasSitCont")
            Me.dcRendComp283 = MyBase.Columns("RendComp283")
            Me.dcRendComp283Con = MyBase.Columns("RendComp283Con")
            Me.dcConfIniAzCons = MyBase.Columns("ConfIniAzCons")
            Me.dcDocIstanzaXBRL = MyBase.Columns("DocIstanzaXBRL")
            Me.dcDocConsorzi = MyBase.Columns("DocConsorzi")
            Me.dcDocRelaGest = MyBase.Columns("DocRelaGest")
            Me.dcDocRelaColl = MyBase.Columns("DocRelaColl")
            Me.dcDocRevisore = MyBase.Columns("DocRevisore")
            Me.dcDocVerbale = MyBase.Columns("DocVerbale")
            Me.dcDocVerbAppr = MyBase.Columns("DocVerbAppr")
            Me.dcDocVerbNomi = MyBase.Columns("DocVerbNomi")
            Me.dcDocVerbDese = MyBase.Columns("DocVerbDese")
            Me.dcDocVerbCdA = MyBase.Columns("DocVerbCdA")
            Me.dcDocBilValuta = MyBase.Columns("DocBilValuta")
            Me.dcDocVerbSind = MyBase.Columns("DocVerbSind")
            Me.dcDocBilancio = MyBase.Columns("DocBilancio")
            Me.dcPubblica = MyBase.Columns("Pubblica")
            Me.dcNotifica = MyBase.Columns("Notifica")
            Me.dcDatVarArch = MyBase.Columns("DatVarArch")
            Me.dcOraVarArch = MyBase.Columns("OraVarArch")
            Me.dcSiglaOpArch = MyBase.Columns("SiglaOpArch")
            Me.dcAcqBilAggr = MyBase.Columns("AcqBilAggr")
            Me.dcDatVarAcqBilAgg = MyBase.Columns("DatVarAcqBilAgg")
            Me.dcOraVarAcqBilAgg = MyBase.Columns("OraVarAcqBilAgg")
            Me.dcSiglaOpAcqBilAgg = MyBase.Columns("SiglaOpAcqBilAgg")
            Me.dcRiportoTesti = MyBase.Columns("RiportoTesti")
            Me.dcDichSelRipTes = MyBase.Columns("DichSelRipTes")
            Me.dcPeriodoIniSelez = MyBase.Columns("PeriodoIniSelez")
            Me.dcPeriodoFinSelez = MyBase.Columns("PeriodoFinSelez")
            Me.dcSimulazioneSelez = MyBase.Columns("SimulazioneSelez")
        End Sub
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class _BIL_088DataTable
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
        
        Public ReadOnly Property PronStaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPronSta
            End Get
        End Property
        
        Public ReadOnly Property TipoBilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoBil
            End Get
        End Property
        
        Public ReadOnly Property SimulazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSimulazione
            End Get
        End Property
        
        Public ReadOnly Property ConfrontoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConfronto
            End Get
        End Property
        
        Public ReadOnly Property PeriodoCorrenteIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPeriodoCorrenteIni
            End Get
        End Property
        
        Public ReadOnly Property PeriodoCorrenteFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPeriodoCorrenteFin
            End Get
        End Property
        
        Public ReadOnly Property PeriodoPrecIni1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPeriodoPrecIni1
            End Get
        End Property
        
        Public ReadOnly Property PeriodoPrecFin1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcPeriodoPrecFin1
            End Get
        End Property
        
        Public ReadOnly Property ConsorziColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConsorzi
            End Get
        End Property
        
        Public ReadOnly Property ScaricaDettaglioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcScaricaDettaglio
            End Get
        End Property
        
        Public ReadOnly Property Filler01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller01
            End Get
        End Property
        
        Public ReadOnly Property Filler02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller02
            End Get
        End Property
        
        Public ReadOnly Property Filler03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller03
            End Get
        End Property
        
        Public ReadOnly Property Filler04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller04
            End Get
        End Property
        
        Public ReadOnly Property Var_DataContabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_DataContab
            End Get
        End Property
        
        Public ReadOnly Property Var_OraContabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_OraContab
            End Get
        End Property
        
        Public ReadOnly Property Var_DataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Data
            End Get
        End Property
        
        Public ReadOnly Property Var_OraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Ora
            End Get
        End Property
        
        Public ReadOnly Property Var_SiglaOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp
            End Get
        End Property
        
        Public ReadOnly Property Var_DataCCIAAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_DataCCIAA
            End Get
        End Property
        
        Public ReadOnly Property Var_OraCCIAAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_OraCCIAA
            End Get
        End Property
        
        Public ReadOnly Property Var_SiglaOpCCIAAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOpCCIAA
            End Get
        End Property
        
        Public ReadOnly Property NumPraticaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumPratica
            End Get
        End Property
        
        Public ReadOnly Property ArcPraticaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcArcPratica
            End Get
        End Property
        
        Public ReadOnly Property CompilaS3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompilaS3
            End Get
        End Property
        
        Public ReadOnly Property CompilaModSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompilaModS
            End Get
        End Property
        
        Public ReadOnly Property ConfermaSociColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConfermaSoci
            End Get
        End Property
        
        Public ReadOnly Property Filler18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller18
            End Get
        End Property
        
        Public ReadOnly Property BarrTracontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBarrTracont
            End Get
        End Property
        
        Public ReadOnly Property LavDocWordFinitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLavDocWordFinito
            End Get
        End Property
        
        Public ReadOnly Property BilancioWGenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBilancioWGen
            End Get
        End Property
        
        Public ReadOnly Property SituPatrWGenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSituPatrWGen
            End Get
        End Property
        
        Public ReadOnly Property RelaGestWGenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRelaGestWGen
            End Get
        End Property
        
        Public ReadOnly Property RelaCollWGenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRelaCollWGen
            End Get
        End Property
        
        Public ReadOnly Property RelaReviWGenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRelaReviWGen
            End Get
        End Property
        
        Public ReadOnly Property VerbApprWGenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVerbApprWGen
            End Get
        End Property
        
        Public ReadOnly Property Verb180gWGenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVerb180gWGen
            End Get
        End Property
        
        Public ReadOnly Property VerbNomiWGenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVerbNomiWGen
            End Get
        End Property
        
        Public ReadOnly Property VerbAsseWGenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVerbAsseWGen
            End Get
        End Property
        
        Public ReadOnly Property VerbRiunWGenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVerbRiunWGen
            End Get
        End Property
        
        Public ReadOnly Property CreazioneBilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneBil
            End Get
        End Property
        
        Public ReadOnly Property CreazioneConsorziColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneConsorzi
            End Get
        End Property
        
        Public ReadOnly Property CreazioneRelaGestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneRelaGest
            End Get
        End Property
        
        Public ReadOnly Property CreazioneRelaCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneRelaColl
            End Get
        End Property
        
        Public ReadOnly Property CreazioneRelaReviColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneRelaRevi
            End Get
        End Property
        
        Public ReadOnly Property CreazioneVerbaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneVerbale
            End Get
        End Property
        
        Public ReadOnly Property CreazioneVerbApprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneVerbAppr
            End Get
        End Property
        
        Public ReadOnly Property CreazioneVerbDeseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneVerbDese
            End Get
        End Property
        
        Public ReadOnly Property CreazioneNotaDepoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneNotaDepo
            End Get
        End Property
        
        Public ReadOnly Property CreazioneNotaInteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneNotaInte
            End Get
        End Property
        
        Public ReadOnly Property CreazioneXbrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneXbrl
            End Get
        End Property
        
        Public ReadOnly Property MailBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailBilancio
            End Get
        End Property
        
        Public ReadOnly Property MailConsorziColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailConsorzi
            End Get
        End Property
        
        Public ReadOnly Property MailRelaGestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailRelaGest
            End Get
        End Property
        
        Public ReadOnly Property MailRelaCollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailRelaColl
            End Get
        End Property
        
        Public ReadOnly Property MailRevisoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailRevisore
            End Get
        End Property
        
        Public ReadOnly Property MailVerbaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailVerbale
            End Get
        End Property
        
        Public ReadOnly Property MailVerbApprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailVerbAppr
            End Get
        End Property
        
        Public ReadOnly Property MailVerbCdAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailVerbCdA
            End Get
        End Property
        
        Public ReadOnly Property MailVerbNomiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailVerbNomi
            End Get
        End Property
        
        Public ReadOnly Property MailVerbDeseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailVerbDese
            End Get
        End Property
        
        Public ReadOnly Property MailNotaDepoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailNotaDepo
            End Get
        End Property
        
        Public ReadOnly Property MailIstanzaXBRLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailIstanzaXBRL
            End Get
        End Property
        
        Public ReadOnly Property MailInviataAnaBilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataAnaBil
            End Get
        End Property
        
        Public ReadOnly Property TrasTracontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTrasTracont
            End Get
        End Property
        
        Public ReadOnly Property CoopMutuaPrevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCoopMutuaPrev
            End Get
        End Property
        
        Public ReadOnly Property Filler19Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller19
            End Get
        End Property
        
        Public ReadOnly Property CalcBilRiclaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcBilRicla
            End Get
        End Property
        
        Public ReadOnly Property RiclaFinanziarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRiclaFinanziario
            End Get
        End Property
        
        Public ReadOnly Property CalcRendicontoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcRendiconto
            End Get
        End Property
        
        Public ReadOnly Property RicalcoloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRicalcolo
            End Get
        End Property
        
        Public ReadOnly Property AggNotaIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAggNotaInt
            End Get
        End Property
        
        Public ReadOnly Property UltPagBilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUltPagBil
            End Get
        End Property
        
        Public ReadOnly Property TrasfSociColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTrasfSoci
            End Get
        End Property
        
        Public ReadOnly Property TrasTracont_RicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTrasTracont_Ric
            End Get
        End Property
        
        Public ReadOnly Property NumPraticaConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumPraticaCon
            End Get
        End Property
        
        Public ReadOnly Property ArcPraticaConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcArcPraticaCon
            End Get
        End Property
        
        Public ReadOnly Property CompilaS3ConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompilaS3Con
            End Get
        End Property
        
        Public ReadOnly Property ConfermaSociConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConfermaSociCon
            End Get
        End Property
        
        Public ReadOnly Property CompilaModSConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompilaModSCon
            End Get
        End Property
        
        Public ReadOnly Property Var_DataConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_DataCon
            End Get
        End Property
        
        Public ReadOnly Property Var_OraConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_OraCon
            End Get
        End Property
        
        Public ReadOnly Property Var_SiglaOpConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOpCon
            End Get
        End Property
        
        Public ReadOnly Property Var_DataCCIAAConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_DataCCIAACon
            End Get
        End Property
        
        Public ReadOnly Property Var_OraCCIAAConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_OraCCIAACon
            End Get
        End Property
        
        Public ReadOnly Property Var_SiglaOpCCIAAConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOpCCIAACon
            End Get
        End Property
        
        Public ReadOnly Property LavDocWordFinitoConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLavDocWordFinitoCon
            End Get
        End Property
        
        Public ReadOnly Property BilancioWGenConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBilancioWGenCon
            End Get
        End Property
        
        Public ReadOnly Property NotaInteWGenConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNotaInteWGenCon
            End Get
        End Property
        
        Public ReadOnly Property RelaGestWGenConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRelaGestWGenCon
            End Get
        End Property
        
        Public ReadOnly Property RelaCollWGenConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRelaCollWGenCon
            End Get
        End Property
        
        Public ReadOnly Property RelaReviWGenConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRelaReviWGenCon
            End Get
        End Property
        
        Public ReadOnly Property VerbApprWGenConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVerbApprWGenCon
            End Get
        End Property
        
        Public ReadOnly Property CreazioneNotaAlConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneNotaAlCon
            End Get
        End Property
        
        Public ReadOnly Property CreazioneRelaGeConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneRelaGeCon
            End Get
        End Property
        
        Public ReadOnly Property CreazioneRelaCoConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneRelaCoCon
            End Get
        End Property
        
        Public ReadOnly Property CreazioneRelaReConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneRelaReCon
            End Get
        End Property
        
        Public ReadOnly Property CreazioneVerbalConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneVerbalCon
            End Get
        End Property
        
        Public ReadOnly Property CreazioneXbrlConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneXbrlCon
            End Get
        End Property
        
        Public ReadOnly Property MailBilancioConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailBilancioCon
            End Get
        End Property
        
        Public ReadOnly Property MailNotaInteConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailNotaInteCon
            End Get
        End Property
        
        Public ReadOnly Property MailRelaGestConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailRelaGestCon
            End Get
        End Property
        
        Public ReadOnly Property MailRelaCollConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailRelaCollCon
            End Get
        End Property
        
        Public ReadOnly Property MailRevisoreConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailRevisoreCon
            End Get
        End Property
        
        Public ReadOnly Property MailVerbaleConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailVerbaleCon
            End Get
        End Property
        
        Public ReadOnly Property MailIstanzaXBRLConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailIstanzaXBRLCon
            End Get
        End Property
        
        Public ReadOnly Property CodicePraticaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodicePratica
            End Get
        End Property
        
        Public ReadOnly Property CodicePraticaConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodicePraticaCon
            End Get
        End Property
        
        Public ReadOnly Property TipoNota_ConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoNota_Cons
            End Get
        End Property
        
        Public ReadOnly Property CoopMutuaPrev_ConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCoopMutuaPrev_Cons
            End Get
        End Property
        
        Public ReadOnly Property Filler05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller05
            End Get
        End Property
        
        Public ReadOnly Property Filler06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller06
            End Get
        End Property
        
        Public ReadOnly Property InseRendiFin_ConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcInseRendiFin_Cons
            End Get
        End Property
        
        Public ReadOnly Property InseAnaReddi_ConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcInseAnaReddi_Cons
            End Get
        End Property
        
        Public ReadOnly Property AggNotaIntConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAggNotaIntCons
            End Get
        End Property
        
        Public ReadOnly Property AllegatiWGenConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAllegatiWGenCon
            End Get
        End Property
        
        Public ReadOnly Property CreazioneAllegaConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreazioneAllegaCon
            End Get
        End Property
        
        Public ReadOnly Property MailAllegatiConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailAllegatiCon
            End Get
        End Property
        
        Public ReadOnly Property NewPerImpoXBRLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNewPerImpoXBRL
            End Get
        End Property
        
        Public ReadOnly Property NewPerImpoXBRL_ConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNewPerImpoXBRL_Cons
            End Get
        End Property
        
        Public ReadOnly Property Var_DataImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_DataImp
            End Get
        End Property
        
        Public ReadOnly Property Var_OraImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_OraImp
            End Get
        End Property
        
        Public ReadOnly Property TraContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTraCont
            End Get
        End Property
        
        Public ReadOnly Property ChkLst_TraContYesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChkLst_TraContYes
            End Get
        End Property
        
        Public ReadOnly Property ChkLst_TraContNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChkLst_TraContNo
            End Get
        End Property
        
        Public ReadOnly Property ChkLst_TraContUnNecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChkLst_TraContUnNec
            End Get
        End Property
        
        Public ReadOnly Property ChkLst_TraImpYesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChkLst_TraImpYes
            End Get
        End Property
        
        Public ReadOnly Property ChkLst_TraImpNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChkLst_TraImpNo
            End Get
        End Property
        
        Public ReadOnly Property ChkLst_TraImpUnNecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChkLst_TraImpUnNec
            End Get
        End Property
        
        Public ReadOnly Property BilValutaWGenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBilValutaWGen
            End Get
        End Property
        
        Public ReadOnly Property MailBilValutaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailBilValuta
            End Get
        End Property
        
        Public ReadOnly Property BilValutaWGenConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBilValutaWGenCon
            End Get
        End Property
        
        Public ReadOnly Property MailBilValutaConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailBilValutaCon
            End Get
        End Property
        
        Public ReadOnly Property LinguaStpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLinguaStp
            End Get
        End Property
        
        Public ReadOnly Property CodiceValutaStpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodiceValutaStp
            End Get
        End Property
        
        Public ReadOnly Property LinguaStpConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLinguaStpCon
            End Get
        End Property
        
        Public ReadOnly Property CodiceValutaStpConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodiceValutaStpCon
            End Get
        End Property
        
        Public ReadOnly Property RiservaConvConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRiservaConvCon
            End Get
        End Property
        
        Public ReadOnly Property DifferenzaConvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDifferenzaConv
            End Get
        End Property
        
        Public ReadOnly Property UtilePerditaIMPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtilePerditaIMP
            End Get
        End Property
        
        Public ReadOnly Property MancataQuadraturaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMancataQuadratura
            End Get
        End Property
        
        Public ReadOnly Property Filler07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller07
            End Get
        End Property
        
        Public ReadOnly Property Filler08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller08
            End Get
        End Property
        
        Public ReadOnly Property Filler09Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller09
            End Get
        End Property
        
        Public ReadOnly Property Filler10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller10
            End Get
        End Property
        
        Public ReadOnly Property SchemaNotaInteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSchemaNotaInte
            End Get
        End Property
        
        Public ReadOnly Property CompBilOrdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompBilOrd
            End Get
        End Property
        
        Public ReadOnly Property XBRLSenzaImportiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcXBRLSenzaImporti
            End Get
        End Property
        
        Public ReadOnly Property XBRLConDichConfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcXBRLConDichConf
            End Get
        End Property
        
        Public ReadOnly Property MetodoRendicontoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMetodoRendiconto
            End Get
        End Property
        
        Public ReadOnly Property TassoUtilizzataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTassoUtilizzata
            End Get
        End Property
        
        Public ReadOnly Property TassoUtilizzataConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTassoUtilizzataCon
            End Get
        End Property
        
        Public ReadOnly Property GenXBRLConConfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcGenXBRLConConf
            End Get
        End Property
        
        Public ReadOnly Property EscludiBilancioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEscludiBilancio
            End Get
        End Property
        
        Public ReadOnly Property FormatoFileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFormatoFile
            End Get
        End Property
        
        Public ReadOnly Property MailXbrlDocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailXbrlDoc
            End Get
        End Property
        
        Public ReadOnly Property MessaggiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMessaggi
            End Get
        End Property
        
        Public ReadOnly Property StartUpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStartUp
            End Get
        End Property
        
        Public ReadOnly Property Rich_N01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N01
            End Get
        End Property
        
        Public ReadOnly Property Filler11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller11
            End Get
        End Property
        
        Public ReadOnly Property Rich_N02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N02
            End Get
        End Property
        
        Public ReadOnly Property Rich_N03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N03
            End Get
        End Property
        
        Public ReadOnly Property Rich_N96Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N96
            End Get
        End Property
        
        Public ReadOnly Property Rich_N98Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N98
            End Get
        End Property
        
        Public ReadOnly Property Rich_N04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N04
            End Get
        End Property
        
        Public ReadOnly Property Rich_N06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N06
            End Get
        End Property
        
        Public ReadOnly Property Rich_N05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N05
            End Get
        End Property
        
        Public ReadOnly Property Rich_N07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N07
            End Get
        End Property
        
        Public ReadOnly Property Rich_N08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N08
            End Get
        End Property
        
        Public ReadOnly Property Rich_N09Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N09
            End Get
        End Property
        
        Public ReadOnly Property Rich_N10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N10
            End Get
        End Property
        
        Public ReadOnly Property Rich_N11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N11
            End Get
        End Property
        
        Public ReadOnly Property Rich_N12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N12
            End Get
        End Property
        
        Public ReadOnly Property Rich_N13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N13
            End Get
        End Property
        
        Public ReadOnly Property Rich_N14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N14
            End Get
        End Property
        
        Public ReadOnly Property Rich_N15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N15
            End Get
        End Property
        
        Public ReadOnly Property Rich_N16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N16
            End Get
        End Property
        
        Public ReadOnly Property Rich_N17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N17
            End Get
        End Property
        
        Public ReadOnly Property Rich_N18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N18
            End Get
        End Property
        
        Public ReadOnly Property Rich_N85Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N85
            End Get
        End Property
        
        Public ReadOnly Property Rich_N19Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N19
            End Get
        End Property
        
        Public ReadOnly Property Rich_N20Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N20
            End Get
        End Property
        
        Public ReadOnly Property Rich_N21Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N21
            End Get
        End Property
        
        Public ReadOnly Property Rich_N22Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N22
            End Get
        End Property
        
        Public ReadOnly Property Rich_N23Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N23
            End Get
        End Property
        
        Public ReadOnly Property Rich_N24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N24
            End Get
        End Property
        
        Public ReadOnly Property Rich_N25Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N25
            End Get
        End Property
        
        Public ReadOnly Property Rich_N26Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N26
            End Get
        End Property
        
        Public ReadOnly Property Rich_N65Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N65
            End Get
        End Property
        
        Public ReadOnly Property Rich_N92Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N92
            End Get
        End Property
        
        Public ReadOnly Property Rich_N27Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N27
            End Get
        End Property
        
        Public ReadOnly Property Rich_N90Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N90
            End Get
        End Property
        
        Public ReadOnly Property Rich_N28Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N28
            End Get
        End Property
        
        Public ReadOnly Property Rich_N30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N30
            End Get
        End Property
        
        Public ReadOnly Property Rich_N31Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N31
            End Get
        End Property
        
        Public ReadOnly Property Rich_N32Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N32
            End Get
        End Property
        
        Public ReadOnly Property Rich_N33Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N33
            End Get
        End Property
        
        Public ReadOnly Property Rich_N34Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N34
            End Get
        End Property
        
        Public ReadOnly Property Rich_N35Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N35
            End Get
        End Property
        
        Public ReadOnly Property Rich_N69Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N69
            End Get
        End Property
        
        Public ReadOnly Property Rich_N36Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N36
            End Get
        End Property
        
        Public ReadOnly Property Rich_N37Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N37
            End Get
        End Property
        
        Public ReadOnly Property Rich_N38Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N38
            End Get
        End Property
        
        Public ReadOnly Property Rich_N39Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N39
            End Get
        End Property
        
        Public ReadOnly Property Rich_N40Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N40
            End Get
        End Property
        
        Public ReadOnly Property Rich_N41Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N41
            End Get
        End Property
        
        Public ReadOnly Property Rich_N42Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N42
            End Get
        End Property
        
        Public ReadOnly Property Rich_N43Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N43
            End Get
        End Property
        
        Public ReadOnly Property Rich_N44Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N44
            End Get
        End Property
        
        Public ReadOnly Property Rich_N45Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N45
            End Get
        End Property
        
        Public ReadOnly Property Rich_N46Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N46
            End Get
        End Property
        
        Public ReadOnly Property Rich_N47Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N47
            End Get
        End Property
        
        Public ReadOnly Property Rich_N50Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N50
            End Get
        End Property
        
        Public ReadOnly Property Rich_N51Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N51
            End Get
        End Property
        
        Public ReadOnly Property Rich_N52Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N52
            End Get
        End Property
        
        Public ReadOnly Property Rich_N53Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N53
            End Get
        End Property
        
        Public ReadOnly Property Rich_N54Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N54
            End Get
        End Property
        
        Public ReadOnly Property Rich_N55Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N55
            End Get
        End Property
        
        Public ReadOnly Property Rich_N57Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N57
            End Get
        End Property
        
        Public ReadOnly Property Rich_N58Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N58
            End Get
        End Property
        
        Public ReadOnly Property Rich_N61Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N61
            End Get
        End Property
        
        Public ReadOnly Property Rich_N64Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N64
            End Get
        End Property
        
        Public ReadOnly Property Rich_N66Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N66
            End Get
        End Property
        
        Public ReadOnly Property Rich_N62Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N62
            End Get
        End Property
        
        Public ReadOnly Property Rich_N63Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N63
            End Get
        End Property
        
        Public ReadOnly Property Rich_N67Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N67
            End Get
        End Property
        
        Public ReadOnly Property Rich_N70Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N70
            End Get
        End Property
        
        Public ReadOnly Property Rich_N72Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N72
            End Get
        End Property
        
        Public ReadOnly Property Rich_N73Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N73
            End Get
        End Property
        
        Public ReadOnly Property Rich_N84Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N84
            End Get
        End Property
        
        Public ReadOnly Property Rich_N74Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N74
            End Get
        End Property
        
        Public ReadOnly Property Rich_N75Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N75
            End Get
        End Property
        
        Public ReadOnly Property Rich_N76Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N76
            End Get
        End Property
        
        Public ReadOnly Property Rich_N77Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N77
            End Get
        End Property
        
        Public ReadOnly Property Rich_N78Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N78
            End Get
        End Property
        
        Public ReadOnly Property Rich_N68Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N68
            End Get
        End Property
        
        Public ReadOnly Property Rich_N79Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N79
            End Get
        End Property
        
        Public ReadOnly Property Rich_N97Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N97
            End Get
        End Property
        
        Public ReadOnly Property Rich_N80Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N80
            End Get
        End Property
        
        Public ReadOnly Property Rich_N81Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N81
            End Get
        End Property
        
        Public ReadOnly Property Rich_N82Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N82
            End Get
        End Property
        
        Public ReadOnly Property Rich_N83Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRich_N83
            End Get
        End Property
        
        Public ReadOnly Property Comp_N01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N01
            End Get
        End Property
        
        Public ReadOnly Property Filler12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller12
            End Get
        End Property
        
        Public ReadOnly Property Comp_N02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N02
            End Get
        End Property
        
        Public ReadOnly Property Comp_N03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N03
            End Get
        End Property
        
        Public ReadOnly Property Comp_N96Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N96
            End Get
        End Property
        
        Public ReadOnly Property Comp_N98Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N98
            End Get
        End Property
        
        Public ReadOnly Property Comp_N04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N04
            End Get
        End Property
        
        Public ReadOnly Property Comp_N06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N06
            End Get
        End Property
        
        Public ReadOnly Property Comp_N05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N05
            End Get
        End Property
        
        Public ReadOnly Property Comp_N07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N07
            End Get
        End Property
        
        Public ReadOnly Property Comp_N08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N08
            End Get
        End Property
        
        Public ReadOnly Property Comp_N09Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N09
            End Get
        End Property
        
        Public ReadOnly Property Comp_N10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N10
            End Get
        End Property
        
        Public ReadOnly Property Comp_N11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N11
            End Get
        End Property
        
        Public ReadOnly Property Comp_N12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N12
            End Get
        End Property
        
        Public ReadOnly Property Comp_N13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N13
            End Get
        End Property
        
        Public ReadOnly Property Comp_N14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N14
            End Get
        End Property
        
        Public ReadOnly Property Comp_N15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N15
            End Get
        End Property
        
        Public ReadOnly Property Comp_N16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N16
            End Get
        End Property
        
        Public ReadOnly Property Comp_N17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N17
            End Get
        End Property
        
        Public ReadOnly Property Comp_N18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N18
            End Get
        End Property
        
        Public ReadOnly Property Comp_N85Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N85
            End Get
        End Property
        
        Public ReadOnly Property Comp_N19Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N19
            End Get
        End Property
        
        Public ReadOnly Property Comp_N20Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N20
            End Get
        End Property
        
        Public ReadOnly Property Comp_N21Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N21
            End Get
        End Property
        
        Public ReadOnly Property Comp_N22Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N22
            End Get
        End Property
        
        Public ReadOnly Property Comp_N23Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_N23
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtBIL_088 As _BIL_088DataTable
        
        Public Property Var_OraCCIAA() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.Var_OraCCIAAColumn), Me.dtBIL_088.Var_OraCCIAAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.Var_OraCCIAAColumn), Value, Me.dtBIL_088.Var_OraCCIAAColumn.ColumnName)
            End Set
        End Property
        
        Public Property Var_SiglaOpCCIAA() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.Var_SiglaOpCCIAAColumn), Me.dtBIL_088.Var_SiglaOpCCIAAColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.Var_SiglaOpCCIAAColumn), Value, Me.dtBIL_088.Var_SiglaOpCCIAAColumn.ColumnName)
            End Set
        End Property
        
        Public Property NumPratica() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.NumPraticaColumn), Me.dtBIL_088.NumPraticaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.NumPraticaColumn), Value, Me.dtBIL_088.NumPraticaColumn.ColumnName)
            End Set
        End Property
        
        Public Property ArcPratica() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.ArcPraticaColumn), Me.dtBIL_088.ArcPraticaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.ArcPraticaColumn), Value, Me.dtBIL_088.ArcPraticaColumn.ColumnName)
            End Set
        End Property
        
        Public Property CompilaS3() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CompilaS3Column), Me.dtBIL_088.CompilaS3Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CompilaS3Column), Value, Me.dtBIL_088.CompilaS3Column.ColumnName)
            End Set
        End Property
        
        Public Property CompilaModS() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CompilaModSColumn), Me.dtBIL_088.CompilaModSColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CompilaModSColumn), Value, Me.dtBIL_088.CompilaModSColumn.ColumnName)
            End Set
        End Property
        
        Public Property ConfermaSoci() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.ConfermaSociColumn), Me.dtBIL_088.ConfermaSociColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.ConfermaSociColumn), Value, Me.dtBIL_088.ConfermaSociColumn.ColumnName)
            End Set
        End Property
        
        Public Property Filler18() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.Filler18Column), Me.dtBIL_088.Filler18Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.Filler18Column), Value, Me.dtBIL_088.Filler18Column.ColumnName)
            End Set
        End Property
        
        Public Property BarrTracont() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.BarrTracontColumn), Me.dtBIL_088.BarrTracontColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.BarrTracontColumn), Value, Me.dtBIL_088.BarrTracontColumn.ColumnName)
            End Set
        End Property
        
        Public Property LavDocWordFinito() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.LavDocWordFinitoColumn), Me.dtBIL_088.LavDocWordFinitoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.LavDocWordFinitoColumn), Value, Me.dtBIL_088.LavDocWordFinitoColumn.ColumnName)
            End Set
        End Property
        
        Public Property BilancioWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.BilancioWGenColumn), Me.dtBIL_088.BilancioWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.BilancioWGenColumn), Value, Me.dtBIL_088.BilancioWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property SituPatrWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.SituPatrWGenColumn), Me.dtBIL_088.SituPatrWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.SituPatrWGenColumn), Value, Me.dtBIL_088.SituPatrWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property RelaGestWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.RelaGestWGenColumn), Me.dtBIL_088.RelaGestWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.RelaGestWGenColumn), Value, Me.dtBIL_088.RelaGestWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property RelaCollWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.RelaCollWGenColumn), Me.dtBIL_088.RelaCollWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.RelaCollWGenColumn), Value, Me.dtBIL_088.RelaCollWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property RelaReviWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.RelaReviWGenColumn), Me.dtBIL_088.RelaReviWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.RelaReviWGenColumn), Value, Me.dtBIL_088.RelaReviWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property VerbApprWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.VerbApprWGenColumn), Me.dtBIL_088.VerbApprWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.VerbApprWGenColumn), Value, Me.dtBIL_088.VerbApprWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property Verb180gWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.Verb180gWGenColumn), Me.dtBIL_088.Verb180gWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.Verb180gWGenColumn), Value, Me.dtBIL_088.Verb180gWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property VerbNomiWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.VerbNomiWGenColumn), Me.dtBIL_088.VerbNomiWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.VerbNomiWGenColumn), Value, Me.dtBIL_088.VerbNomiWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property VerbAsseWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.VerbAsseWGenColumn), Me.dtBIL_088.VerbAsseWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.VerbAsseWGenColumn), Value, Me.dtBIL_088.VerbAsseWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property VerbRiunWGen() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.VerbRiunWGenColumn), Me.dtBIL_088.VerbRiunWGenColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.VerbRiunWGenColumn), Value, Me.dtBIL_088.VerbRiunWGenColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneBil() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneBilColumn), Me.dtBIL_088.CreazioneBilColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneBilColumn), Value, Me.dtBIL_088.CreazioneBilColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneConsorzi() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneConsorziColumn), Me.dtBIL_088.CreazioneConsorziColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneConsorziColumn), Value, Me.dtBIL_088.CreazioneConsorziColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneRelaGest() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneRelaGestColumn), Me.dtBIL_088.CreazioneRelaGestColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneRelaGestColumn), Value, Me.dtBIL_088.CreazioneRelaGestColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneRelaColl() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneRelaCollColumn), Me.dtBIL_088.CreazioneRelaCollColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneRelaCollColumn), Value, Me.dtBIL_088.CreazioneRelaCollColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneRelaRevi() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneRelaReviColumn), Me.dtBIL_088.CreazioneRelaReviColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneRelaReviColumn), Value, Me.dtBIL_088.CreazioneRelaReviColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneVerbale() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneVerbaleColumn), Me.dtBIL_088.CreazioneVerbaleColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneVerbaleColumn), Value, Me.dtBIL_088.CreazioneVerbaleColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneVerbAppr() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneVerbApprColumn), Me.dtBIL_088.CreazioneVerbApprColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneVerbApprColumn), Value, Me.dtBIL_088.CreazioneVerbApprColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneVerbDese() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneVerbDeseColumn), Me.dtBIL_088.CreazioneVerbDeseColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneVerbDeseColumn), Value, Me.dtBIL_088.CreazioneVerbDeseColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneNotaDepo() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneNotaDepoColumn), Me.dtBIL_088.CreazioneNotaDepoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneNotaDepoColumn), Value, Me.dtBIL_088.CreazioneNotaDepoColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneNotaInte() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneNotaInteColumn), Me.dtBIL_088.CreazioneNotaInteColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneNotaInteColumn), Value, Me.dtBIL_088.CreazioneNotaInteColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreazioneXbrl() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.CreazioneXbrlColumn), Me.dtBIL_088.CreazioneXbrlColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.CreazioneXbrlColumn), Value, Me.dtBIL_088.CreazioneXbrlColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailBilancio() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.MailBilancioColumn), Me.dtBIL_088.MailBilancioColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.MailBilancioColumn), Value, Me.dtBIL_088.MailBilancioColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailConsorzi() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.MailConsorziColumn), Me.dtBIL_088.MailConsorziColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.MailConsorziColumn), Value, Me.dtBIL_088.MailConsorziColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailRelaGest() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.MailRelaGestColumn), Me.dtBIL_088.MailRelaGestColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.MailRelaGestColumn), Value, Me.dtBIL_088.MailRelaGestColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailRelaColl() As String
            Get
                Return MyBase.GetFieldString(Of Object)(Me(Me.dtBIL_088.MailRelaCollColumn), Me.dtBIL_088.MailRelaCollColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(Me(Me.dtBIL_088.MailRelaCollColumn), Value, Me.dtBIL_088.MailRelaCollColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property Comp_N23() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N23Column), Me.dtBIL_088.Comp_N23Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N23Column), value, Me.dtBIL_088.Comp_N23Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N24() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N24Column), Me.dtBIL_088.Comp_N24Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N24Column), value, Me.dtBIL_088.Comp_N24Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N25() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N25Column), Me.dtBIL_088.Comp_N25Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N25Column), value, Me.dtBIL_088.Comp_N25Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N26() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N26Column), Me.dtBIL_088.Comp_N26Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N26Column), value, Me.dtBIL_088.Comp_N26Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N65() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N65Column), Me.dtBIL_088.Comp_N65Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N65Column), value, Me.dtBIL_088.Comp_N65Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N92() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N92Column), Me.dtBIL_088.Comp_N92Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N92Column), value, Me.dtBIL_088.Comp_N92Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N27() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N27Column), Me.dtBIL_088.Comp_N27Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N27Column), value, Me.dtBIL_088.Comp_N27Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N90() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N90Column), Me.dtBIL_088.Comp_N90Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N90Column), value, Me.dtBIL_088.Comp_N90Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N28() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N28Column), Me.dtBIL_088.Comp_N28Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N28Column), value, Me.dtBIL_088.Comp_N28Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N30() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N30Column), Me.dtBIL_088.Comp_N30Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N30Column), value, Me.dtBIL_088.Comp_N30Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N31() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N31Column), Me.dtBIL_088.Comp_N31Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N31Column), value, Me.dtBIL_088.Comp_N31Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N32() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N32Column), Me.dtBIL_088.Comp_N32Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N32Column), value, Me.dtBIL_088.Comp_N32Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N33() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N33Column), Me.dtBIL_088.Comp_N33Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N33Column), value, Me.dtBIL_088.Comp_N33Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N34() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N34Column), Me.dtBIL_088.Comp_N34Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N34Column), value, Me.dtBIL_088.Comp_N34Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N35() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N35Column), Me.dtBIL_088.Comp_N35Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N35Column), value, Me.dtBIL_088.Comp_N35Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N69() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N69Column), Me.dtBIL_088.Comp_N69Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N69Column), value, Me.dtBIL_088.Comp_N69Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N36() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N36Column), Me.dtBIL_088.Comp_N36Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N36Column), value, Me.dtBIL_088.Comp_N36Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N37() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N37Column), Me.dtBIL_088.Comp_N37Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N37Column), value, Me.dtBIL_088.Comp_N37Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N38() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N38Column), Me.dtBIL_088.Comp_N38Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N38Column), value, Me.dtBIL_088.Comp_N38Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N39() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N39Column), Me.dtBIL_088.Comp_N39Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N39Column), value, Me.dtBIL_088.Comp_N39Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N40() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N40Column), Me.dtBIL_088.Comp_N40Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N40Column), value, Me.dtBIL_088.Comp_N40Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N41() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N41Column), Me.dtBIL_088.Comp_N41Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N41Column), value, Me.dtBIL_088.Comp_N41Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N42() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N42Column), Me.dtBIL_088.Comp_N42Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N42Column), value, Me.dtBIL_088.Comp_N42Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N43() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N43Column), Me.dtBIL_088.Comp_N43Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N43Column), value, Me.dtBIL_088.Comp_N43Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N44() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N44Column), Me.dtBIL_088.Comp_N44Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N44Column), value, Me.dtBIL_088.Comp_N44Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N45() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N45Column), Me.dtBIL_088.Comp_N45Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N45Column), value, Me.dtBIL_088.Comp_N45Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N46() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N46Column), Me.dtBIL_088.Comp_N46Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N46Column), value, Me.dtBIL_088.Comp_N46Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N47() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N47Column), Me.dtBIL_088.Comp_N47Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N47Column), value, Me.dtBIL_088.Comp_N47Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N50() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N50Column), Me.dtBIL_088.Comp_N50Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N50Column), value, Me.dtBIL_088.Comp_N50Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N51() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N51Column), Me.dtBIL_088.Comp_N51Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N51Column), value, Me.dtBIL_088.Comp_N51Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N52() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N52Column), Me.dtBIL_088.Comp_N52Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N52Column), value, Me.dtBIL_088.Comp_N52Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N53() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N53Column), Me.dtBIL_088.Comp_N53Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N53Column), value, Me.dtBIL_088.Comp_N53Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N54() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N54Column), Me.dtBIL_088.Comp_N54Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N54Column), value, Me.dtBIL_088.Comp_N54Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N55() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N55Column), Me.dtBIL_088.Comp_N55Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N55Column), value, Me.dtBIL_088.Comp_N55Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N57() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N57Column), Me.dtBIL_088.Comp_N57Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N57Column), value, Me.dtBIL_088.Comp_N57Column.ColumnName)
            End Set
        End Property

        Public Property Comp_N58() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Comp_N58Column), Me.dtBIL_088.Comp_N58Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_088.Comp_N58Column), value, Me.dtBIL_088.Comp_N58Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_088Row
        Inherits DataRowBase

        Public Property Erro_N08() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N08Column), dtBIL_088.Erro_N08Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N08Column), Value, dtBIL_088.Erro_N08Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N09() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N09Column), dtBIL_088.Erro_N09Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N09Column), Value, dtBIL_088.Erro_N09Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N10() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N10Column), dtBIL_088.Erro_N10Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N10Column), Value, dtBIL_088.Erro_N10Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N11() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N11Column), dtBIL_088.Erro_N11Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N11Column), Value, dtBIL_088.Erro_N11Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N12() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N12Column), dtBIL_088.Erro_N12Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N12Column), Value, dtBIL_088.Erro_N12Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N13() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N13Column), dtBIL_088.Erro_N13Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N13Column), Value, dtBIL_088.Erro_N13Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N14() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N14Column), dtBIL_088.Erro_N14Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N14Column), Value, dtBIL_088.Erro_N14Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N15() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N15Column), dtBIL_088.Erro_N15Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N15Column), Value, dtBIL_088.Erro_N15Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N16() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N16Column), dtBIL_088.Erro_N16Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N16Column), Value, dtBIL_088.Erro_N16Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N17() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N17Column), dtBIL_088.Erro_N17Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N17Column), Value, dtBIL_088.Erro_N17Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N18() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N18Column), dtBIL_088.Erro_N18Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N18Column), Value, dtBIL_088.Erro_N18Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N85() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N85Column), dtBIL_088.Erro_N85Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N85Column), Value, dtBIL_088.Erro_N85Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N19() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N19Column), dtBIL_088.Erro_N19Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N19Column), Value, dtBIL_088.Erro_N19Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N20() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N20Column), dtBIL_088.Erro_N20Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N20Column), Value, dtBIL_088.Erro_N20Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N21() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N21Column), dtBIL_088.Erro_N21Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N21Column), Value, dtBIL_088.Erro_N21Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N22() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N22Column), dtBIL_088.Erro_N22Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N22Column), Value, dtBIL_088.Erro_N22Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N23() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N23Column), dtBIL_088.Erro_N23Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N23Column), Value, dtBIL_088.Erro_N23Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N24() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N24Column), dtBIL_088.Erro_N24Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N24Column), Value, dtBIL_088.Erro_N24Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N25() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N25Column), dtBIL_088.Erro_N25Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N25Column), Value, dtBIL_088.Erro_N25Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N26() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N26Column), dtBIL_088.Erro_N26Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N26Column), Value, dtBIL_088.Erro_N26Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N65() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N65Column), dtBIL_088.Erro_N65Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N65Column), Value, dtBIL_088.Erro_N65Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N92() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N92Column), dtBIL_088.Erro_N92Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N92Column), Value, dtBIL_088.Erro_N92Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N27() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N27Column), dtBIL_088.Erro_N27Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N27Column), Value, dtBIL_088.Erro_N27Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N90() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N90Column), dtBIL_088.Erro_N90Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N90Column), Value, dtBIL_088.Erro_N90Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N28() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N28Column), dtBIL_088.Erro_N28Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N28Column), Value, dtBIL_088.Erro_N28Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N30() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N30Column), dtBIL_088.Erro_N30Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N30Column), Value, dtBIL_088.Erro_N30Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N31() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N31Column), dtBIL_088.Erro_N31Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N31Column), Value, dtBIL_088.Erro_N31Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N32() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N32Column), dtBIL_088.Erro_N32Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N32Column), Value, dtBIL_088.Erro_N32Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N33() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N33Column), dtBIL_088.Erro_N33Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N33Column), Value, dtBIL_088.Erro_N33Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N34() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N34Column), dtBIL_088.Erro_N34Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N34Column), Value, dtBIL_088.Erro_N34Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N35() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N35Column), dtBIL_088.Erro_N35Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N35Column), Value, dtBIL_088.Erro_N35Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N69() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N69Column), dtBIL_088.Erro_N69Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N69Column), Value, dtBIL_088.Erro_N69Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N36() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N36Column), dtBIL_088.Erro_N36Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N36Column), Value, dtBIL_088.Erro_N36Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N37() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N37Column), dtBIL_088.Erro_N37Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N37Column), Value, dtBIL_088.Erro_N37Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N38() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N38Column), dtBIL_088.Erro_N38Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N38Column), Value, dtBIL_088.Erro_N38Column.ColumnName)
            End Set
        End Property
        Public Property Erro_N39() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.Erro_N39Column), dtBIL_088.Erro_N39Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_088.Erro_N39Column), Value, dtBIL_088.Erro_N39Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_088Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property Erro_N40() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N40Column), Me.dtBIL_088.Erro_N40Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N40Column), value, Me.dtBIL_088.Erro_N40Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N41() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N41Column), Me.dtBIL_088.Erro_N41Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N41Column), value, Me.dtBIL_088.Erro_N41Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N42() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N42Column), Me.dtBIL_088.Erro_N42Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N42Column), value, Me.dtBIL_088.Erro_N42Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N43() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N43Column), Me.dtBIL_088.Erro_N43Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N43Column), value, Me.dtBIL_088.Erro_N43Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N44() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N44Column), Me.dtBIL_088.Erro_N44Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N44Column), value, Me.dtBIL_088.Erro_N44Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N45() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N45Column), Me.dtBIL_088.Erro_N45Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N45Column), value, Me.dtBIL_088.Erro_N45Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N46() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N46Column), Me.dtBIL_088.Erro_N46Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N46Column), value, Me.dtBIL_088.Erro_N46Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N47() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N47Column), Me.dtBIL_088.Erro_N47Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N47Column), value, Me.dtBIL_088.Erro_N47Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N50() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N50Column), Me.dtBIL_088.Erro_N50Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N50Column), value, Me.dtBIL_088.Erro_N50Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N51() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N51Column), Me.dtBIL_088.Erro_N51Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N51Column), value, Me.dtBIL_088.Erro_N51Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N52() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N52Column), Me.dtBIL_088.Erro_N52Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N52Column), value, Me.dtBIL_088.Erro_N52Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N53() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N53Column), Me.dtBIL_088.Erro_N53Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N53Column), value, Me.dtBIL_088.Erro_N53Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N54() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N54Column), Me.dtBIL_088.Erro_N54Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N54Column), value, Me.dtBIL_088.Erro_N54Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N55() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N55Column), Me.dtBIL_088.Erro_N55Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N55Column), value, Me.dtBIL_088.Erro_N55Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N57() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N57Column), Me.dtBIL_088.Erro_N57Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N57Column), value, Me.dtBIL_088.Erro_N57Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N58() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N58Column), Me.dtBIL_088.Erro_N58Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N58Column), value, Me.dtBIL_088.Erro_N58Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N61() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N61Column), Me.dtBIL_088.Erro_N61Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N61Column), value, Me.dtBIL_088.Erro_N61Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N64() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N64Column), Me.dtBIL_088.Erro_N64Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N64Column), value, Me.dtBIL_088.Erro_N64Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N66() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N66Column), Me.dtBIL_088.Erro_N66Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N66Column), value, Me.dtBIL_088.Erro_N66Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N62() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N62Column), Me.dtBIL_088.Erro_N62Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N62Column), value, Me.dtBIL_088.Erro_N62Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N63() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N63Column), Me.dtBIL_088.Erro_N63Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N63Column), value, Me.dtBIL_088.Erro_N63Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N67() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N67Column), Me.dtBIL_088.Erro_N67Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N67Column), value, Me.dtBIL_088.Erro_N67Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N70() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N70Column), Me.dtBIL_088.Erro_N70Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N70Column), value, Me.dtBIL_088.Erro_N70Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N72() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N72Column), Me.dtBIL_088.Erro_N72Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N72Column), value, Me.dtBIL_088.Erro_N72Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N73() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N73Column), Me.dtBIL_088.Erro_N73Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N73Column), value, Me.dtBIL_088.Erro_N73Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N84() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N84Column), Me.dtBIL_088.Erro_N84Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N84Column), value, Me.dtBIL_088.Erro_N84Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N74() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N74Column), Me.dtBIL_088.Erro_N74Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N74Column), value, Me.dtBIL_088.Erro_N74Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N75() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N75Column), Me.dtBIL_088.Erro_N75Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N75Column), value, Me.dtBIL_088.Erro_N75Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N76() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N76Column), Me.dtBIL_088.Erro_N76Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N76Column), value, Me.dtBIL_088.Erro_N76Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N77() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N77Column), Me.dtBIL_088.Erro_N77Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N77Column), value, Me.dtBIL_088.Erro_N77Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N78() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N78Column), Me.dtBIL_088.Erro_N78Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N78Column), value, Me.dtBIL_088.Erro_N78Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N68() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N68Column), Me.dtBIL_088.Erro_N68Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N68Column), value, Me.dtBIL_088.Erro_N68Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N79() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N79Column), Me.dtBIL_088.Erro_N79Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N79Column), value, Me.dtBIL_088.Erro_N79Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N97() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N97Column), Me.dtBIL_088.Erro_N97Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N97Column), value, Me.dtBIL_088.Erro_N97Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N80() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N80Column), Me.dtBIL_088.Erro_N80Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N80Column), value, Me.dtBIL_088.Erro_N80Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N81() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_088.Erro_N81Column), Me.dtBIL_088.Erro_N81Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Erro_N81Column), value, Me.dtBIL_088.Erro_N81Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property CompC_N30() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N30Column), Me.dtBIL_088.CompC_N30Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N30Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N30Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N30Column) = myField
            End Set
        End Property

        Public Property CompC_N31() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N31Column), Me.dtBIL_088.CompC_N31Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N31Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N31Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N31Column) = myField
            End Set
        End Property

        Public Property CompC_N32() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N32Column), Me.dtBIL_088.CompC_N32Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N32Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N32Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N32Column) = myField
            End Set
        End Property

        Public Property CompC_N37() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N37Column), Me.dtBIL_088.CompC_N37Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N37Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N37Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N37Column) = myField
            End Set
        End Property

        Public Property CompC_N38() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N38Column), Me.dtBIL_088.CompC_N38Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N38Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N38Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N38Column) = myField
            End Set
        End Property

        Public Property CompC_N39() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N39Column), Me.dtBIL_088.CompC_N39Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N39Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N39Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N39Column) = myField
            End Set
        End Property

        Public Property CompC_N40() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N40Column), Me.dtBIL_088.CompC_N40Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N40Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N40Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N40Column) = myField
            End Set
        End Property

        Public Property CompC_N41() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N41Column), Me.dtBIL_088.CompC_N41Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N41Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N41Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N41Column) = myField
            End Set
        End Property

        Public Property CompC_N45() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N45Column), Me.dtBIL_088.CompC_N45Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N45Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N45Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N45Column) = myField
            End Set
        End Property

        Public Property CompC_N46() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N46Column), Me.dtBIL_088.CompC_N46Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N46Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N46Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N46Column) = myField
            End Set
        End Property

        Public Property CompC_N47() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N47Column), Me.dtBIL_088.CompC_N47Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N47Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N47Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N47Column) = myField
            End Set
        End Property

        Public Property CompC_N50() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N50Column), Me.dtBIL_088.CompC_N50Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N50Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N50Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N50Column) = myField
            End Set
        End Property

        Public Property CompC_N51() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N51Column), Me.dtBIL_088.CompC_N51Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N51Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N51Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N51Column) = myField
            End Set
        End Property

        Public Property CompC_N52() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N52Column), Me.dtBIL_088.CompC_N52Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N52Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N52Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N52Column) = myField
            End Set
        End Property

        Public Property CompC_N53() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N53Column), Me.dtBIL_088.CompC_N53Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N53Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N53Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N53Column) = myField
            End Set
        End Property

        Public Property CompC_N54() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N54Column), Me.dtBIL_088.CompC_N54Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N54Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N54Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N54Column) = myField
            End Set
        End Property

        Public Property CompC_N61() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N61Column), Me.dtBIL_088.CompC_N61Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N61Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N61Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N61Column) = myField
            End Set
        End Property

        Public Property CompC_N62() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N62Column), Me.dtBIL_088.CompC_N62Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N62Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N62Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N62Column) = myField
            End Set
        End Property

        Public Property CompC_N63() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N63Column), Me.dtBIL_088.CompC_N63Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N63Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N63Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N63Column) = myField
            End Set
        End Property

        Public Property CompC_N73() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N73Column), Me.dtBIL_088.CompC_N73Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N73Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N73Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N73Column) = myField
            End Set
        End Property

        Public Property CompC_N84() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N84Column), Me.dtBIL_088.CompC_N84Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N84Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N84Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N84Column) = myField
            End Set
        End Property

        Public Property CompC_N74() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N74Column), Me.dtBIL_088.CompC_N74Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N74Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N74Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N74Column) = myField
            End Set
        End Property

        Public Property CompC_N75() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N75Column), Me.dtBIL_088.CompC_N75Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N75Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N75Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N75Column) = myField
            End Set
        End Property

        Public Property CompC_N68() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N68Column), Me.dtBIL_088.CompC_N68Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N68Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N68Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N68Column) = myField
            End Set
        End Property

        Public Property CompC_N81() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N81Column), Me.dtBIL_088.CompC_N81Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N81Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N81Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N81Column) = myField
            End Set
        End Property

        Public Property CompC_N82() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N82Column), Me.dtBIL_088.CompC_N82Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N82Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N82Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N82Column) = myField
            End Set
        End Property

        Public Property CompC_N87() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N87Column), Me.dtBIL_088.CompC_N87Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N87Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N87Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N87Column) = myField
            End Set
        End Property

        Public Property CompC_N88() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N88Column), Me.dtBIL_088.CompC_N88Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N88Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N88Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N88Column) = myField
            End Set
        End Property

        Public Property CompC_N89() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N89Column), Me.dtBIL_088.CompC_N89Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N89Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N89Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N89Column) = myField
            End Set
        End Property

        Public Property CompC_N91() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N91Column), Me.dtBIL_088.CompC_N91Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N91Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N91Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N91Column) = myField
            End Set
        End Property

        Public Property CompC_N59() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N59Column), Me.dtBIL_088.CompC_N59Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N59Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N59Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N59Column) = myField
            End Set
        End Property

        Public Property CompC_N60() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.CompC_N60Column), Me.dtBIL_088.CompC_N60Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.CompC_N60Column)
                MyBase.SetField(Of String)(myField, Value, Me.dtBIL_088.CompC_N60Column.ColumnName)
                Me(Me.dtBIL_088.CompC_N60Column) = myField
            End Set
        End Property

        Public Property ErroC_N01() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_N01Column), Me.dtBIL_088.ErroC_N01Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.ErroC_N01Column)
                MyBase.SetField(Of Short)(myField, Value, Me.dtBIL_088.ErroC_N01Column.ColumnName)
                Me(Me.dtBIL_088.ErroC_N01Column) = myField
            End Set
        End Property

        Public Property ErroC_N02() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_N02Column), Me.dtBIL_088.ErroC_N02Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.ErroC_N02Column)
                MyBase.SetField(Of Short)(myField, Value, Me.dtBIL_088.ErroC_N02Column.ColumnName)
                Me(Me.dtBIL_088.ErroC_N02Column) = myField
            End Set
        End Property

        Public Property ErroC_N03() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_N03Column), Me.dtBIL_088.ErroC_N03Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.ErroC_N03Column)
                MyBase.SetField(Of Short)(myField, Value, Me.dtBIL_088.ErroC_N03Column.ColumnName)
                Me(Me.dtBIL_088.ErroC_N03Column) = myField
            End Set
        End Property

        Public Property ErroC_N04() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.ErroC_N04Column), Me.dtBIL_088.ErroC_N04Column.ColumnName)
            End Get
            Set
                Dim myField As System.Object = Me(Me.dtBIL_088.ErroC_N04Column)
                MyBase.SetField(Of Short)(myField, Value, Me.dtBIL_088.ErroC_N04Column.ColumnName)
                Me(Me.dtBIL_088.ErroC_N04Column) = myField
            End Set
        End Property
    End Class

End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Public Partial Class _BIL_301DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Private Sub InitClass()
            Me.dcFLAG = New System.Data.DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New System.Data.DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New System.Data.DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcKeyDic = New System.Data.DataColumn("KeyDic", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyDic.MaxLength = 4
            Me.dcKeyDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcKeyDic)
            Me.dcKeyRagSoc = New System.Data.DataColumn("KeyRagSoc", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyRagSoc.MaxLength = 40
            Me.dcKeyRagSoc.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcKeyRagSoc)
            Me.dcKeyCodFis = New System.Data.DataColumn("KeyCodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyCodFis.MaxLength = 17
            Me.dcKeyCodFis.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcKeyCodFis)
            Me.dcTipoSoc = New System.Data.DataColumn("TipoSoc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcTipoSoc.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcTipoSoc)
            Me.dcParIva = New System.Data.DataColumn("ParIva", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcParIva.MaxLength = 11
            MyBase.Columns.Add(Me.dcParIva)
            Me.dcCodFis = New System.Data.DataColumn("CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFis.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFis)
            Me.dcSubIns = New System.Data.DataColumn("SubIns", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSubIns.MaxLength = 1
            MyBase.Columns.Add(Me.dcSubIns)
            Me.dcDenom1 = New System.Data.DataColumn("Denom1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDenom1.MaxLength = 60
            MyBase.Columns.Add(Me.dcDenom1)
            Me.dcFiller01 = New System.Data.DataColumn("Filler01", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller01.MaxLength = 60
            MyBase.Columns.Add(Me.dcFiller01)
            Me.dcReddIrap = New System.Data.DataColumn("ReddIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcReddIrap.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcReddIrap)
            Me.dcTipoDich = New System.Data.DataColumn("TipoDich", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDich.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcTipoDich)
            Me.dcTipoDichIrap = New System.Data.DataColumn("TipoDichIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDichIrap.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcTipoDichIrap)
            Me.dcTipoDichCNM = New System.Data.DataColumn("TipoDichCNM", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDichCNM.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcTipoDichCNM)
            Me.dcTipoDichSemp770 = New System.Data.DataColumn("TipoDichSemp770", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcTipoDichSemp770.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcTipoDichSemp770)
            Me.dcCorrIntParz770 = New System.Data.DataColumn("CorrIntParz770", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCorrIntParz770.MaxLength = 1
            Me.dcCorrIntParz770.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcCorrIntParz770)
            Me.dcImpDal = New System.Data.DataColumn("ImpDal", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcImpDal.MaxLength = 8
            Me.dcImpDal.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcImpDal)
            Me.dcImpAl = New System.Data.DataColumn("ImpAl", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcImpAl.MaxLength = 8
            Me.dcImpAl.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcImpAl)
            Me.dcSimulazione = New System.Data.DataColumn("Simulazione", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSimulazione.MaxLength = 1
            Me.dcSimulazione.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcSimulazione)
            Me.dcPrgTipoDichCNM = New System.Data.DataColumn("PrgTipoDichCNM", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcPrgTipoDichCNM.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcPrgTipoDichCNM)
            Me.dcPrgTipoDichIrap = New System.Data.DataColumn("PrgTipoDichIrap", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcPrgTipoDichIrap.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcPrgTipoDichIrap)
            Me.dcPrgTipoDichRed = New System.Data.DataColumn("PrgTipoDichRed", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.dcPrgTipoDichRed.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcPrgTipoDichRed)
            Me.dcDatVarOmn = New System.Data.DataColumn("DatVarOmn", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarOmn.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatVarOmn)
            Me.dcOraVarOmn = New System.Data.DataColumn("OraVarOmn", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarOmn.MaxLength = 6
            MyBase.Columns.Add(Me.dcOraVarOmn)
            Me.dcCodAnag = New System.Data.DataColumn("CodAnag", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnag.MaxLength = 12
            Me.dcCodAnag.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcCodAnag)
            Me.dcNoGestAnag = New System.Data.DataColumn("NoGestAnag", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNoGestAnag.MaxLength = 1
            MyBase.Columns.Add(Me.dcNoGestAnag)
            Me.dcCodComLeg = New System.Data.DataColumn("CodComLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComLeg.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComLeg)
            Me.dcComLeg = New System.Data.DataColumn("ComLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComLeg.MaxLength = 28
            MyBase.Columns.Add(Me.dcComLeg)
            Me.dcProLeg = New System.Data.DataColumn("ProLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProLeg.MaxLength = 2
            MyBase.Columns.Add(Me.dcProLeg)
            Me.dcIndLeg = New System.Data.DataColumn("IndLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndLeg.MaxLength = 40
            MyBase.Columns.Add(Me.dcIndLeg)
            Me.dcCapLeg = New System.Data.DataColumn("CapLeg", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapLeg.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapLeg)
            Me.dcPreTel = New System.Data.DataColumn("PreTel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPreTel.MaxLength = 4
            MyBase.Columns.Add(Me.dcPreTel)
            Me.dcNumTel = New System.Data.DataColumn("NumTel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNumTel.MaxLength = 8
            MyBase.Columns.Add(Me.dcNumTel)
            Me.dcCodPro1 = New System.Data.DataColumn("CodPro1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodPro1.MaxLength = 2
            MyBase.Columns.Add(Me.dcCodPro1)
            Me.dcDesPro1 = New System.Data.DataColumn("DesPro1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesPro1.MaxLength = 20
            MyBase.Columns.Add(Me.dcDesPro1)
            Me.dcNumRea1 = New System.Data.DataColumn("NumRea1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNumRea1.MaxLength = 7
            MyBase.Columns.Add(Me.dcNumRea1)
            Me.dcCapSocEuro = New System.Data.DataColumn("CapSocEuro", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCapSocEuro)
            Me.dcNumAzioni = New System.Data.DataColumn("NumAzioni", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcNumAzioni)
            Me.dcSotCapitale = New System.Data.DataColumn("SotCapitale", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSotCapitale.MaxLength = 8
            MyBase.Columns.Add(Me.dcSotCapitale)
            Me.dcCapVersEuro = New System.Data.DataColumn("CapVersEuro", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCapVersEuro)
            Me.dcComCamCom = New System.Data.DataColumn("ComCamCom", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComCamCom.MaxLength = 32
            MyBase.Columns.Add(Me.dcComCamCom)
            Me.dcNomeTrib = New System.Data.DataColumn("NomeTrib", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeTrib.MaxLength = 28
            MyBase.Columns.Add(Me.dcNomeTrib)
            Me.dcQuotaBorsa = New System.Data.DataColumn("QuotaBorsa", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcQuotaBorsa.MaxLength = 1
            MyBase.Columns.Add(Me.dcQuotaBorsa)
            Me.dcAlboCooperativo = New System.Data.DataColumn("AlboCooperativo", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcAlboCooperativo.MaxLength = 10
            MyBase.Columns.Add(Me.dcAlboCooperativo)
            Me.dcSocDir = New System.Data.DataColumn("SocDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSocDir.MaxLength = 40
            MyBase.Columns.Add(Me.dcSocDir)
            Me.dcCodiceAtti = New System.Data.DataColumn("CodiceAtti", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodiceAtti.MaxLength = 6
            MyBase.Columns.Add(Me.dcCodiceAtti)
            Me.dcDescrAtt = New System.Data.DataColumn("DescrAtt", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDescrAtt.MaxLength = 60
            MyBase.Columns.Add(Me.dcDescrAtt)
            Me.dcDenomCapo = New System.Data.DataColumn("DenomCapo", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDenomCapo.MaxLength = 60
            MyBase.Columns.Add(Me.dcDenomCapo)
            Me.dcCodEst = New System.Data.DataColumn("CodEst", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodEst.MaxLength = 3
            MyBase.Columns.Add(Me.dcCodEst)
            Me.dcEstero = New System.Data.DataColumn("Estero", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEstero.MaxLength = 40
            MyBase.Columns.Add(Me.dcEstero)
            Me.dcIndicazioneXBRL = New System.Data.DataColumn("IndicazioneXBRL", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIndicazioneXBRL)
            Me.dcSocLiquida = New System.Data.DataColumn("SocLiquida", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSocLiquida.MaxLength = 1
            MyBase.Columns.Add(Me.dcSocLiquida)
            Me.dcSocUnico = New System.Data.DataColumn("SocUnico", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSocUnico.MaxLength = 1
            MyBase.Columns.Add(Me.dcSocUnico)
            Me.dcFiller02 = New System.Data.DataColumn("Filler02", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller02.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller02)
            Me.dcFiller03 = New System.Data.DataColumn("Filler03", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller03.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller03)
            Me.dcFiller04 = New System.Data.DataColumn("Filler04", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller04.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller04)
            Me.dcFiller05 = New System.Data.DataColumn("Filler05", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller05.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller05)
            Me.dcFiller06 = New System.Data.DataColumn("Filler06", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller06.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller06)
            Me.dcFiller07 = New System.Data.DataColumn("Filler07", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller07.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller07)
            Me.dcFiller08 = New System.Data.DataColumn("Filler08", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller08.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller08)
            Me.dcFiller09 = New System.Data.DataColumn("Filler09", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller09.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller09)
            Me.dcFiller10 = New System.Data.DataColumn("Filler10", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller10.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller10)
            Me.dcFiller11 = New System.Data.DataColumn("Filler11", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller11.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller11)
            Me.dcFiller12 = New System.Data.DataColumn("Filler12", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller12.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller12)
            Me.dcFiller13 = New System.Data.DataColumn("Filler13", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFiller13)
            Me.dcFiller14 = New System.Data.DataColumn("Filler14", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFiller14)
            Me.dcEMail = New System.Data.DataColumn("EMail", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMail.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMail)
            Me.dcNonInviareMail = New System.Data.DataColumn("NonInviareMail", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNonInviareMail.MaxLength = 1
            MyBase.Columns.Add(Me.dcNonInviareMail)
            Me.dcTipoAmm = New System.Data.DataColumn("TipoAmm", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoAmm)
            Me.dcDatVarAmm = New System.Data.DataColumn("DatVarAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVarAmm.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatVarAmm)
            Me.dcOraVarAmm = New System.Data.DataColumn("OraVarAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVarAmm.MaxLength = 6
            MyBase.Columns.Add(Me.dcOraVarAmm)
            Me.dcCognAmm = New System.Data.DataColumn("CognAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmm.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmm)
            Me.dcNomeAmm = New System.Data.DataColumn("NomeAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmm.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmm)
            Me.dcCodAnaAmm = New System.Data.DataColumn("CodAnaAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmm.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmm)
            Me.dcCognLiq = New System.Data.DataColumn("CognLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognLiq.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognLiq)
            Me.dcNomeLiq = New System.Data.DataColumn("NomeLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeLiq.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeLiq)
            Me.dcCodAnaLiq = New System.Data.DataColumn("CodAnaLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaLiq.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaLiq)
            Me.dcCognPres = New System.Data.DataColumn("CognPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPres.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPres)
            Me.dcNomePres = New System.Data.DataColumn("NomePres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePres.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePres)
            Me.dcFirmaDocPDFPres = New System.Data.DataColumn("FirmaDocPDFPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDFPres.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDFPres)
            Me.dcCodAnaPres = New System.Data.DataColumn("CodAnaPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaPres.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaPres)
            Me.dcCognAmmiDel = New System.Data.DataColumn("CognAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiDel.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiDel)
            Me.dcNomeAmmiDel = New System.Data.DataColumn("NomeAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiDel.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiDel)
            Me.dcFirmaDocPDFAmmiDel = New System.Data.DataColumn("FirmaDocPDFAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDFAmmiDel.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDFAmmiDel)
            Me.dcCodAnaAmmiDel = New System.Data.DataColumn("CodAnaAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiDel.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiDel)
            Me.dcCognAmmiDis = New System.Data.DataColumn("CognAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiDis.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiDis)
            Me.dcNomeAmmiDis = New System.Data.DataColumn("NomeAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiDis.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiDis)
            Me.dcCodAnaAmmiDis = New System.Data.DataColumn("CodAnaAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiDis.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiDis)
            Me.dcCognAmmiCon1 = New System.Data.DataColumn("CognAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiCon1.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiCon1)
            Me.dcNomeAmmiCon1 = New System.Data.DataColumn("NomeAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiCon1.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiCon1)
            Me.dcFirmaDocPDF01 = New System.Data.DataColumn("FirmaDocPDF01", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDF01.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDF01)
            Me.dcCodAnaAmmiCon1 = New System.Data.DataColumn("CodAnaAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiCon1.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiCon1)
            Me.dcCognAmmiCon2 = New System.Data.DataColumn("CognAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiCon2.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiCon2)
            Me.dcNomeAmmiCon2 = New System.Data.DataColumn("NomeAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiCon2.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiCon2)
            Me.dcFirmaDocPDF02 = New System.Data.DataColumn("FirmaDocPDF02", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDF02.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDF02)
            Me.dcCodAnaAmmiCon2 = New System.Data.DataColumn("CodAnaAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiCon2.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiCon2)
            Me.dcCognAmmiCon3 = New System.Data.DataColumn("CognAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiCon3.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiCon3)
            Me.dcNomeAmmiCon3 = New System.Data.DataColumn("NomeAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiCon3.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiCon3)
            Me.dcFirmaDocPDF03 = New System.Data.DataColumn("FirmaDocPDF03", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDF03.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDF03)
            Me.dcCodAnaAmmiCon3 = New System.Data.DataColumn("CodAnaAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiCon3.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiCon3)
            Me.dcCognAmmiCon4 = New System.Data.DataColumn("CognAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiCon4.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiCon4)
            Me.dcNomeAmmiCon4 = New System.Data.DataColumn("NomeAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiCon4.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiCon4)
            Me.dcFirmaDocPDF04 = New System.Data.DataColumn("FirmaDocPDF04", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDF04.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDF04)
            Me.dcCodAnaAmmiCon4 = New System.Data.DataColumn("CodAnaAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiCon4.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiCon4)
            Me.dcCognAmmiCon5 = New System.Data.DataColumn("CognAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognAmmiCon5.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognAmmiCon5)
            Me.dcNomeAmmiCon5 = New System.Data.DataColumn("NomeAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeAmmiCon5.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeAmmiCon5)
            Me.dcFirmaDocPDF05 = New System.Data.DataColumn("FirmaDocPDF05", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaDocPDF05.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaDocPDF05)
            Me.dcCodAnaAmmiCon5 = New System.Data.DataColumn("CodAnaAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaAmmiCon5.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaAmmiCon5)
            Me.dcCognPresDual = New System.Data.DataColumn("CognPresDual", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPresDual.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPresDual)
            Me.dcNomePresDual = New System.Data.DataColumn("NomePresDual", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePresDual.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePresDual)
            Me.dcCodAnaPresDual = New System.Data.DataColumn("CodAnaPresDual", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaPresDual.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaPresDual)
            Me.dcCognColl = New System.Data.DataColumn("CognColl", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColl.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColl)
            Me.dcNomeColl = New System.Data.DataColumn("NomeColl", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColl.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColl)
            Me.dcCodAnaColl = New System.Data.DataColumn("CodAnaColl", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColl.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColl)
            Me.dcCognPresComi = New System.Data.DataColumn("CognPresComi", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPresComi.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPresComi)
            Me.dcNomePresComi = New System.Data.DataColumn("NomePresComi", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePresComi.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePresComi)
            Me.dcCodAnaPresComi = New System.Data.DataColumn("CodAnaPresComi", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaPresComi.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaPresComi)
            Me.dcCognPresCons = New System.Data.DataColumn("CognPresCons", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPresCons.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPresCons)
            Me.dcNomePresCons = New System.Data.DataColumn("NomePresCons", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePresCons.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePresCons)
            Me.dcCodAnaPresCons = New System.Data.DataColumn("CodAnaPresCons", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaPresCons.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaPresCons)
            Me.dcRevisoCognome = New System.Data.DataColumn("RevisoCognome", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcRevisoCognome.MaxLength = 20
            MyBase.Columns.Add(Me.dcRevisoCognome)
            Me.dcRevisoNome = New System.Data.DataColumn("RevisoNome", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcRevisoNome.MaxLength = 20
            MyBase.Columns.Add(Me.dcRevisoNome)
            Me.dcCodAnaRev = New System.Data.DataColumn("CodAnaRev", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaRev.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaRev)
            Me.dcSegreCognome = New System.Data.DataColumn("SegreCognome", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSegreCognome.MaxLength = 20
            MyBase.Columns.Add(Me.dcSegreCognome)
            Me.dcSegreNome = New System.Data.DataColumn("SegreNome", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSegreNome.MaxLength = 20
            MyBase.Columns.Add(Me.dcSegreNome)
            Me.dcModalita = New System.Data.DataColumn("Modalita", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcModalita)
            Me.dcCodUfficio = New System.Data.DataColumn("CodUfficio", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodUfficio.MaxLength = 3
            MyBase.Columns.Add(Me.dcCodUfficio)
            Me.dcSubCodUfficio = New System.Data.DataColumn("SubCodUfficio", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSubCodUfficio.MaxLength = 1
            MyBase.Columns.Add(Me.dcSubCodUfficio)
            Me.dcDesUfficio = New System.Data.DataColumn("DesUfficio", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesUfficio.MaxLength = 60
            MyBase.Columns.Add(Me.dcDesUfficio)
            Me.dcCodPro2 = New System.Data.DataColumn("CodPro2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodPro2.MaxLength = 2
            MyBase.Columns.Add(Me.dcCodPro2)
            Me.dcDesPro2 = New System.Data.DataColumn("DesPro2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesPro2.MaxLength = 20
            MyBase.Columns.Add(Me.dcDesPro2)
            Me.dcNumRea2 = New System.Data.DataColumn("NumRea2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNumRea2.MaxLength = 7
            MyBase.Columns.Add(Me.dcNumRea2)
            Me.dcAutorizzazione = New System.Data.DataColumn("Autorizzazione", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcAutorizzazione.MaxLength = 80
            MyBase.Columns.Add(Me.dcAutorizzazione)
            Me.dcDataSottAll = New System.Data.DataColumn("DataSottAll", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDataSottAll.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataSottAll)
            Me.dcCodComSottAll = New System.Data.DataColumn("CodComSottAll", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComSottAll.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComSottAll)
            Me.dcComSottAll = New System.Data.DataColumn("ComSottAll", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComSottAll.MaxLength = 28
            MyBase.Columns.Add(Me.dcComSottAll)
            Me.dcDataRegVerb = New System.Data.DataColumn("DataRegVerb", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDataRegVerb.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataRegVerb)
            Me.dcNumRegVerb = New System.Data.DataColumn("NumRegVerb", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNumRegVerb.MaxLength = 15
            MyBase.Columns.Add(Me.dcNumRegVerb)
            Me.dcCodicePratica = New System.Data.DataColumn("CodicePratica", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodicePratica.MaxLength = 8
            MyBase.Columns.Add(Me.dcCodicePratica)
            Me.dcPagineNI = New System.Data.DataColumn("PagineNI", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcPagineNI)
            Me.dcCognPresDir = New System.Data.DataColumn("CognPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPresDir.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPresDir)
            Me.dcNomePresDir = New System.Data.DataColumn("NomePresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePresDir.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePresDir)
            Me.dcProfCognome = New System.Data.DataColumn("ProfCognome", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfCognome.MaxLength = 60
            MyBase.Columns.Add(Me.dcProfCognome)
            Me.dcProfNome = New System.Data.DataColumn("ProfNome", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfNome.MaxLength = 20
            MyBase.Columns.Add(Me.dcProfNome)
            Me.dcProfCF = New System.Data.DataColumn("ProfCF", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfCF.MaxLength = 16
            MyBase.Columns.Add(Me.dcProfCF)
            Me.dcProfQualifica = New System.Data.DataColumn("ProfQualifica", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcProfQualifica)
            Me.dcNumeroAlbo = New System.Data.DataColumn("NumeroAlbo", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNumeroAlbo.MaxLength = 10
            MyBase.Columns.Add(Me.dcNumeroAlbo)
            Me.dcSiglaProvincia = New System.Data.DataColumn("SiglaProvincia", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSiglaProvincia.MaxLength = 2
            MyBase.Columns.Add(Me.dcSiglaProvincia)
            Me.dcDesProvincia = New System.Data.DataColumn("DesProvincia", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDesProvincia.MaxLength = 20
            MyBase.Columns.Add(Me.dcDesProvincia)
            Me.dcCognPresDel = New System.Data.DataColumn("CognPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognPresDel.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognPresDel)
            Me.dcNomePresDel = New System.Data.DataColumn("NomePresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomePresDel.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomePresDel)
            Me.dcConformitaDesNI = New System.Data.DataColumn("ConformitaDesNI", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcConformitaDesNI.MaxLength = 60
            MyBase.Columns.Add(Me.dcConformitaDesNI)
            Me.dcDichConfCod = New System.Data.DataColumn("DichConfCod", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDichConfCod.MaxLength = 1
            MyBase.Columns.Add(Me.dcDichConfCod)
            Me.dcDichConfNPag = New System.Data.DataColumn("DichConfNPag", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDichConfNPag.MaxLength = 1
            MyBase.Columns.Add(Me.dcDichConfNPag)
            Me.dcConformitaDesVA = New System.Data.DataColumn("ConformitaDesVA", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcConformitaDesVA.MaxLength = 60
            MyBase.Columns.Add(Me.dcConformitaDesVA)
            Me.dcConformitaDesAA = New System.Data.DataColumn("ConformitaDesAA", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcConformitaDesAA.MaxLength = 60
            MyBase.Columns.Add(Me.dcConformitaDesAA)
            Me.dcConformitaDesAI = New System.Data.DataColumn("ConformitaDesAI", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcConformitaDesAI.MaxLength = 60
            MyBase.Columns.Add(Me.dcConformitaDesAI)
            Me.dcConformitaDesXX = New System.Data.DataColumn("ConformitaDesXX", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcConformitaDesXX.MaxLength = 60
            MyBase.Columns.Add(Me.dcConformitaDesXX)
            Me.dcDenGruppoSoc = New System.Data.DataColumn("DenGruppoSoc", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDenGruppoSoc.MaxLength = 60
            MyBase.Columns.Add(Me.dcDenGruppoSoc)
            Me.dcFiller15 = New System.Data.DataColumn("Filler15", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller15.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller15)
            Me.dcFiller16 = New System.Data.DataColumn("Filler16", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller16.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller16)
            Me.dcFiller17 = New System.Data.DataColumn("Filler17", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller17.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller17)
            Me.dcFiller18 = New System.Data.DataColumn("Filler18", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller18.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller18)
            Me.dcFiller19 = New System.Data.DataColumn("Filler19", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller19.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller19)
            Me.dcFiller20 = New System.Data.DataColumn("Filler20", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller20.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller20)
            Me.dcFiller21 = New System.Data.DataColumn("Filler21", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFiller21)
            Me.dcEscludi_NI = New System.Data.DataColumn("Escludi_NI", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEscludi_NI.MaxLength = 1
            MyBase.Columns.Add(Me.dcEscludi_NI)
            Me.dcEscludi_VA = New System.Data.DataColumn("Escludi_VA", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEscludi_VA.MaxLength = 1
            MyBase.Columns.Add(Me.dcEscludi_VA)
            Me.dcEscludi_VP = New System.Data.DataColumn("Escludi_VP", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEscludi_VP.MaxLength = 1
            MyBase.Columns.Add(Me.dcEscludi_VP)
            Me.dcEscludi_AA = New System.Data.DataColumn("Escludi_AA", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEscludi_AA.MaxLength = 1
            MyBase.Columns.Add(Me.dcEscludi_AA)
            Me.dcEscludi_AI = New System.Data.DataColumn("Escludi_AI", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEscludi_AI.MaxLength = 1
            MyBase.Columns.Add(Me.dcEscludi_AI)
            Me.dcDataApproBil = New System.Data.DataColumn("DataApproBil", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDataApproBil.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataApproBil)
            Me.dcQualifica = New System.Data.DataColumn("Qualifica", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcQualifica.MaxLength = 50
            MyBase.Columns.Add(Me.dcQualifica)
            Me.dcFiller22 = New System.Data.DataColumn("Filler22", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFiller22.MaxLength = 12
            MyBase.Columns.Add(Me.dcFiller22)
            Me.dcCodiceValuta = New System.Data.DataColumn("CodiceValuta", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodiceValuta.MaxLength = 3
            MyBase.Columns.Add(Me.dcCodiceValuta)
            Me.dcCognColleLiqui1 = New System.Data.DataColumn("CognColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColleLiqui1.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColleLiqui1)
            Me.dcNomeColleLiqui1 = New System.Data.DataColumn("NomeColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColleLiqui1.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColleLiqui1)
            Me.dcCodAnaColleLiqui1 = New System.Data.DataColumn("CodAnaColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColleLiqui1.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColleLiqui1)
            Me.dcCognColleLiqui2 = New System.Data.DataColumn("CognColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColleLiqui2.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColleLiqui2)
            Me.dcNomeColleLiqui2 = New System.Data.DataColumn("NomeColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColleLiqui2.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColleLiqui2)
            Me.dcCodAnaColleLiqui2 = New System.Data.DataColumn("CodAnaColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColleLiqui2.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColleLiqui2)
            Me.dcCognColleLiqui3 = New System.Data.DataColumn("CognColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColleLiqui3.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColleLiqui3)
            Me.dcNomeColleLiqui3 = New System.Data.DataColumn("NomeColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColleLiqui3.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColleLiqui3)
            Me.dcCodAnaColleLiqui3 = New System.Data.DataColumn("CodAnaColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColleLiqui3.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColleLiqui3)
            Me.dcCognColleLiqui4 = New System.Data.DataColumn("CognColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColleLiqui4.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColleLiqui4)
            Me.dcNomeColleLiqui4 = New System.Data.DataColumn("NomeColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColleLiqui4.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColleLiqui4)
            Me.dcCodAnaColleLiqui4 = New System.Data.DataColumn("CodAnaColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColleLiqui4.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColleLiqui4)
            Me.dcCognColleLiqui5 = New System.Data.DataColumn("CognColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCognColleLiqui5.MaxLength = 20
            MyBase.Columns.Add(Me.dcCognColleLiqui5)
            Me.dcNomeColleLiqui5 = New System.Data.DataColumn("NomeColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNomeColleLiqui5.MaxLength = 20
            MyBase.Columns.Add(Me.dcNomeColleLiqui5)
            Me.dcCodAnaColleLiqui5 = New System.Data.DataColumn("CodAnaColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodAnaColleLiqui5.MaxLength = 12
            MyBase.Columns.Add(Me.dcCodAnaColleLiqui5)
            Me.dcAziendaDiProva = New System.Data.DataColumn("AziendaDiProva", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcAziendaDiProva.MaxLength = 1
            MyBase.Columns.Add(Me.dcAziendaDiProva)
            Me.dcFirmaPDFLiqui01 = New System.Data.DataColumn("FirmaPDFLiqui01", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaPDFLiqui01.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaPDFLiqui01)
            Me.dcFirmaPDFLiqui02 = New System.Data.DataColumn("FirmaPDFLiqui02", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaPDFLiqui02.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaPDFLiqui02)
            Me.dcFirmaPDFLiqui03 = New System.Data.DataColumn("FirmaPDFLiqui03", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaPDFLiqui03.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaPDFLiqui03)
            Me.dcFirmaPDFLiqui04 = New System.Data.DataColumn("FirmaPDFLiqui04", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaPDFLiqui04.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaPDFLiqui04)
            Me.dcFirmaPDFLiqui05 = New System.Data.DataColumn("FirmaPDFLiqui05", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFirmaPDFLiqui05.MaxLength = 1
            MyBase.Columns.Add(Me.dcFirmaPDFLiqui05)
            Me.dcDichConfVANPag = New System.Data.DataColumn("DichConfVANPag", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDichConfVANPag.MaxLength = 1
            MyBase.Columns.Add(Me.dcDichConfVANPag)
            Me.dcDichConfXXNPag = New System.Data.DataColumn("DichConfXXNPag", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDichConfXXNPag.MaxLength = 1
            MyBase.Columns.Add(Me.dcDichConfXXNPag)
            Me.dcDichConfAANPag = New System.Data.DataColumn("DichConfAANPag", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDichConfAANPag.MaxLength = 1
            MyBase.Columns.Add(Me.dcDichConfAANPag)
            Me.dcVar_Data = New System.Data.DataColumn("Var_Data", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_Data.MaxLength = 8
            MyBase.Columns.Add(Me.dcVar_Data)
            Me.dcVar_Ora = New System.Data.DataColumn("Var_Ora", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_Ora.MaxLength = 6
            MyBase.Columns.Add(Me.dcVar_Ora)
            Me.dcVar_SiglaOp = New System.Data.DataColumn("Var_SiglaOp", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcVar_SiglaOp.MaxLength = 10
            MyBase.Columns.Add(Me.dcVar_SiglaOp)
            Me.dcID_Posizione = New System.Data.DataColumn("ID_Posizione", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcID_Posizione)
            Me.dcProfCodAnaInt = New System.Data.DataColumn("ProfCodAnaInt", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfCodAnaInt.MaxLength = 12
            MyBase.Columns.Add(Me.dcProfCodAnaInt)
            Me.dcDatNasAmm = New System.Data.DataColumn("DatNasAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmm.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmm)
            Me.dcCodComAmm = New System.Data.DataColumn("CodComAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmm.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmm)
            Me.dcComAmm = New System.Data.DataColumn("ComAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmm.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmm)
            Me.dcDatNasLiq = New System.Data.DataColumn("DatNasLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasLiq.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasLiq)
            Me.dcCodComLiq = New System.Data.DataColumn("CodComLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComLiq.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComLiq)
            Me.dcComLiq = New System.Data.DataColumn("ComLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComLiq.MaxLength = 28
            MyBase.Columns.Add(Me.dcComLiq)
            Me.dcDatNasColleLiqui1 = New System.Data.DataColumn("DatNasColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasColleLiqui1.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasColleLiqui1)
            Me.dcCodComColleLiqui1 = New System.Data.DataColumn("CodComColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComColleLiqui1.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComColleLiqui1)
            Me.dcComColleLiqui1 = New System.Data.DataColumn("ComColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComColleLiqui1.MaxLength = 28
            MyBase.Columns.Add(Me.dcComColleLiqui1)
            Me.dcDatNasColleLiqui2 = New System.Data.DataColumn("DatNasColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasColleLiqui2.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasColleLiqui2)
            Me.dcCodComColleLiqui2 = New System.Data.DataColumn("CodComColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComColleLiqui2.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComColleLiqui2)
            Me.dcComColleLiqui2 = New System.Data.DataColumn("ComColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComColleLiqui2.MaxLength = 28
            MyBase.Columns.Add(Me.dcComColleLiqui2)
            Me.dcDatNasColleLiqui3 = New System.Data.DataColumn("DatNasColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasColleLiqui3.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasColleLiqui3)
            Me.dcCodComColleLiqui3 = New System.Data.DataColumn("CodComColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComColleLiqui3.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComColleLiqui3)
            Me.dcComColleLiqui3 = New System.Data.DataColumn("ComColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComColleLiqui3.MaxLength = 28
            MyBase.Columns.Add(Me.dcComColleLiqui3)
            Me.dcDatNasColleLiqui4 = New System.Data.DataColumn("DatNasColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasColleLiqui4.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasColleLiqui4)
            Me.dcCodComColleLiqui4 = New System.Data.DataColumn("CodComColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComColleLiqui4.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComColleLiqui4)
            Me.dcComColleLiqui4 = New System.Data.DataColumn("ComColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComColleLiqui4.MaxLength = 28
            MyBase.Columns.Add(Me.dcComColleLiqui4)
            Me.dcDatNasColleLiqui5 = New System.Data.DataColumn("DatNasColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasColleLiqui5.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasColleLiqui5)
            Me.dcCodComColleLiqui5 = New System.Data.DataColumn("CodComColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComColleLiqui5.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComColleLiqui5)
            Me.dcComColleLiqui5 = New System.Data.DataColumn("ComColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComColleLiqui5.MaxLength = 28
            MyBase.Columns.Add(Me.dcComColleLiqui5)
            Me.dcDatNasPre = New System.Data.DataColumn("DatNasPre", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasPre.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasPre)
            Me.dcCodComPres = New System.Data.DataColumn("CodComPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComPres.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComPres)
            Me.dcComPres = New System.Data.DataColumn("ComPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComPres.MaxLength = 28
            MyBase.Columns.Add(Me.dcComPres)
            Me.dcDatNasAmmDel = New System.Data.DataColumn("DatNasAmmDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmDel.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmDel)
            Me.dcCodComAmmDel = New System.Data.DataColumn("CodComAmmDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmDel.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmDel)
            Me.dcComAmmDel = New System.Data.DataColumn("ComAmmDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmDel.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmDel)
            Me.dcDatNasAmmiDis = New System.Data.DataColumn("DatNasAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiDis.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiDis)
            Me.dcCodComAmmiDis = New System.Data.DataColumn("CodComAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiDis.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiDis)
            Me.dcComAmmiDis = New System.Data.DataColumn("ComAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiDis.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiDis)
            Me.dcDatNasAmmiCon1 = New System.Data.DataColumn("DatNasAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiCon1.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiCon1)
            Me.dcCodComAmmiCon1 = New System.Data.DataColumn("CodComAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiCon1.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiCon1)
            Me.dcComAmmiCon1 = New System.Data.DataColumn("ComAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiCon1.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiCon1)
            Me.dcDatNasAmmiCon2 = New System.Data.DataColumn("DatNasAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiCon2.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiCon2)
            Me.dcCodComAmmiCon2 = New System.Data.DataColumn("CodComAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiCon2.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiCon2)
            Me.dcComAmmiCon2 = New System.Data.DataColumn("ComAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiCon2.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiCon2)
            Me.dcDatNasAmmiCon3 = New System.Data.DataColumn("DatNasAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiCon3.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiCon3)
            Me.dcCodComAmmiCon3 = New System.Data.DataColumn("CodComAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiCon3.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiCon3)
            Me.dcComAmmiCon3 = New System.Data.DataColumn("ComAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiCon3.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiCon3)
            Me.dcDatNasAmmiCon4 = New System.Data.DataColumn("DatNasAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiCon4.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiCon4)
            Me.dcCodComAmmiCon4 = New System.Data.DataColumn("CodComAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiCon4.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiCon4)
            Me.dcComAmmiCon4 = New System.Data.DataColumn("ComAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiCon4.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiCon4)
            Me.dcDatNasAmmiCon5 = New System.Data.DataColumn("DatNasAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasAmmiCon5.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasAmmiCon5)
            Me.dcCodComAmmiCon5 = New System.Data.DataColumn("CodComAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComAmmiCon5.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComAmmiCon5)
            Me.dcComAmmiCon5 = New System.Data.DataColumn("ComAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComAmmiCon5.MaxLength = 28
            MyBase.Columns.Add(Me.dcComAmmiCon5)
            Me.dcDatNasPresDir = New System.Data.DataColumn("DatNasPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasPresDir.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasPresDir)
            Me.dcCodComPresDir = New System.Data.DataColumn("CodComPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComPresDir.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComPresDir)
            Me.dcComPresDir = New System.Data.DataColumn("ComPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComPresDir.MaxLength = 28
            MyBase.Columns.Add(Me.dcComPresDir)
            Me.dcDatNasPresDual = New System.Data.DataColumn("DatNasPresDual", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatNasPresDual.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatNasPresDual)
            Me.dcCodComPresDual = New System.Data.DataColumn("CodComPresDual", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComPresDual.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComPresDual)
            Me.dcComPresDual = New System.Data.DataColumn("ComPresDual", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComPresDual.MaxLength = 28
            MyBase.Columns.Add(Me.dcComPresDual)
            Me.dcProfCodComFis = New System.Data.DataColumn("ProfCodComFis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfCodComFis.MaxLength = 4
            MyBase.Columns.Add(Me.dcProfCodComFis)
            Me.dcProfComFis = New System.Data.DataColumn("ProfComFis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfComFis.MaxLength = 28
            MyBase.Columns.Add(Me.dcProfComFis)
            Me.dcProfProFis = New System.Data.DataColumn("ProfProFis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfProFis.MaxLength = 2
            MyBase.Columns.Add(Me.dcProfProFis)
            Me.dcProfIndFis = New System.Data.DataColumn("ProfIndFis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfIndFis.MaxLength = 30
            MyBase.Columns.Add(Me.dcProfIndFis)
            Me.dcProfCapFis = New System.Data.DataColumn("ProfCapFis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfCapFis.MaxLength = 5
            MyBase.Columns.Add(Me.dcProfCapFis)
            Me.dcProfPreTel = New System.Data.DataColumn("ProfPreTel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfPreTel.MaxLength = 4
            MyBase.Columns.Add(Me.dcProfPreTel)
            Me.dcProfNumTel = New System.Data.DataColumn("ProfNumTel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfNumTel.MaxLength = 8
            MyBase.Columns.Add(Me.dcProfNumTel)
            Me.dcProfEMail = New System.Data.DataColumn("ProfEMail", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfEMail.MaxLength = 50
            MyBase.Columns.Add(Me.dcProfEMail)
            Me.dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 19
            MyBase.Columns.Add(Me.dcSys_NumArc)
            Me.dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)
            Me.dcTelefono = New System.Data.DataColumn("Telefono", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefono.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefono)
            Me.dcProfTelefono = New System.Data.DataColumn("ProfTelefono", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcProfTelefono.MaxLength = 12
            MyBase.Columns.Add(Me.dcProfTelefono)
            Me.dcCodFisAmm = New System.Data.DataColumn("CodFisAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmm.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmm)
            Me.dcCodComResAmm = New System.Data.DataColumn("CodComResAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmm.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmm)
            Me.dcComResAmm = New System.Data.DataColumn("ComResAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmm.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmm)
            Me.dcPrResAmm = New System.Data.DataColumn("PrResAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmm.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmm)
            Me.dcCapResAmm = New System.Data.DataColumn("CapResAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmm.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmm)
            Me.dcIndResAmm = New System.Data.DataColumn("IndResAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmm.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmm)
            Me.dcTelefonoAmm = New System.Data.DataColumn("TelefonoAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmm.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmm)
            Me.dcEMailAmm = New System.Data.DataColumn("EMailAmm", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmm.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmm)
            Me.dcCodFisLiq = New System.Data.DataColumn("CodFisLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisLiq.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisLiq)
            Me.dcCodComResLiq = New System.Data.DataColumn("CodComResLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResLiq.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResLiq)
            Me.dcComResLiq = New System.Data.DataColumn("ComResLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResLiq.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResLiq)
            Me.dcPrResLiq = New System.Data.DataColumn("PrResLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResLiq.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResLiq)
            Me.dcCapResLiq = New System.Data.DataColumn("CapResLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResLiq.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResLiq)
            Me.dcIndResLiq = New System.Data.DataColumn("IndResLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResLiq.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResLiq)
            Me.dcTelefonoLiq = New System.Data.DataColumn("TelefonoLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoLiq.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoLiq)
            Me.dcEMailLiq = New System.Data.DataColumn("EMailLiq", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailLiq.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailLiq)
            Me.dcCodFisColleLiqui1 = New System.Data.DataColumn("CodFisColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisColleLiqui1.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisColleLiqui1)
            Me.dcCodComResColleLiqui1 = New System.Data.DataColumn("CodComResColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResColleLiqui1.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResColleLiqui1)
            Me.dcComResColleLiqui1 = New System.Data.DataColumn("ComResColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResColleLiqui1.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResColleLiqui1)
            Me.dcPrResColleLiqui1 = New System.Data.DataColumn("PrResColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResColleLiqui1.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResColleLiqui1)
            Me.dcCapResColleLiqui1 = New System.Data.DataColumn("CapResColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResColleLiqui1.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResColleLiqui1)
            Me.dcIndResColleLiqui1 = New System.Data.DataColumn("IndResColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResColleLiqui1.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResColleLiqui1)
            Me.dcTelefonoColleLiqui1 = New System.Data.DataColumn("TelefonoColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoColleLiqui1.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoColleLiqui1)
            Me.dcEMailColleLiqui1 = New System.Data.DataColumn("EMailColleLiqui1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailColleLiqui1.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailColleLiqui1)
            Me.dcCodFisColleLiqui2 = New System.Data.DataColumn("CodFisColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisColleLiqui2.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisColleLiqui2)
            Me.dcCodComResColleLiqui2 = New System.Data.DataColumn("CodComResColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResColleLiqui2.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResColleLiqui2)
            Me.dcComResColleLiqui2 = New System.Data.DataColumn("ComResColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResColleLiqui2.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResColleLiqui2)
            Me.dcPrResColleLiqui2 = New System.Data.DataColumn("PrResColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResColleLiqui2.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResColleLiqui2)
            Me.dcCapResColleLiqui2 = New System.Data.DataColumn("CapResColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResColleLiqui2.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResColleLiqui2)
            Me.dcIndResColleLiqui2 = New System.Data.DataColumn("IndResColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResColleLiqui2.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResColleLiqui2)
            Me.dcTelefonoColleLiqui2 = New System.Data.DataColumn("TelefonoColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoColleLiqui2.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoColleLiqui2)
            Me.dcEMailColleLiqui2 = New System.Data.DataColumn("EMailColleLiqui2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailColleLiqui2.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailColleLiqui2)
            Me.dcCodFisColleLiqui3 = New System.Data.DataColumn("CodFisColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisColleLiqui3.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisColleLiqui3)
            Me.dcCodComResColleLiqui3 = New System.Data.DataColumn("CodComResColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResColleLiqui3.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResColleLiqui3)
            Me.dcComResColleLiqui3 = New System.Data.DataColumn("ComResColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResColleLiqui3.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResColleLiqui3)
            Me.dcPrResColleLiqui3 = New System.Data.DataColumn("PrResColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResColleLiqui3.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResColleLiqui3)
            Me.dcCapResColleLiqui3 = New System.Data.DataColumn("CapResColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResColleLiqui3.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResColleLiqui3)
            Me.dcIndResColleLiqui3 = New System.Data.DataColumn("IndResColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResColleLiqui3.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResColleLiqui3)
            Me.dcTelefonoColleLiqui3 = New System.Data.DataColumn("TelefonoColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoColleLiqui3.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoColleLiqui3)
            Me.dcEMailColleLiqui3 = New System.Data.DataColumn("EMailColleLiqui3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailColleLiqui3.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailColleLiqui3)
            Me.dcCodFisColleLiqui4 = New System.Data.DataColumn("CodFisColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisColleLiqui4.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisColleLiqui4)
            Me.dcCodComResColleLiqui4 = New System.Data.DataColumn("CodComResColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResColleLiqui4.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResColleLiqui4)
            Me.dcComResColleLiqui4 = New System.Data.DataColumn("ComResColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResColleLiqui4.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResColleLiqui4)
            Me.dcPrResColleLiqui4 = New System.Data.DataColumn("PrResColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResColleLiqui4.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResColleLiqui4)
            Me.dcCapResColleLiqui4 = New System.Data.DataColumn("CapResColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResColleLiqui4.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResColleLiqui4)
            Me.dcIndResColleLiqui4 = New System.Data.DataColumn("IndResColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResColleLiqui4.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResColleLiqui4)
            Me.dcTelefonoColleLiqui4 = New System.Data.DataColumn("TelefonoColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoColleLiqui4.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoColleLiqui4)
            Me.dcEMailColleLiqui4 = New System.Data.DataColumn("EMailColleLiqui4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailColleLiqui4.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailColleLiqui4)
            Me.dcCodFisColleLiqui5 = New System.Data.DataColumn("CodFisColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisColleLiqui5.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisColleLiqui5)
            Me.dcCodComResColleLiqui5 = New System.Data.DataColumn("CodComResColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResColleLiqui5.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResColleLiqui5)
            Me.dcComResColleLiqui5 = New System.Data.DataColumn("ComResColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResColleLiqui5.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResColleLiqui5)
            Me.dcPrResColleLiqui5 = New System.Data.DataColumn("PrResColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResColleLiqui5.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResColleLiqui5)
            Me.dcCapResColleLiqui5 = New System.Data.DataColumn("CapResColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResColleLiqui5.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResColleLiqui5)
            Me.dcIndResColleLiqui5 = New System.Data.DataColumn("IndResColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResColleLiqui5.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResColleLiqui5)
            Me.dcTelefonoColleLiqui5 = New System.Data.DataColumn("TelefonoColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoColleLiqui5.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoColleLiqui5)
            Me.dcEMailColleLiqui5 = New System.Data.DataColumn("EMailColleLiqui5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailColleLiqui5.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailColleLiqui5)
            Me.dcCodFisPres = New System.Data.DataColumn("CodFisPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisPres.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisPres)
            Me.dcCodComResPres = New System.Data.DataColumn("CodComResPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResPres.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResPres)
            Me.dcComResPres = New System.Data.DataColumn("ComResPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResPres.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResPres)
            Me.dcPrResPres = New System.Data.DataColumn("PrResPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResPres.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResPres)
            Me.dcCapResPres = New System.Data.DataColumn("CapResPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResPres.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResPres)
            Me.dcIndResPres = New System.Data.DataColumn("IndResPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResPres.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResPres)
            Me.dcTelefonoPres = New System.Data.DataColumn("TelefonoPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoPres.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoPres)
            Me.dcEMailPres = New System.Data.DataColumn("EMailPres", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailPres.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailPres)
            Me.dcCodFisAmmiDel = New System.Data.DataColumn("CodFisAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiDel.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiDel)
            Me.dcCodComResAmmiDel = New System.Data.DataColumn("CodComResAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiDel.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiDel)
            Me.dcComResAmmiDel = New System.Data.DataColumn("ComResAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiDel.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiDel)
            Me.dcPrResAmmiDel = New System.Data.DataColumn("PrResAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiDel.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiDel)
            Me.dcCapResAmmiDel = New System.Data.DataColumn("CapResAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiDel.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiDel)
            Me.dcIndResAmmiDel = New System.Data.DataColumn("IndResAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiDel.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiDel)
            Me.dcTelefonoAmmiDel = New System.Data.DataColumn("TelefonoAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiDel.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiDel)
            Me.dcEMailAmmiDel = New System.Data.DataColumn("EMailAmmiDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiDel.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiDel)
            Me.dcCodFisAmmiDis = New System.Data.DataColumn("CodFisAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiDis.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiDis)
            Me.dcCodComResAmmiDis = New System.Data.DataColumn("CodComResAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiDis.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiDis)
            Me.dcComResAmmiDis = New System.Data.DataColumn("ComResAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiDis.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiDis)
            Me.dcPrResAmmiDis = New System.Data.DataColumn("PrResAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiDis.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiDis)
            Me.dcCapResAmmiDis = New System.Data.DataColumn("CapResAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiDis.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiDis)
            Me.dcIndResAmmiDis = New System.Data.DataColumn("IndResAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiDis.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiDis)
            Me.dcTelefonoAmmiDis = New System.Data.DataColumn("TelefonoAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiDis.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiDis)
            Me.dcEMailAmmiDis = New System.Data.DataColumn("EMailAmmiDis", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiDis.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiDis)
            Me.dcCodFisAmmiCon1 = New System.Data.DataColumn("CodFisAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiCon1.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiCon1)
            Me.dcCodComResAmmiCon1 = New System.Data.DataColumn("CodComResAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiCon1.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiCon1)
            Me.dcComResAmmiCon1 = New System.Data.DataColumn("ComResAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiCon1.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiCon1)
            Me.dcPrResAmmiCon1 = New System.Data.DataColumn("PrResAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiCon1.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiCon1)
            Me.dcCapResAmmiCon1 = New System.Data.DataColumn("CapResAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiCon1.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiCon1)
            Me.dcIndResAmmiCon1 = New System.Data.DataColumn("IndResAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiCon1.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiCon1)
            Me.dcTelefonoAmmiCon1 = New System.Data.DataColumn("TelefonoAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiCon1.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiCon1)
            Me.dcEMailAmmiCon1 = New System.Data.DataColumn("EMailAmmiCon1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiCon1.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiCon1)
            Me.dcCodFisAmmiCon2 = New System.Data.DataColumn("CodFisAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiCon2.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiCon2)
            Me.dcCodComResAmmiCon2 = New System.Data.DataColumn("CodComResAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiCon2.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiCon2)
            Me.dcComResAmmiCon2 = New System.Data.DataColumn("ComResAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiCon2.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiCon2)
            Me.dcPrResAmmiCon2 = New System.Data.DataColumn("PrResAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiCon2.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiCon2)
            Me.dcCapResAmmiCon2 = New System.Data.DataColumn("CapResAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiCon2.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiCon2)
            Me.dcIndResAmmiCon2 = New System.Data.DataColumn("IndResAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiCon2.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiCon2)
            Me.dcTelefonoAmmiCon2 = New System.Data.DataColumn("TelefonoAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiCon2.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiCon2)
            Me.dcEMailAmmiCon2 = New System.Data.DataColumn("EMailAmmiCon2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiCon2.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiCon2)
            Me.dcCodFisAmmiCon3 = New System.Data.DataColumn("CodFisAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiCon3.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiCon3)
            Me.dcCodComResAmmiCon3 = New System.Data.DataColumn("CodComResAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiCon3.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiCon3)
            Me.dcComResAmmiCon3 = New System.Data.DataColumn("ComResAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiCon3.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiCon3)
            Me.dcPrResAmmiCon3 = New System.Data.DataColumn("PrResAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiCon3.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiCon3)
            Me.dcCapResAmmiCon3 = New System.Data.DataColumn("CapResAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiCon3.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiCon3)
            Me.dcIndResAmmiCon3 = New System.Data.DataColumn("IndResAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiCon3.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiCon3)
            Me.dcTelefonoAmmiCon3 = New System.Data.DataColumn("TelefonoAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiCon3.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiCon3)
            Me.dcEMailAmmiCon3 = New System.Data.DataColumn("EMailAmmiCon3", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiCon3.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiCon3)
            Me.dcCodFisAmmiCon4 = New System.Data.DataColumn("CodFisAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiCon4.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiCon4)
            Me.dcCodComResAmmiCon4 = New System.Data.DataColumn("CodComResAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiCon4.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiCon4)
            Me.dcComResAmmiCon4 = New System.Data.DataColumn("ComResAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiCon4.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiCon4)
            Me.dcPrResAmmiCon4 = New System.Data.DataColumn("PrResAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiCon4.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiCon4)
            Me.dcCapResAmmiCon4 = New System.Data.DataColumn("CapResAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiCon4.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiCon4)
            Me.dcIndResAmmiCon4 = New System.Data.DataColumn("IndResAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiCon4.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiCon4)
            Me.dcTelefonoAmmiCon4 = New System.Data.DataColumn("TelefonoAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiCon4.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiCon4)
            Me.dcEMailAmmiCon4 = New System.Data.DataColumn("EMailAmmiCon4", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiCon4.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiCon4)
            Me.dcCodFisAmmiCon5 = New System.Data.DataColumn("CodFisAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisAmmiCon5.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisAmmiCon5)
            Me.dcCodComResAmmiCon5 = New System.Data.DataColumn("CodComResAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResAmmiCon5.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResAmmiCon5)
            Me.dcComResAmmiCon5 = New System.Data.DataColumn("ComResAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResAmmiCon5.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResAmmiCon5)
            Me.dcPrResAmmiCon5 = New System.Data.DataColumn("PrResAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResAmmiCon5.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResAmmiCon5)
            Me.dcCapResAmmiCon5 = New System.Data.DataColumn("CapResAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResAmmiCon5.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResAmmiCon5)
            Me.dcIndResAmmiCon5 = New System.Data.DataColumn("IndResAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResAmmiCon5.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResAmmiCon5)
            Me.dcTelefonoAmmiCon5 = New System.Data.DataColumn("TelefonoAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoAmmiCon5.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoAmmiCon5)
            Me.dcEMailAmmiCon5 = New System.Data.DataColumn("EMailAmmiCon5", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailAmmiCon5.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailAmmiCon5)
            Me.dcCodFisPresDir = New System.Data.DataColumn("CodFisPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisPresDir.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisPresDir)
            Me.dcCodComResPresDir = New System.Data.DataColumn("CodComResPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResPresDir.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResPresDir)
            Me.dcComResPresDir = New System.Data.DataColumn("ComResPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResPresDir.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResPresDir)
            Me.dcPrResPresDir = New System.Data.DataColumn("PrResPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResPresDir.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResPresDir)
            Me.dcCapResPresDir = New System.Data.DataColumn("CapResPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResPresDir.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResPresDir)
            Me.dcIndResPresDir = New System.Data.DataColumn("IndResPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResPresDir.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResPresDir)
            Me.dcTelefonoPresDir = New System.Data.DataColumn("TelefonoPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoPresDir.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoPresDir)
            Me.dcEMailPresDir = New System.Data.DataColumn("EMailPresDir", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailPresDir.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailPresDir)
            Me.dcCodFisPresDel = New System.Data.DataColumn("CodFisPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisPresDel.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFisPresDel)
            Me.dcCodComResPresDel = New System.Data.DataColumn("CodComResPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCodComResPresDel.MaxLength = 4
            MyBase.Columns.Add(Me.dcCodComResPresDel)
            Me.dcComResPresDel = New System.Data.DataColumn("ComResPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcComResPresDel.MaxLength = 28
            MyBase.Columns.Add(Me.dcComResPresDel)
            Me.dcPrResPresDel = New System.Data.DataColumn("PrResPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcPrResPresDel.MaxLength = 2
            MyBase.Columns.Add(Me.dcPrResPresDel)
            Me.dcCapResPresDel = New System.Data.DataColumn("CapResPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcCapResPresDel.MaxLength = 5
            MyBase.Columns.Add(Me.dcCapResPresDel)
            Me.dcIndResPresDel = New System.Data.DataColumn("IndResPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIndResPresDel.MaxLength = 30
            MyBase.Columns.Add(Me.dcIndResPresDel)
            Me.dcTelefonoPresDel = New System.Data.DataColumn("TelefonoPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcTelefonoPresDel.MaxLength = 12
            MyBase.Columns.Add(Me.dcTelefonoPresDel)
            Me.dcEMailPresDel = New System.Data.DataColumn("EMailPresDel", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcEMailPresDel.MaxLength = 50
            MyBase.Columns.Add(Me.dcEMailPresDel)
            Me.dcInsManProf = New System.Data.DataColumn("InsManProf", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcInsManProf)
            Me.dcDataUltimoPeriodo = New System.Data.DataColumn("DataUltimoPeriodo", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDataUltimoPeriodo.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataUltimoPeriodo)

            MyBase.Constraints.Add(New System.Data.UniqueConstraint("UqcBIL_301", New System.Data.DataColumn() {Me.dcKeyDic, Me.dcSys_NumArc}, True))

        End Sub

    End Class

End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

#Region " Row "
    Partial Public Class _BIL_301Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

#Region "Private variables for relations"
        Private dtBIL_301 As _BIL_301DataTable
#End Region

        Public Property TipoDich() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_301.TipoDichColumn), Me.dtBIL_301.TipoDichColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_301.TipoDichColumn), value, Me.dtBIL_301.TipoDichColumn.ColumnName)
            End Set
        End Property
        Public Property TipoDichIrap() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_301.TipoDichIrapColumn), Me.dtBIL_301.TipoDichIrapColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_301.TipoDichIrapColumn), value, Me.dtBIL_301.TipoDichIrapColumn.ColumnName)
            End Set
        End Property
        Public Property TipoDichCNM() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_301.TipoDichCNMColumn), Me.dtBIL_301.TipoDichCNMColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_301.TipoDichCNMColumn), value, Me.dtBIL_301.TipoDichCNMColumn.ColumnName)
            End Set
        End Property
        Public Property TipoDichSemp770() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_301.TipoDichSemp770Column), Me.dtBIL_301.TipoDichSemp770Column.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_301.TipoDichSemp770Column), value, Me.dtBIL_301.TipoDichSemp770Column.ColumnName)
            End Set
        End Property
        Public Property CorrIntParz770() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CorrIntParz770Column), Me.dtBIL_301.CorrIntParz770Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CorrIntParz770Column), value, Me.dtBIL_301.CorrIntParz770Column.ColumnName)
            End Set
        End Property
        Public Property ImpDal() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ImpDalColumn), Me.dtBIL_301.ImpDalColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ImpDalColumn), value, Me.dtBIL_301.ImpDalColumn.ColumnName)
            End Set
        End Property
        Public Property ImpAl() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ImpAlColumn), Me.dtBIL_301.ImpAlColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ImpAlColumn), value, Me.dtBIL_301.ImpAlColumn.ColumnName)
            End Set
        End Property
        Public Property Simulazione() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.SimulazioneColumn), Me.dtBIL_301.SimulazioneColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.SimulazioneColumn), value, Me.dtBIL_301.SimulazioneColumn.ColumnName)
            End Set
        End Property
        Public Property PrgTipoDichCNM() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_301.PrgTipoDichCNMColumn), Me.dtBIL_301.PrgTipoDichCNMColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_301.PrgTipoDichCNMColumn), value, Me.dtBIL_301.PrgTipoDichCNMColumn.ColumnName)
            End Set
        End Property
        Public Property PrgTipoDichIrap() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_301.PrgTipoDichIrapColumn), Me.dtBIL_301.PrgTipoDichIrapColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_301.PrgTipoDichIrapColumn), value, Me.dtBIL_301.PrgTipoDichIrapColumn.ColumnName)
            End Set
        End Property
        Public Property PrgTipoDichRed() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_301.PrgTipoDichRedColumn), Me.dtBIL_301.PrgTipoDichRedColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                Me.SetField(Me(Me.dtBIL_301.PrgTipoDichRedColumn), value, Me.dtBIL_301.PrgTipoDichRedColumn.ColumnName)
            End Set
        End Property
        Public Property DatVarOmn() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatVarOmnColumn), Me.dtBIL_301.DatVarOmnColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatVarOmnColumn), value, Me.dtBIL_301.DatVarOmnColumn.ColumnName)
            End Set
        End Property
        Public Property OraVarOmn() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.OraVarOmnColumn), Me.dtBIL_301.OraVarOmnColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.OraVarOmnColumn), value, Me.dtBIL_301.OraVarOmnColumn.ColumnName)
            End Set
        End Property
        Public Property CodAnag() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodAnagColumn), Me.dtBIL_301.CodAnagColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodAnagColumn), value, Me.dtBIL_301.CodAnagColumn.ColumnName)
            End Set
        End Property
        Public Property NoGestAnag() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.NoGestAnagColumn), Me.dtBIL_301.NoGestAnagColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.NoGestAnagColumn), value, Me.dtBIL_301.NoGestAnagColumn.ColumnName)
            End Set
        End Property
        Public Property CodComLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComLegColumn), Me.dtBIL_301.CodComLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComLegColumn), value, Me.dtBIL_301.CodComLegColumn.ColumnName)
            End Set
        End Property
        Public Property ComLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComLegColumn), Me.dtBIL_301.ComLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComLegColumn), value, Me.dtBIL_301.ComLegColumn.ColumnName)
            End Set
        End Property
        Public Property ProLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ProLegColumn), Me.dtBIL_301.ProLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ProLegColumn), value, Me.dtBIL_301.ProLegColumn.ColumnName)
            End Set
        End Property
        Public Property IndLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.IndLegColumn), Me.dtBIL_301.IndLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.IndLegColumn), value, Me.dtBIL_301.IndLegColumn.ColumnName)
            End Set
        End Property
        Public Property CapLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CapLegColumn), Me.dtBIL_301.CapLegColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CapLegColumn), value, Me.dtBIL_301.CapLegColumn.ColumnName)
            End Set
        End Property
        Public Property PreTel() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.PreTelColumn), Me.dtBIL_301.PreTelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.PreTelColumn), value, Me.dtBIL_301.PreTelColumn.ColumnName)
            End Set
        End Property
        Public Property NumTel() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.NumTelColumn), Me.dtBIL_301.NumTelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.NumTelColumn), value, Me.dtBIL_301.NumTelColumn.ColumnName)
            End Set
        End Property
        Public Property CodPro1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodPro1Column), Me.dtBIL_301.CodPro1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodPro1Column), value, Me.dtBIL_301.CodPro1Column.ColumnName)
            End Set
        End Property
        Public Property DesPro1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DesPro1Column), Me.dtBIL_301.DesPro1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DesPro1Column), value, Me.dtBIL_301.DesPro1Column.ColumnName)
            End Set
        End Property
        Public Property NumRea1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.NumRea1Column), Me.dtBIL_301.NumRea1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.NumRea1Column), value, Me.dtBIL_301.NumRea1Column.ColumnName)
            End Set
        End Property
        Public Property CapSocEuro() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_301.CapSocEuroColumn), Me.dtBIL_301.CapSocEuroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtBIL_301.CapSocEuroColumn), value, Me.dtBIL_301.CapSocEuroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CapSocEuro(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_301.CapSocEuroColumn), Me.dtBIL_301.CapSocEuroColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property NumAzioni() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_301.NumAzioniColumn), Me.dtBIL_301.NumAzioniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtBIL_301.NumAzioniColumn), value, Me.dtBIL_301.NumAzioniColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property NumAzioni(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_301.NumAzioniColumn), Me.dtBIL_301.NumAzioniColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SotCapitale() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.SotCapitaleColumn), Me.dtBIL_301.SotCapitaleColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.SotCapitaleColumn), value, Me.dtBIL_301.SotCapitaleColumn.ColumnName)
            End Set
        End Property
        Public Property CapVersEuro() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_301.CapVersEuroColumn), Me.dtBIL_301.CapVersEuroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtBIL_301.CapVersEuroColumn), value, Me.dtBIL_301.CapVersEuroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CapVersEuro(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_301.CapVersEuroColumn), Me.dtBIL_301.CapVersEuroColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ComCamCom() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComCamComColumn), Me.dtBIL_301.ComCamComColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComCamComColumn), value, Me.dtBIL_301.ComCamComColumn.ColumnName)
            End Set
        End Property
        Public Property NomeTrib() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.NomeTribColumn), Me.dtBIL_301.NomeTribColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.NomeTribColumn), value, Me.dtBIL_301.NomeTribColumn.ColumnName)
            End Set
        End Property
        Public Property QuotaBorsa() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.QuotaBorsaColumn), Me.dtBIL_301.QuotaBorsaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.QuotaBorsaColumn), value, Me.dtBIL_301.QuotaBorsaColumn.ColumnName)
            End Set
        End Property
        Public Property AlboCooperativo() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.AlboCooperativoColumn), Me.dtBIL_301.AlboCooperativoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.AlboCooperativoColumn), value, Me.dtBIL_301.AlboCooperativoColumn.ColumnName)
            End Set
        End Property
        Public Property SocDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.SocDirColumn), Me.dtBIL_301.SocDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.SocDirColumn), value, Me.dtBIL_301.SocDirColumn.ColumnName)
            End Set
        End Property
    End Class
#End Region

End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _BIL_301Row
        Inherits DataRowBase
        
        Public Property NomeAmmiDel() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiDelColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomeAmmiDelColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiDelColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomeAmmiDelColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property FirmaDocPDFAmmiDel() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDFAmmiDelColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.FirmaDocPDFAmmiDelColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDFAmmiDelColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.FirmaDocPDFAmmiDelColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaAmmiDel() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiDelColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaAmmiDelColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiDelColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaAmmiDelColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognAmmiDis() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiDisColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognAmmiDisColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiDisColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognAmmiDisColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomeAmmiDis() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiDisColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomeAmmiDisColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiDisColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomeAmmiDisColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaAmmiDis() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiDisColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaAmmiDisColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiDisColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaAmmiDisColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognAmmiCon1() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon1Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognAmmiCon1Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon1Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognAmmiCon1Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomeAmmiCon1() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon1Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomeAmmiCon1Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon1Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomeAmmiCon1Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property FirmaDocPDF01() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF01Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.FirmaDocPDF01Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF01Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.FirmaDocPDF01Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaAmmiCon1() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon1Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaAmmiCon1Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon1Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaAmmiCon1Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognAmmiCon2() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon2Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognAmmiCon2Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon2Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognAmmiCon2Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomeAmmiCon2() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon2Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomeAmmiCon2Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon2Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomeAmmiCon2Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property FirmaDocPDF02() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF02Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.FirmaDocPDF02Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF02Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.FirmaDocPDF02Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaAmmiCon2() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon2Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaAmmiCon2Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon2Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaAmmiCon2Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognAmmiCon3() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon3Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognAmmiCon3Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon3Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognAmmiCon3Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomeAmmiCon3() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon3Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomeAmmiCon3Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon3Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomeAmmiCon3Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property FirmaDocPDF03() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF03Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.FirmaDocPDF03Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF03Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.FirmaDocPDF03Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaAmmiCon3() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon3Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaAmmiCon3Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon3Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaAmmiCon3Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognAmmiCon4() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon4Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognAmmiCon4Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon4Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognAmmiCon4Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomeAmmiCon4() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon4Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomeAmmiCon4Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon4Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomeAmmiCon4Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property FirmaDocPDF04() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF04Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.FirmaDocPDF04Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF04Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.FirmaDocPDF04Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaAmmiCon4() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon4Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaAmmiCon4Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon4Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaAmmiCon4Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognAmmiCon5() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon5Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognAmmiCon5Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognAmmiCon5Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognAmmiCon5Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomeAmmiCon5() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon5Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomeAmmiCon5Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomeAmmiCon5Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomeAmmiCon5Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property FirmaDocPDF05() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF05Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.FirmaDocPDF05Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.FirmaDocPDF05Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.FirmaDocPDF05Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaAmmiCon5() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon5Column
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaAmmiCon5Column.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaAmmiCon5Column
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaAmmiCon5Column.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognPresDual() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognPresDualColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognPresDualColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognPresDualColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognPresDualColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomePresDual() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomePresDualColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomePresDualColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomePresDualColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomePresDualColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaPresDual() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaPresDualColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaPresDualColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaPresDualColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaPresDualColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognColl() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognCollColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognCollColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognCollColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognCollColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomeColl() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomeCollColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomeCollColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomeCollColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomeCollColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaColl() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaCollColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaCollColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaCollColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaCollColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CognPresComi() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CognPresComiColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CognPresComiColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CognPresComiColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CognPresComiColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property NomePresComi() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.NomePresComiColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.NomePresComiColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.NomePresComiColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.NomePresComiColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
        
        Public Property CodAnaPresComi() As String
            Get
                Dim field As DataColumn = Me.dtBIL_301.CodAnaPresComiColumn
                Dim cellValue As Object = Me(field)
                Dim result As String = Me.GetFieldString(cellValue, Me.dtBIL_301.CodAnaPresComiColumn.ColumnName)
                Me(field) = cellValue
                Return result
            End Get
            Set(ByVal value As String)
                Dim field As DataColumn = Me.dtBIL_301.CodAnaPresComiColumn
                Dim cellValue As Object = Me(field)
                Me.SetField(Of String)(cellValue, value, Me.dtBIL_301.CodAnaPresComiColumn.ColumnName)
                Me(field) = cellValue
            End Set
        End Property
    End Class
    
End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_301Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property ComResPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComResPresColumn), Me.dtBIL_301.ComResPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.ComResPresColumn), value, Me.dtBIL_301.ComResPresColumn.ColumnName)
            End Set
        End Property

        Public Property PrResPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.PrResPresColumn), Me.dtBIL_301.PrResPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.PrResPresColumn), value, Me.dtBIL_301.PrResPresColumn.ColumnName)
            End Set
        End Property

        Public Property CapResPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CapResPresColumn), Me.dtBIL_301.CapResPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CapResPresColumn), value, Me.dtBIL_301.CapResPresColumn.ColumnName)
            End Set
        End Property

        Public Property IndResPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.IndResPresColumn), Me.dtBIL_301.IndResPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.IndResPresColumn), value, Me.dtBIL_301.IndResPresColumn.ColumnName)
            End Set
        End Property

        Public Property TelefonoPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.TelefonoPresColumn), Me.dtBIL_301.TelefonoPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.TelefonoPresColumn), value, Me.dtBIL_301.TelefonoPresColumn.ColumnName)
            End Set
        End Property

        Public Property EMailPres As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.EMailPresColumn), Me.dtBIL_301.EMailPresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.EMailPresColumn), value, Me.dtBIL_301.EMailPresColumn.ColumnName)
            End Set
        End Property

        Public Property CodFisAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodFisAmmiDelColumn), Me.dtBIL_301.CodFisAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodFisAmmiDelColumn), value, Me.dtBIL_301.CodFisAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property CodComResAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComResAmmiDelColumn), Me.dtBIL_301.CodComResAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodComResAmmiDelColumn), value, Me.dtBIL_301.CodComResAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property ComResAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComResAmmiDelColumn), Me.dtBIL_301.ComResAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.ComResAmmiDelColumn), value, Me.dtBIL_301.ComResAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property PrResAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.PrResAmmiDelColumn), Me.dtBIL_301.PrResAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.PrResAmmiDelColumn), value, Me.dtBIL_301.PrResAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property CapResAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CapResAmmiDelColumn), Me.dtBIL_301.CapResAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CapResAmmiDelColumn), value, Me.dtBIL_301.CapResAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property IndResAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.IndResAmmiDelColumn), Me.dtBIL_301.IndResAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.IndResAmmiDelColumn), value, Me.dtBIL_301.IndResAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property TelefonoAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.TelefonoAmmiDelColumn), Me.dtBIL_301.TelefonoAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.TelefonoAmmiDelColumn), value, Me.dtBIL_301.TelefonoAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property EMailAmmiDel As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.EMailAmmiDelColumn), Me.dtBIL_301.EMailAmmiDelColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.EMailAmmiDelColumn), value, Me.dtBIL_301.EMailAmmiDelColumn.ColumnName)
            End Set
        End Property

        Public Property CodFisAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodFisAmmiDisColumn), Me.dtBIL_301.CodFisAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodFisAmmiDisColumn), value, Me.dtBIL_301.CodFisAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property CodComResAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComResAmmiDisColumn), Me.dtBIL_301.CodComResAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodComResAmmiDisColumn), value, Me.dtBIL_301.CodComResAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property ComResAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComResAmmiDisColumn), Me.dtBIL_301.ComResAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.ComResAmmiDisColumn), value, Me.dtBIL_301.ComResAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property PrResAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.PrResAmmiDisColumn), Me.dtBIL_301.PrResAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.PrResAmmiDisColumn), value, Me.dtBIL_301.PrResAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property CapResAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CapResAmmiDisColumn), Me.dtBIL_301.CapResAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CapResAmmiDisColumn), value, Me.dtBIL_301.CapResAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property IndResAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.IndResAmmiDisColumn), Me.dtBIL_301.IndResAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.IndResAmmiDisColumn), value, Me.dtBIL_301.IndResAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property TelefonoAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.TelefonoAmmiDisColumn), Me.dtBIL_301.TelefonoAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.TelefonoAmmiDisColumn), value, Me.dtBIL_301.TelefonoAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property EMailAmmiDis As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.EMailAmmiDisColumn), Me.dtBIL_301.EMailAmmiDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.EMailAmmiDisColumn), value, Me.dtBIL_301.EMailAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property CodFisAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodFisAmmiCon1Column), Me.dtBIL_301.CodFisAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodFisAmmiCon1Column), value, Me.dtBIL_301.CodFisAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property CodComResAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComResAmmiCon1Column), Me.dtBIL_301.CodComResAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodComResAmmiCon1Column), value, Me.dtBIL_301.CodComResAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property ComResAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComResAmmiCon1Column), Me.dtBIL_301.ComResAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.ComResAmmiCon1Column), value, Me.dtBIL_301.ComResAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property PrResAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.PrResAmmiCon1Column), Me.dtBIL_301.PrResAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.PrResAmmiCon1Column), value, Me.dtBIL_301.PrResAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property CapResAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CapResAmmiCon1Column), Me.dtBIL_301.CapResAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CapResAmmiCon1Column), value, Me.dtBIL_301.CapResAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property IndResAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.IndResAmmiCon1Column), Me.dtBIL_301.IndResAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.IndResAmmiCon1Column), value, Me.dtBIL_301.IndResAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property TelefonoAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.TelefonoAmmiCon1Column), Me.dtBIL_301.TelefonoAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.TelefonoAmmiCon1Column), value, Me.dtBIL_301.TelefonoAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property EMailAmmiCon1 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.EMailAmmiCon1Column), Me.dtBIL_301.EMailAmmiCon1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.EMailAmmiCon1Column), value, Me.dtBIL_301.EMailAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property CodFisAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodFisAmmiCon2Column), Me.dtBIL_301.CodFisAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodFisAmmiCon2Column), value, Me.dtBIL_301.CodFisAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property CodComResAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComResAmmiCon2Column), Me.dtBIL_301.CodComResAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CodComResAmmiCon2Column), value, Me.dtBIL_301.CodComResAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property ComResAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComResAmmiCon2Column), Me.dtBIL_301.ComResAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.ComResAmmiCon2Column), value, Me.dtBIL_301.ComResAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property PrResAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.PrResAmmiCon2Column), Me.dtBIL_301.PrResAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.PrResAmmiCon2Column), value, Me.dtBIL_301.PrResAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property CapResAmmiCon2 As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CapResAmmiCon2Column), Me.dtBIL_301.CapResAmmiCon2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_301.CapResAmmiCon2Column), value, Me.dtBIL_301.CapResAmmiCon2Column.ColumnName)
            End Set
        End Property
    End Class

End Class

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
	Partial Public Class _BIL_301Row
		Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
		
		Public Property CodFisPresDel() As String
			Get
                Return Me.GetFieldString(Me(dtBIL_301.CodFisPresDelColumn), dtBIL_301.CodFisPresDelColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				Me.SetField(Me(dtBIL_301.CodFisPresDelColumn), value, dtBIL_301.CodFisPresDelColumn.ColumnName)
			End Set
		End Property
		
		Public Property CodComResPresDel() As String
			Get
                Return Me.GetFieldString(Me(dtBIL_301.CodComResPresDelColumn), dtBIL_301.CodComResPresDelColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				Me.SetField(Me(dtBIL_301.CodComResPresDelColumn), value, dtBIL_301.CodComResPresDelColumn.ColumnName)
			End Set
		End Property
		
        Public Property ComResPresDel() As String
			Get
                Return Me.GetFieldString(Me(dtBIL_301.ComResPresDelColumn), dtBIL_301.ComResPresDelColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				Me.SetField(Me(dtBIL_301.ComResPresDelColumn), value, dtBIL_301.ComResPresDelColumn.ColumnName)
			End Set
		End Property
		
		Public Property PrResPresDel() As String
			Get
                Return Me.GetFieldString(Me(dtBIL_301.PrResPresDelColumn), dtBIL_301.PrResPresDelColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				Me.SetField(Me(dtBIL_301.PrResPresDelColumn), value, dtBIL_301.PrResPresDelColumn.ColumnName)
			End Set
		End Property
		
		Public Property CapResPresDel() As String
			Get
                Return Me.GetFieldString(Me(dtBIL_301.CapResPresDelColumn), dtBIL_301.CapResPresDelColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				Me.SetField(Me(dtBIL_301.CapResPresDelColumn), value, dtBIL_301.CapResPresDelColumn.ColumnName)
			End Set
		End Property
		
		Public Property IndResPresDel() As String
			Get
                Return Me.GetFieldString(Me(dtBIL_301.IndResPresDelColumn), dtBIL_301.IndResPresDelColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				Me.SetField(Me(dtBIL_301.IndResPresDelColumn), value, dtBIL_301.IndResPresDelColumn.ColumnName)
			End Set
		End Property
		
        Public Property TelefonoPresDel() As String
			Get
                Return Me.GetFieldString(Me(dtBIL_301.TelefonoPresDelColumn), dtBIL_301.TelefonoPresDelColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				Me.SetField(Me(dtBIL_301.TelefonoPresDelColumn), value, dtBIL_301.TelefonoPresDelColumn.ColumnName)
			End Set
		End Property
		
        Public Property EMailPresDel() As String
			Get
                Return Me.GetFieldString(Me(dtBIL_301.EMailPresDelColumn), dtBIL_301.EMailPresDelColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				Me.SetField(Me(dtBIL_301.EMailPresDelColumn), value, dtBIL_301.EMailPresDelColumn.ColumnName)
			End Set
		End Property
		
		Public Property InsManProf() As Short
			Get
                Return Me.GetFieldShort(Me(dtBIL_301.InsManProfColumn), dtBIL_301.InsManProfColumn.ColumnName)
			End Get
			Set(ByVal value As Short)
				Me.SetField(Me(dtBIL_301.InsManProfColumn), value, dtBIL_301.InsManProfColumn.ColumnName)
			End Set
		End Property
		
        Public Property DataUltimoPeriodo() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_301.DataUltimoPeriodoColumn), dtBIL_301.DataUltimoPeriodoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_301.DataUltimoPeriodoColumn), value, dtBIL_301.DataUltimoPeriodoColumn.ColumnName)
            End Set
        End Property

        Public Property _BIL_001RowParent() As _BIL_001Row
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BIL_001BIL_301")), _BIL_001Row)
            End Get
            Set(ByVal value As _BIL_001Row)
                Me.SetParentRow(value, Me.Table.ParentRelations("BIL_001BIL_301"))
            End Set
        End Property
    End Class
End Class
