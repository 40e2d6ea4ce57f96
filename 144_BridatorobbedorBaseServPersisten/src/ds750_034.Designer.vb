Option Explicit On
Option Strict Off
Imports Bridator.Framework.Base.Serv_DefBase.DataSetBase
Imports System
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_034
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_034DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        
        Implements Global.System.Collections.IEnumerable
        
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcCalc_X = MyBase.Columns("Calc_X")
            Me.dcForzaQuadro = MyBase.Columns("ForzaQuadro")
            Me.dcIniUtiCre = MyBase.Columns("IniUtiCre")
            Me.dcX1_DI = MyBase.Columns("X1_DI")
            Me.dcX1_DaRT = MyBase.Columns("X1_DaRT")
            Me.dcX1Debito = MyBase.Columns("X1Debito")
            Me.dcX1Cred = MyBase.Columns("X1Cred")
            Me.dcX1Ecc = MyBase.Columns("X1Ecc")
            Me.dcX1Rimb = MyBase.Columns("X1Rimb")
            Me.dcX1Comp = MyBase.Columns("X1Comp")
            Me.dcX2Debito = MyBase.Columns("X2Debito")
            Me.dcX2Cred = MyBase.Columns("X2Cred")
            Me.dcX2Ecc = MyBase.Columns("X2Ecc")
            Me.dcX2Rimb = MyBase.Columns("X2Rimb")
            Me.dcX2Comp = MyBase.Columns("X2Comp")
            Me.dcX3Debito = MyBase.Columns("X3Debito")
            Me.dcX3Ecc = MyBase.Columns("X3Ecc")
            Me.dcX3Rimb = MyBase.Columns("X3Rimb")
            Me.dcX3Comp = MyBase.Columns("X3Comp")
            Me.dcX4Debito = MyBase.Columns("X4Debito")
            Me.dcX4Ecc = MyBase.Columns("X4Ecc")
            Me.dcX4Rimb = MyBase.Columns("X4Rimb")
            Me.dcX4ADebito = MyBase.Columns("X4ADebito")
            Me.dcX4AEcc = MyBase.Columns("X4AEcc")
            Me.dcX4ARimb = MyBase.Columns("X4ARimb")
            Me.dcX5Debito = MyBase.Columns("X5Debito")
            Me.dcX5Ecc = MyBase.Columns("X5Ecc")
            Me.dcX5Rimb = MyBase.Columns("X5Rimb")
            Me.dcX6Debito = MyBase.Columns("X6Debito")
            Me.dcX6Ecc = MyBase.Columns("X6Ecc")
            Me.dcX6Rimb = MyBase.Columns("X6Rimb")
            Me.dcX6Comp = MyBase.Columns("X6Comp")
            Me.dcX7Debito = MyBase.Columns("X7Debito")
            Me.dcX7Ecc = MyBase.Columns("X7Ecc")
            Me.dcX7Rimb = MyBase.Columns("X7Rimb")
            Me.dcX8Debito = MyBase.Columns("X8Debito")
            Me.dcX8Ecc = MyBase.Columns("X8Ecc")
            Me.dcX8Rimb = MyBase.Columns("X8Rimb")
            Me.dcX8Comp = MyBase.Columns("X8Comp")
            Me.dcX9Debito = MyBase.Columns("X9Debito")
            Me.dcX9Ecc = MyBase.Columns("X9Ecc")
            Me.dcX9Rimb = MyBase.Columns("X9Rimb")
            Me.dcX9Comp = MyBase.Columns("X9Comp")
            Me.dcX10Debito = MyBase.Columns("X10Debito")
            Me.dcX10Ecc = MyBase.Columns("X10Ecc")
            Me.dcX10Rimb = MyBase.Columns("X10Rimb")
            Me.dcX10Comp = MyBase.Columns("X10Comp")
            Me.dcX11Debito = MyBase.Columns("X11Debito")
            Me.dcX11Ecc = MyBase.Columns("X11Ecc")
            Me.dcX11Rimb = MyBase.Columns("X11Rimb")
            Me.dcX11Comp = MyBase.Columns("X11Comp")
            Me.dcX12Debito = MyBase.Columns("X12Debito")
            Me.dcX12Ecc = MyBase.Columns("X12Ecc")
            Me.dcX12Rimb = MyBase.Columns("X12Rimb")
            Me.dcX12Comp = MyBase.Columns("X12Comp")
            Me.dcX13Debito = MyBase.Columns("X13Debito")
            Me.dcX13Ecc = MyBase.Columns("X13Ecc")
            Me.dcX13Rimb = MyBase.Columns("X13Rimb")
            Me.dcX13Comp = MyBase.Columns("X13Comp")
            Me.dcX14_DI = MyBase.Columns("X14_DI")
            Me.dcX14_DaRQ = MyBase.Columns("X14_DaRQ")
            Me.dcX14Debito = MyBase.Columns("X14Debito")
            Me.dcX14Cred = MyBase.Columns("X14Cred")
            Me.dcX14Ecc = MyBase.Columns("X14Ecc")
            Me.dcX14Rimb = MyBase.Columns("X14Rimb")
            Me.dcX14Comp = MyBase.Columns("X14Comp")
            Me.dcX15Debito = MyBase.Columns("X15Debito")
            Me.dcX15Ecc = MyBase.Columns("X15Ecc")
            Me.dcX15Rimb = MyBase.Columns("X15Rimb")
            Me.dcX16Debito = MyBase.Columns("X16Debito")
            Me.dcX16Ecc = MyBase.Columns("X16Ecc")
            Me.dcX16Rimb = MyBase.Columns("X16Rimb")
            Me.dcX16Comp = MyBase.Columns("X16Comp")
            Me.dcX17Debito = MyBase.Columns("X17Debito")
            Me.dcX17Ecc = MyBase.Columns("X17Ecc")
            Me.dcX17Rimb = MyBase.Columns("X17Rimb")
            Me.dcX17Comp = MyBase.Columns("X17Comp")
            Me.dcX18Debito = MyBase.Columns("X18Debito")
            Me.dcX18Ecc = MyBase.Columns("X18Ecc")
            Me.dcX18Rimb = MyBase.Columns("X18Rimb")
            Me.dcX18Comp = MyBase.Columns("X18Comp")
            Me.dcX21Debito = MyBase.Columns("X21Debito")
            Me.dcX21Ecc = MyBase.Columns("X21Ecc")
            Me.dcX21Rimb = MyBase.Columns("X21Rimb")
            Me.dcX24_DI = MyBase.Columns("X24_DI")
            Me.dcX24_DaRW = MyBase.Columns("X24_DaRW")
            Me.dcX24Debito = MyBase.Columns("X24Debito")
            Me.dcX24Cred = MyBase.Columns("X24Cred")
            Me.dcX24Ecc = MyBase.Columns("X24Ecc")
            Me.dcX24Rimb = MyBase.Columns("X24Rimb")
            Me.dcX24Comp = MyBase.Columns("X24Comp")
            Me.dcX25_DI = MyBase.Columns("X25_DI")
            Me.dcX25_DaRW = MyBase.Columns("X25_DaRW")
            Me.dcX25Debito = MyBase.Columns("X25Debito")
            Me.dcX25Cred = MyBase.Columns("X25Cred")
            Me.dcX25Ecc = MyBase.Columns("X25Ecc")
            Me.dcX25Rimb = MyBase.Columns("X25Rimb")
            Me.dcX25Comp = MyBase.Columns("X25Comp")
            Me.dcSezIITotComp = MyBase.Columns("SezIITotComp")
            Me.dcNumRighi_SezII = MyBase.Columns("NumRighi_SezII")
            Me.dcUtiCreQuaRQ = MyBase.Columns("UtiCreQuaRQ")
            Me.dcUtiCreAltri_I = MyBase.Columns("UtiCreAltri_I")
            Me.dcUtiCreAltri_III = MyBase.Columns("UtiCreAltri_III")
            Me.dcModCompInt = MyBase.Columns("ModCompInt")
            Me.dcSezII_EccCre = MyBase.Columns("SezII_EccCre")
            Me.dcSezII_Rimb = MyBase.Columns("SezII_Rimb")
            Me.dcX35EsoneroGar = MyBase.Columns("X35EsoneroGar")
            Me.dcX35Firma = MyBase.Columns("X35Firma")
            Me.dcX35Interpello = MyBase.Columns("X35Interpello")
            Me.dcX35_A = MyBase.Columns("X35_A")
            Me.dcX35_B = MyBase.Columns("X35_B")
            Me.dcX35_C = MyBase.Columns("X35_C")
            Me.dcX35Firma_2 = MyBase.Columns("X35Firma_2")
            Me.dcNumModSezIV = MyBase.Columns("NumModSezIV")
            Me.dcTotSez_IV = MyBase.Columns("TotSez_IV")
            Me.dcX51Ecc = MyBase.Columns("X51Ecc")
            Me.dcX51DiCui = MyBase.Columns("X51DiCui")
            Me.dcX51Rit = MyBase.Columns("X51Rit")
            Me.dcX51CreRimb = MyBase.Columns("X51CreRimb")
            Me.dcX51CreUt = MyBase.Columns("X51CreUt")
            Me.dcIrap_Cred = MyBase.Columns("Irap_Cred")
            Me.dcIrap_Ecc = MyBase.Columns("Irap_Ecc")
            Me.dcIrap_Rimb = MyBase.Columns("Irap_Rimb")
            Me.dcIrap_Comp = MyBase.Columns("Irap_Comp")
            Me.dcRipTributi = MyBase.Columns("RipTributi")
            Me.dcTotCreF24_RX = MyBase.Columns("TotCreF24_RX")
            Me.dcTotCreF24_IQ = MyBase.Columns("TotCreF24_IQ")
            Me.dcIS90 = MyBase.Columns("IS90")
            Me.dcTotCreF24 = MyBase.Columns("TotCreF24")
            Me.dcImpSosRidEsPrec = MyBase.Columns("ImpSosRidEsPrec")
            Me.dcImpSosRidEsCorr = MyBase.Columns("ImpSosRidEsCorr")
            Me.dcImpSosRidRate = MyBase.Columns("ImpSosRidRate")
            Me.dcFlagUtiCre = MyBase.Columns("FlagUtiCre")
            Me.dcSalIrap = MyBase.Columns("SalIrap")
            Me.dcAcc1Irap = MyBase.Columns("Acc1Irap")
            Me.dcImpSostQ49 = MyBase.Columns("ImpSostQ49")
            Me.dcAcc1Etica = MyBase.Columns("Acc1Etica")
            Me.dcSalIVAFE = MyBase.Columns("SalIVAFE")
            Me.dcAcc1IVAFE = MyBase.Columns("Acc1IVAFE")
            Me.dcSalIVIE = MyBase.Columns("SalIVIE")
            Me.dcAcc1IVIE = MyBase.Columns("Acc1IVIE")
            Me.dcDirCamPrinc = MyBase.Columns("DirCamPrinc")
            Me.dcDirCamUniLoc = MyBase.Columns("DirCamUniLoc")
            Me.dcDirCamTot = MyBase.Columns("DirCamTot")
            Me.dcIvaStuE = MyBase.Columns("IvaStuE")
            Me.dcIvaStuF = MyBase.Columns("IvaStuF")
            Me.dcIvaStuG = MyBase.Columns("IvaStuG")
            Me.dcIvaStu = MyBase.Columns("IvaStu")
            Me.dcSalSostQ8 = MyBase.Columns("SalSostQ8")
            Me.dcImpSostQ14 = MyBase.Columns("ImpSostQ14")
            Me.dcImpSostQ19Man = MyBase.Columns("ImpSostQ19Man")
            Me.dcImpSostQ19 = MyBase.Columns("ImpSostQ19")
            Me.dcImpSostQ24 = MyBase.Columns("ImpSostQ24")
            Me.dcImpSostQ25c4 = MyBase.Columns("ImpSostQ25c4")
            Me.dcImpSostQ25c6 = MyBase.Columns("ImpSostQ25c6")
            Me.dcImpSostQ28 = MyBase.Columns("ImpSostQ28")
            Me.dcImpSostQ69_1 = MyBase.Columns("ImpSostQ69_1")
            Me.dcImpSosNoleggio = MyBase.Columns("ImpSosNoleggio")
            Me.dcImpSostQ97 = MyBase.Columns("ImpSostQ97")
            Me.dcImpSostQ98 = MyBase.Columns("ImpSostQ98")
            Me.dcDataScad = MyBase.Columns("DataScad")
            Me.dcImpAdegEsIni_Giu = MyBase.Columns("ImpAdegEsIni_Giu")
            Me.dcSalSostT10 = MyBase.Columns("SalSostT10")
            Me.dcSalSostT29 = MyBase.Columns("SalSostT29")
            Me.dcSalSostT39 = MyBase.Columns("SalSostT39")
            Me.dcSalSostT105T106_II = MyBase.Columns("SalSostT105T106_II")
            Me.dcSalSostT107T108 = MyBase.Columns("SalSostT107T108")
            Me.dcImpUtiliAssogRM = MyBase.Columns("ImpUtiliAssogRM")
            Me.dcSalSostM17 = MyBase.Columns("SalSostM17")
            Me.dcSalSostM18 = MyBase.Columns("SalSostM18")
            Me.dcSostM_SezVII = MyBase.Columns("SostM_SezVII")
            Me.dcSostM_SezVII_I = MyBase.Columns("SostM_SezVII_I")
            Me.dcImpSost20_Q14_5 = MyBase.Columns("ImpSost20_Q14_5")
            Me.dcImpSost20_Q92_5 = MyBase.Columns("ImpSost20_Q92_5")
            Me.dcImpSost20_Q93_5 = MyBase.Columns("ImpSost20_Q93_5")
            Me.dcImpSost21_Q14_4 = MyBase.Columns("ImpSost21_Q14_4")
            Me.dcImpSost22_Q14_3 = MyBase.Columns("ImpSost22_Q14_3")
            Me.dcImpSost22_Q19_3 = MyBase.Columns("ImpSost22_Q19_3")
            Me.dcImpSost22_Q19_3Rid = MyBase.Columns("ImpSost22_Q19_3Rid")
            Me.dcImpSost22_Q24_3 = MyBase.Columns("ImpSost22_Q24_3")
            Me.dcImpSost22_Q92_III = MyBase.Columns("ImpSost22_Q92_III")
            Me.dcImpSost22_Q93_3 = MyBase.Columns("ImpSost22_Q93_3")
            Me.dcImpSost22_Q100_3 = MyBase.Columns("ImpSost22_Q100_3")
            Me.dcImpSost22_Q110_3 = MyBase.Columns("ImpSost22_Q110_3")
            Me.dcTotSaldo = MyBase.Columns("TotSaldo")
            Me.dcTotCreDimI = MyBase.Columns("TotCreDimI")
            Me.dcTotVersI = MyBase.Columns("TotVersI")
            Me.dcAcc2Irap = MyBase.Columns("Acc2Irap")
            Me.dcAcc2Etica = MyBase.Columns("Acc2Etica")
            Me.dcAcc2IVAFE = MyBase.Columns("Acc2IVAFE")
            Me.dcAcc2IVIE = MyBase.Columns("Acc2IVIE")
            Me.dcAcc2Cripto = MyBase.Columns("Acc2Cripto")
            Me.dcTot2Acc = MyBase.Columns("Tot2Acc")
            Me.dcTotCreDimII = MyBase.Columns("TotCreDimII")
            Me.dcTotVersII = MyBase.Columns("TotVersII")
            Me.dcTotVers = MyBase.Columns("TotVers")
            Me.dcImpSost21_Q14_5 = MyBase.Columns("ImpSost21_Q14_5")
            Me.dcImpSost22_Q14_4 = MyBase.Columns("ImpSost22_Q14_4")
            Me.dcImpSost22_Q14_5 = MyBase.Columns("ImpSost22_Q14_5")
            Me.dcImpSost22_Q92_5 = MyBase.Columns("ImpSost22_Q92_5")
            Me.dcImpSost22_Q92_6 = MyBase.Columns("ImpSost22_Q92_6")
            Me.dcImpSost22_Q93_5 = MyBase.Columns("ImpSost22_Q93_5")
            Me.dcImpSost22_Q93_6 = MyBase.Columns("ImpSost22_Q93_6")
            Me.dcImpSost22_Q110_5 = MyBase.Columns("ImpSost22_Q110_5")
            Me.dcImpSost22_Q110_6 = MyBase.Columns("ImpSost22_Q110_6")
            Me.dcImpSost23_Q14_3 = MyBase.Columns("ImpSost23_Q14_3")
            Me.dcImpSost23_Q14_4 = MyBase.Columns("ImpSost23_Q14_4")
            Me.dcImpSost23_Q14_5 = MyBase.Columns("ImpSost23_Q14_5")
            Me.dcImpSost23_Q19_3 = MyBase.Columns("ImpSost23_Q19_3")
            Me.dcImpSost23_Q19_3Rid = MyBase.Columns("ImpSost23_Q19_3Rid")
            Me.dcImpSost23_Q24_3 = MyBase.Columns("ImpSost23_Q24_3")
            Me.dcImpSost23_RM_3NovNew = MyBase.Columns("ImpSost23_RM_3NovNew")
            Me.dcImpSost23_RT_3NovNew = MyBase.Columns("ImpSost23_RT_3NovNew")
            Me.dcImpSost23_RT_3GiuNew = MyBase.Columns("ImpSost23_RT_3GiuNew")
            Me.dcImpSosResidua = MyBase.Columns("ImpSosResidua")
            Me.dcAnnotazioni = MyBase.Columns("Annotazioni")
            Me.dcCalc_Cam = MyBase.Columns("Calc_Cam")
            Me.dcTipoSez = MyBase.Columns("TipoSez")
            Me.dcCodEnteLoc = MyBase.Columns("CodEnteLoc")
            Me.dcPercMagg = MyBase.Columns("PercMagg")
            Me.dcImpMagg = MyBase.Columns("ImpMagg")
            Me.dcTipoSogg = MyBase.Columns("TipoSogg")
            Me.dcTipoCateg = MyBase.Columns("TipoCateg")
            Me.dcConfFatt = MyBase.Columns("ConfFatt")
            Me.dcCalc_Fatt = MyBase.Columns("Calc_Fatt")
            Me.dcE_Fatturato = MyBase.Columns("E_Fatturato")
            Me.dcIscritto = MyBase.Columns("Iscritto")
            Me.dcIscrittoREA = MyBase.Columns("IscrittoREA")
            Me.dcDirCamDovuto = MyBase.Columns("DirCamDovuto")
            Me.dcDirCamVers = MyBase.Columns("DirCamVers")
            Me.dcNumUniLoc = MyBase.Columns("NumUniLoc")
            Me.dcDirCamDovLoc = MyBase.Columns("DirCamDovLoc")
            Me.dcDirCamVersSede = MyBase.Columns("DirCamVersSede")
            Me.dcDirCamAnnoRif = MyBase.Columns("DirCamAnnoRif")
            Me.dcDirAnnuo = MyBase.Columns("DirAnnuo")
            Me.dcDirAnnuoTot = MyBase.Columns("DirAnnuoTot")
            Me.dcPagato = MyBase.Columns("Pagato")
            Me.dcSalIrapP = MyBase.Columns("SalIrapP")
            Me.dcAcc1IrapP = MyBase.Columns("Acc1IrapP")
            Me.dcSalAltreImpP = MyBase.Columns("SalAltreImpP")
            Me.dcTotSalP = MyBase.Columns("TotSalP")
            Me.dcTotCreDimIP = MyBase.Columns("TotCreDimIP")
            Me.dcTotVersIP = MyBase.Columns("TotVersIP")
            Me.dcAcc2IrapP = MyBase.Columns("Acc2IrapP")
            Me.dcAcc2EticaP = MyBase.Columns("Acc2EticaP")
            Me.dcTot2AccP = MyBase.Columns("Tot2AccP")
            Me.dcTotCreDimIIP = MyBase.Columns("TotCreDimIIP")
            Me.dcTotVersIIP = MyBase.Columns("TotVersIIP")
            Me.dcTotVersP = MyBase.Columns("TotVersP")
            Me.dcSalIrapD = MyBase.Columns("SalIrapD")
            Me.dcAcc1IrapD = MyBase.Columns("Acc1IrapD")
            Me.dcIvaParD = MyBase.Columns("IvaParD")
            Me.dcIvaStuD = MyBase.Columns("IvaStuD")
            Me.dcTotMagStudiD = MyBase.Columns("TotMagStudiD")
            Me.dcSalAltreImpD = MyBase.Columns("SalAltreImpD")
            Me.dcTotSalD = MyBase.Columns("TotSalD")
            Me.dcTotCreDimID = MyBase.Columns("TotCreDimID")
            Me.dcTotVersID = MyBase.Columns("TotVersID")
            Me.dcAcc2IrapD = MyBase.Columns("Acc2IrapD")
            Me.dcAcc2EticaD = MyBase.Columns("Acc2EticaD")
            Me.dcTot2AccD = MyBase.Columns("Tot2AccD")
            Me.dcTotCreDimIID = MyBase.Columns("TotCreDimIID")
            Me.dcTotVersIID = MyBase.Columns("TotVersIID")
            Me.dcTotVersD = MyBase.Columns("TotVersD")
            Me.dcSaldoDebCred = MyBase.Columns("SaldoDebCred")
            Me.dcIva_No241 = MyBase.Columns("Iva_No241")
            Me.dcIva_NoVistoConf = MyBase.Columns("Iva_NoVistoConf")
            Me.dcCreImp = MyBase.Columns("CreImp")
            Me.dcIR30 = MyBase.Columns("IR30")
            Me.dcPrato = MyBase.Columns("Prato")
            Me.dcW2_CalcCredIRES = MyBase.Columns("W2_CalcCredIRES")
            Me.dcW_CalcCredIRES = MyBase.Columns("W_CalcCredIRES")
            Me.dcW8_CalcCredIRES = MyBase.Columns("W8_CalcCredIRES")
            Me.dcTipoCalcolo = MyBase.Columns("TipoCalcolo")
            Me.dcCalc_RavvAcc = MyBase.Columns("Calc_RavvAcc")
            Me.dcIAccIrap_Prec = MyBase.Columns("IAccIrap_Prec")
            Me.dcIIAccIrap_Prec = MyBase.Columns("IIAccIrap_Prec")
            Me.dcIAccIrapVers_Prec = MyBase.Columns("IAccIrapVers_Prec")
            Me.dcIIAccIrapVers_Prec = MyBase.Columns("IIAccIrapVers_Prec")
            Me.dcIAccIrap_Ric = MyBase.Columns("IAccIrap_Ric")
            Me.dcIIAccIrap_Ric = MyBase.Columns("IIAccIrap_Ric")
            Me.dcR_IAccIrap_Prec = MyBase.Columns("R_IAccIrap_Prec")
            Me.dcR_IIAccIrap_Prec = MyBase.Columns("R_IIAccIrap_Prec")
            Me.dcImpSostQ96 = MyBase.Columns("ImpSostQ96")
            Me.dcImpSost24_Q96 = MyBase.Columns("ImpSost24_Q96")
            Me.dcImpSost24_Q97 = MyBase.Columns("ImpSost24_Q97")
            Me.dcImpSost23_Q92Min3_3 = MyBase.Columns("ImpSost23_Q92Min3_3")
            Me.dcImpSost23_Q92Sup3_5 = MyBase.Columns("ImpSost23_Q92Sup3_5")
            Me.dcImpSost23_Q92Sup3_6 = MyBase.Columns("ImpSost23_Q92Sup3_6")
            Me.dcImpSost23_Q93Min3_3 = MyBase.Columns("ImpSost23_Q93Min3_3")
            Me.dcImpSost23_Q93Sup3_5 = MyBase.Columns("ImpSost23_Q93Sup3_5")
            Me.dcImpSost23_Q93Sup3_6 = MyBase.Columns("ImpSost23_Q93Sup3_6")
            Me.dcImpSost24_Q14_2 = MyBase.Columns("ImpSost24_Q14_2")
            Me.dcImpSost24_Q14_3 = MyBase.Columns("ImpSost24_Q14_3")
            Me.dcImpSost24_Q14_4 = MyBase.Columns("ImpSost24_Q14_4")
            Me.dcImpSost24_Q14_5 = MyBase.Columns("ImpSost24_Q14_5")
            Me.dcImpSost24_Q19_2 = MyBase.Columns("ImpSost24_Q19_2")
            Me.dcImpSost24_Q19_2Rid = MyBase.Columns("ImpSost24_Q19_2Rid")
            Me.dcImpSost24_Q19_3 = MyBase.Columns("ImpSost24_Q19_3")
            Me.dcImpSost24_Q19_3Rid = MyBase.Columns("ImpSost24_Q19_3Rid")
            Me.dcImpSost24_Q24_2 = MyBase.Columns("ImpSost24_Q24_2")
            Me.dcImpSost24_Q24_3 = MyBase.Columns("ImpSost24_Q24_3")
            Me.dcImpSost24_RM_3Nov = MyBase.Columns("ImpSost24_RM_3Nov")
            Me.dcImpSost24_RM_2Giu = MyBase.Columns("ImpSost24_RM_2Giu")
            Me.dcImpSost24_RM_3Giu = MyBase.Columns("ImpSost24_RM_3Giu")
            Me.dcImpSost24_RT105 = MyBase.Columns("ImpSost24_RT105")
            Me.dcImpSost24_RT107 = MyBase.Columns("ImpSost24_RT107")
            Me.dcImpAdegEsIni = MyBase.Columns("ImpAdegEsIni")
            Me.dcX20Debito = MyBase.Columns("X20Debito")
            Me.dcX20Cred = MyBase.Columns("X20Cred")
            Me.dcX20Ecc = MyBase.Columns("X20Ecc")
            Me.dcX20Rimb = MyBase.Columns("X20Rimb")
            Me.dcX20Comp = MyBase.Columns("X20Comp")
            Me.dcImpCripto = MyBase.Columns("ImpCripto")
            Me.dcAcc1Cripto = MyBase.Columns("Acc1Cripto")
            Me.dcImpSost23_Q14_2 = MyBase.Columns("ImpSost23_Q14_2")
            Me.dcImpSost23_Q19_2 = MyBase.Columns("ImpSost23_Q19_2")
            Me.dcImpSost23_Q19_2Rid = MyBase.Columns("ImpSost23_Q19_2Rid")
            Me.dcImpSost23_Q24_2 = MyBase.Columns("ImpSost23_Q24_2")
            Me.dcDaVers23_RM_Nov_2 = MyBase.Columns("DaVers23_RM_Nov_2")
            Me.dcDaVers23_RT105_Nov_2 = MyBase.Columns("DaVers23_RT105_Nov_2")
            Me.dcDaVers23_RT107_Set_2 = MyBase.Columns("DaVers23_RT107_Set_2")
            Me.dcImpSost23_Q92_2 = MyBase.Columns("ImpSost23_Q92_2")
            Me.dcImpSost23_Q92_3 = MyBase.Columns("ImpSost23_Q92_3")
            Me.dcImpSost23_Q93_2 = MyBase.Columns("ImpSost23_Q93_2")
            Me.dcImpSost23_Q93_3 = MyBase.Columns("ImpSost23_Q93_3")
            Me.dcImpSost23_Q92_4 = MyBase.Columns("ImpSost23_Q92_4")
            Me.dcImpSost23_Q93_4 = MyBase.Columns("ImpSost23_Q93_4")
            Me.dcX19Debito = MyBase.Columns("X19Debito")
            Me.dcX19Ecc = MyBase.Columns("X19Ecc")
            Me.dcX19Rimb = MyBase.Columns("X19Rimb")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
    End Class
    
End Class

Partial Public Class ds750_034
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_034DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

		Private Sub InitClass()
            Me.dcFLAG = New Global.System.Data.DataColumn("FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New Global.System.Data.DataColumn("DatVar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New Global.System.Data.DataColumn("OraVar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New Global.System.Data.DataColumn("FlagEdit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadre = New Global.System.Data.DataColumn("ChiavePadre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiavePadre.MaxLength = 4
            Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadre)
            Me.dcChiaveCustom = New Global.System.Data.DataColumn("ChiaveCustom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            Me.dcCalc_X = New Global.System.Data.DataColumn("Calc_X", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalc_X)
            Me.dcForzaQuadro = New Global.System.Data.DataColumn("ForzaQuadro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcForzaQuadro.MaxLength = 1
            MyBase.Columns.Add(Me.dcForzaQuadro)
            Me.dcIniUtiCre = New Global.System.Data.DataColumn("IniUtiCre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcIniUtiCre.MaxLength = 6
            MyBase.Columns.Add(Me.dcIniUtiCre)
            Me.dcX1_DI = New Global.System.Data.DataColumn("X1_DI", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX1_DI)
            Me.dcX1_DaRT = New Global.System.Data.DataColumn("X1_DaRT", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX1_DaRT)
            Me.dcX1Debito = New Global.System.Data.DataColumn("X1Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX1Debito)
            Me.dcX1Cred = New Global.System.Data.DataColumn("X1Cred", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX1Cred)
            Me.dcX1Ecc = New Global.System.Data.DataColumn("X1Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX1Ecc)
            Me.dcX1Rimb = New Global.System.Data.DataColumn("X1Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX1Rimb)
            Me.dcX1Comp = New Global.System.Data.DataColumn("X1Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX1Comp)
            Me.dcX2Debito = New Global.System.Data.DataColumn("X2Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX2Debito)
            Me.dcX2Cred = New Global.System.Data.DataColumn("X2Cred", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX2Cred)
            Me.dcX2Ecc = New Global.System.Data.DataColumn("X2Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX2Ecc)
            Me.dcX2Rimb = New Global.System.Data.DataColumn("X2Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX2Rimb)
            Me.dcX2Comp = New Global.System.Data.DataColumn("X2Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX2Comp)
            Me.dcX3Debito = New Global.System.Data.DataColumn("X3Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX3Debito)
            Me.dcX3Ecc = New Global.System.Data.DataColumn("X3Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX3Ecc)
            Me.dcX3Rimb = New Global.System.Data.DataColumn("X3Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX3Rimb)
            Me.dcX3Comp = New Global.System.Data.DataColumn("X3Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX3Comp)
            Me.dcX4Debito = New Global.System.Data.DataColumn("X4Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX4Debito)
            Me.dcX4Ecc = New Global.System.Data.DataColumn("X4Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX4Ecc)
            Me.dcX4Rimb = New Global.System.Data.DataColumn("X4Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX4Rimb)
            Me.dcX4ADebito = New Global.System.Data.DataColumn("X4ADebito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX4ADebito)
            Me.dcX4AEcc = New Global.System.Data.DataColumn("X4AEcc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX4AEcc)
            Me.dcX4ARimb = New Global.System.Data.DataColumn("X4ARimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX4ARimb)
            Me.dcX5Debito = New Global.System.Data.DataColumn("X5Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX5Debito)
            Me.dcX5Ecc = New Global.System.Data.DataColumn("X5Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX5Ecc)
            Me.dcX5Rimb = New Global.System.Data.DataColumn("X5Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX5Rimb)
            Me.dcX6Debito = New Global.System.Data.DataColumn("X6Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX6Debito)
            Me.dcX6Ecc = New Global.System.Data.DataColumn("X6Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX6Ecc)
            Me.dcX6Rimb = New Global.System.Data.DataColumn("X6Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX6Rimb)
            Me.dcX6Comp = New Global.System.Data.DataColumn("X6Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX6Comp)
            Me.dcX7Debito = New Global.System.Data.DataColumn("X7Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX7Debito)
            Me.dcX7Ecc = New Global.System.Data.DataColumn("X7Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX7Ecc)
            Me.dcX7Rimb = New Global.System.Data.DataColumn("X7Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX7Rimb)
            Me.dcX8Debito = New Global.System.Data.DataColumn("X8Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX8Debito)
            Me.dcX8Ecc = New Global.System.Data.DataColumn("X8Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX8Ecc)
            Me.dcX8Rimb = New Global.System.Data.DataColumn("X8Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX8Rimb)
            Me.dcX8Comp = New Global.System.Data.DataColumn("X8Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX8Comp)
            Me.dcX9Debito = New Global.System.Data.DataColumn("X9Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX9Debito)
            Me.dcX9Ecc = New Global.System.Data.DataColumn("X9Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX9Ecc)
            Me.dcX9Rimb = New Global.System.Data.DataColumn("X9Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX9Rimb)
            Me.dcX9Comp = New Global.System.Data.DataColumn("X9Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX9Comp)
            Me.dcX10Debito = New Global.System.Data.DataColumn("X10Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX10Debito)
            Me.dcX10Ecc = New Global.System.Data.DataColumn("X10Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX10Ecc)
            Me.dcX10Rimb = New Global.System.Data.DataColumn("X10Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX10Rimb)
            Me.dcX10Comp = New Global.System.Data.DataColumn("X10Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX10Comp)
            Me.dcX11Debito = New Global.System.Data.DataColumn("X11Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX11Debito)
            Me.dcX11Ecc = New Global.System.Data.DataColumn("X11Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX11Ecc)
            Me.dcX11Rimb = New Global.System.Data.DataColumn("X11Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX11Rimb)
            Me.dcX11Comp = New Global.System.Data.DataColumn("X11Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX11Comp)
            Me.dcX12Debito = New Global.System.Data.DataColumn("X12Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX12Debito)
            Me.dcX12Ecc = New Global.System.Data.DataColumn("X12Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX12Ecc)
            Me.dcX12Rimb = New Global.System.Data.DataColumn("X12Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX12Rimb)
            Me.dcX12Comp = New Global.System.Data.DataColumn("X12Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX12Comp)
            Me.dcX13Debito = New Global.System.Data.DataColumn("X13Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX13Debito)
            Me.dcX13Ecc = New Global.System.Data.DataColumn("X13Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX13Ecc)
            Me.dcX13Rimb = New Global.System.Data.DataColumn("X13Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX13Rimb)
            Me.dcX13Comp = New Global.System.Data.DataColumn("X13Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX13Comp)
            Me.dcX14_DI = New Global.System.Data.DataColumn("X14_DI", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX14_DI)
            Me.dcX14_DaRQ = New Global.System.Data.DataColumn("X14_DaRQ", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX14_DaRQ)
            Me.dcX14Debito = New Global.System.Data.DataColumn("X14Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX14Debito)
            Me.dcX14Cred = New Global.System.Data.DataColumn("X14Cred", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX14Cred)
            Me.dcX14Ecc = New Global.System.Data.DataColumn("X14Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX14Ecc)
            Me.dcX14Rimb = New Global.System.Data.DataColumn("X14Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX14Rimb)
            Me.dcX14Comp = New Global.System.Data.DataColumn("X14Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX14Comp)
            Me.dcX15Debito = New Global.System.Data.DataColumn("X15Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX15Debito)
            Me.dcX15Ecc = New Global.System.Data.DataColumn("X15Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX15Ecc)
            Me.dcX15Rimb = New Global.System.Data.DataColumn("X15Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX15Rimb)
            Me.dcX16Debito = New Global.System.Data.DataColumn("X16Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX16Debito)
            Me.dcX16Ecc = New Global.System.Data.DataColumn("X16Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX16Ecc)
            Me.dcX16Rimb = New Global.System.Data.DataColumn("X16Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX16Rimb)
            Me.dcX16Comp = New Global.System.Data.DataColumn("X16Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX16Comp)
            Me.dcX17Debito = New Global.System.Data.DataColumn("X17Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX17Debito)
            Me.dcX17Ecc = New Global.System.Data.DataColumn("X17Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX17Ecc)
            Me.dcX17Rimb = New Global.System.Data.DataColumn("X17Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX17Rimb)
            Me.dcX17Comp = New Global.System.Data.DataColumn("X17Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX17Comp)
            Me.dcX18Debito = New Global.System.Data.DataColumn("X18Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX18Debito)
            Me.dcX18Ecc = New Global.System.Data.DataColumn("X18Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX18Ecc)
            Me.dcX18Rimb = New Global.System.Data.DataColumn("X18Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX18Rimb)
            Me.dcX18Comp = New Global.System.Data.DataColumn("X18Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX18Comp)
            Me.dcX21Debito = New Global.System.Data.DataColumn("X21Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX21Debito)
            Me.dcX21Ecc = New Global.System.Data.DataColumn("X21Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX21Ecc)
            Me.dcX21Rimb = New Global.System.Data.DataColumn("X21Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX21Rimb)
            Me.dcX24_DI = New Global.System.Data.DataColumn("X24_DI", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX24_DI)
            Me.dcX24_DaRW = New Global.System.Data.DataColumn("X24_DaRW", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX24_DaRW)
            Me.dcX24Debito = New Global.System.Data.DataColumn("X24Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX24Debito)
            Me.dcX24Cred = New Global.System.Data.DataColumn("X24Cred", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX24Cred)
            Me.dcX24Ecc = New Global.System.Data.DataColumn("X24Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX24Ecc)
            Me.dcX24Rimb = New Global.System.Data.DataColumn("X24Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX24Rimb)
            Me.dcX24Comp = New Global.System.Data.DataColumn("X24Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX24Comp)
            Me.dcX25_DI = New Global.System.Data.DataColumn("X25_DI", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX25_DI)
            Me.dcX25_DaRW = New Global.System.Data.DataColumn("X25_DaRW", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX25_DaRW)
            Me.dcX25Debito = New Global.System.Data.DataColumn("X25Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX25Debito)
            Me.dcX25Cred = New Global.System.Data.DataColumn("X25Cred", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX25Cred)
            Me.dcX25Ecc = New Global.System.Data.DataColumn("X25Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX25Ecc)
            Me.dcX25Rimb = New Global.System.Data.DataColumn("X25Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX25Rimb)
            Me.dcX25Comp = New Global.System.Data.DataColumn("X25Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX25Comp)
            Me.dcSezIITotComp = New Global.System.Data.DataColumn("SezIITotComp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSezIITotComp)
            Me.dcNumRighi_SezII = New Global.System.Data.DataColumn("NumRighi_SezII", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcNumRighi_SezII)
            Me.dcUtiCreQuaRQ = New Global.System.Data.DataColumn("UtiCreQuaRQ", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcUtiCreQuaRQ)
            Me.dcUtiCreAltri_I = New Global.System.Data.DataColumn("UtiCreAltri_I", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcUtiCreAltri_I)
            Me.dcUtiCreAltri_III = New Global.System.Data.DataColumn("UtiCreAltri_III", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcUtiCreAltri_III)
            Me.dcModCompInt = New Global.System.Data.DataColumn("ModCompInt", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcModCompInt)
            Me.dcSezII_EccCre = New Global.System.Data.DataColumn("SezII_EccCre", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSezII_EccCre)
            Me.dcSezII_Rimb = New Global.System.Data.DataColumn("SezII_Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSezII_Rimb)
            Me.dcX35EsoneroGar = New Global.System.Data.DataColumn("X35EsoneroGar", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX35EsoneroGar)
            Me.dcX35Firma = New Global.System.Data.DataColumn("X35Firma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX35Firma.MaxLength = 1
            MyBase.Columns.Add(Me.dcX35Firma)
            Me.dcX35Interpello = New Global.System.Data.DataColumn("X35Interpello", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX35Interpello.MaxLength = 1
            MyBase.Columns.Add(Me.dcX35Interpello)
            Me.dcX35_A = New Global.System.Data.DataColumn("X35_A", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX35_A.MaxLength = 1
            MyBase.Columns.Add(Me.dcX35_A)
            Me.dcX35_B = New Global.System.Data.DataColumn("X35_B", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX35_B.MaxLength = 1
            MyBase.Columns.Add(Me.dcX35_B)
            Me.dcX35_C = New Global.System.Data.DataColumn("X35_C", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX35_C.MaxLength = 1
            MyBase.Columns.Add(Me.dcX35_C)
            Me.dcX35Firma_2 = New Global.System.Data.DataColumn("X35Firma_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcX35Firma_2.MaxLength = 1
            MyBase.Columns.Add(Me.dcX35Firma_2)
            Me.dcNumModSezIV = New Global.System.Data.DataColumn("NumModSezIV", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcNumModSezIV)
            Me.dcTotSez_IV = New Global.System.Data.DataColumn("TotSez_IV", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotSez_IV)
            Me.dcX51Ecc = New Global.System.Data.DataColumn("X51Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX51Ecc)
            Me.dcX51DiCui = New Global.System.Data.DataColumn("X51DiCui", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX51DiCui)
            Me.dcX51Rit = New Global.System.Data.DataColumn("X51Rit", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX51Rit)
            Me.dcX51CreRimb = New Global.System.Data.DataColumn("X51CreRimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX51CreRimb)
            Me.dcX51CreUt = New Global.System.Data.DataColumn("X51CreUt", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX51CreUt)
            Me.dcIrap_Cred = New Global.System.Data.DataColumn("Irap_Cred", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIrap_Cred)
            Me.dcIrap_Ecc = New Global.System.Data.DataColumn("Irap_Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIrap_Ecc)
            Me.dcIrap_Rimb = New Global.System.Data.DataColumn("Irap_Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIrap_Rimb)
            Me.dcIrap_Comp = New Global.System.Data.DataColumn("Irap_Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIrap_Comp)
            Me.dcRipTributi = New Global.System.Data.DataColumn("RipTributi", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcRipTributi)
            Me.dcTotCreF24_RX = New Global.System.Data.DataColumn("TotCreF24_RX", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotCreF24_RX)
            Me.dcTotCreF24_IQ = New Global.System.Data.DataColumn("TotCreF24_IQ", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotCreF24_IQ)
            Me.dcIS90 = New Global.System.Data.DataColumn("IS90", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIS90)
            Me.dcTotCreF24 = New Global.System.Data.DataColumn("TotCreF24", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotCreF24)
            Me.dcImpSosRidEsPrec = New Global.System.Data.DataColumn("ImpSosRidEsPrec", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSosRidEsPrec)
            Me.dcImpSosRidEsCorr = New Global.System.Data.DataColumn("ImpSosRidEsCorr", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSosRidEsCorr)
            Me.dcImpSosRidRate = New Global.System.Data.DataColumn("ImpSosRidRate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSosRidRate)
            Me.dcFlagUtiCre = New Global.System.Data.DataColumn("FlagUtiCre", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFlagUtiCre)
            Me.dcSalIrap = New Global.System.Data.DataColumn("SalIrap", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalIrap)
            Me.dcAcc1Irap = New Global.System.Data.DataColumn("Acc1Irap", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc1Irap)
            Me.dcImpSostQ49 = New Global.System.Data.DataColumn("ImpSostQ49", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ49)
            Me.dcAcc1Etica = New Global.System.Data.DataColumn("Acc1Etica", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc1Etica)
            Me.dcSalIVAFE = New Global.System.Data.DataColumn("SalIVAFE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalIVAFE)
            Me.dcAcc1IVAFE = New Global.System.Data.DataColumn("Acc1IVAFE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc1IVAFE)
            Me.dcSalIVIE = New Global.System.Data.DataColumn("SalIVIE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalIVIE)
            Me.dcAcc1IVIE = New Global.System.Data.DataColumn("Acc1IVIE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc1IVIE)
            Me.dcDirCamPrinc = New Global.System.Data.DataColumn("DirCamPrinc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirCamPrinc)
            Me.dcDirCamUniLoc = New Global.System.Data.DataColumn("DirCamUniLoc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirCamUniLoc)
            Me.dcDirCamTot = New Global.System.Data.DataColumn("DirCamTot", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirCamTot)
            Me.dcIvaStuE = New Global.System.Data.DataColumn("IvaStuE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIvaStuE)
            Me.dcIvaStuF = New Global.System.Data.DataColumn("IvaStuF", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIvaStuF)
            Me.dcIvaStuG = New Global.System.Data.DataColumn("IvaStuG", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIvaStuG)
            Me.dcIvaStu = New Global.System.Data.DataColumn("IvaStu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIvaStu)
            Me.dcSalSostQ8 = New Global.System.Data.DataColumn("SalSostQ8", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostQ8)
            Me.dcImpSostQ14 = New Global.System.Data.DataColumn("ImpSostQ14", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ14)
            Me.dcImpSostQ19Man = New Global.System.Data.DataColumn("ImpSostQ19Man", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ19Man)
            Me.dcImpSostQ19 = New Global.System.Data.DataColumn("ImpSostQ19", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ19)
            Me.dcImpSostQ24 = New Global.System.Data.DataColumn("ImpSostQ24", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ24)
            Me.dcImpSostQ25c4 = New Global.System.Data.DataColumn("ImpSostQ25c4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ25c4)
            Me.dcImpSostQ25c6 = New Global.System.Data.DataColumn("ImpSostQ25c6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ25c6)
            Me.dcImpSostQ28 = New Global.System.Data.DataColumn("ImpSostQ28", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ28)
            Me.dcImpSostQ69_1 = New Global.System.Data.DataColumn("ImpSostQ69_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ69_1)
            Me.dcImpSosNoleggio = New Global.System.Data.DataColumn("ImpSosNoleggio", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSosNoleggio)
            Me.dcImpSostQ97 = New Global.System.Data.DataColumn("ImpSostQ97", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ97)
            Me.dcImpSostQ98 = New Global.System.Data.DataColumn("ImpSostQ98", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ98)
            Me.dcDataScad = New Global.System.Data.DataColumn("DataScad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDataScad.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataScad)
            Me.dcImpAdegEsIni_Giu = New Global.System.Data.DataColumn("ImpAdegEsIni_Giu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpAdegEsIni_Giu)
            Me.dcSalSostT10 = New Global.System.Data.DataColumn("SalSostT10", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT10)
            Me.dcSalSostT29 = New Global.System.Data.DataColumn("SalSostT29", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT29)
            Me.dcSalSostT39 = New Global.System.Data.DataColumn("SalSostT39", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT39)
            Me.dcSalSostT105T106_II = New Global.System.Data.DataColumn("SalSostT105T106_II", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT105T106_II)
            Me.dcSalSostT107T108 = New Global.System.Data.DataColumn("SalSostT107T108", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT107T108)
            Me.dcImpUtiliAssogRM = New Global.System.Data.DataColumn("ImpUtiliAssogRM", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpUtiliAssogRM)
            Me.dcSalSostM17 = New Global.System.Data.DataColumn("SalSostM17", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostM17)
            Me.dcSalSostM18 = New Global.System.Data.DataColumn("SalSostM18", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostM18)
            Me.dcSostM_SezVII = New Global.System.Data.DataColumn("SostM_SezVII", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSostM_SezVII)
            Me.dcSostM_SezVII_I = New Global.System.Data.DataColumn("SostM_SezVII_I", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSostM_SezVII_I)
            Me.dcImpSost20_Q14_5 = New Global.System.Data.DataColumn("ImpSost20_Q14_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost20_Q14_5)
            Me.dcImpSost20_Q92_5 = New Global.System.Data.DataColumn("ImpSost20_Q92_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost20_Q92_5)
            Me.dcImpSost20_Q93_5 = New Global.System.Data.DataColumn("ImpSost20_Q93_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost20_Q93_5)
            Me.dcImpSost21_Q14_4 = New Global.System.Data.DataColumn("ImpSost21_Q14_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost21_Q14_4)
            Me.dcImpSost22_Q14_3 = New Global.System.Data.DataColumn("ImpSost22_Q14_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost22_Q14_3)
            Me.dcImpSost22_Q19_3 = New Global.System.Data.DataColumn("ImpSost22_Q19_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost22_Q19_3)
            Me.dcImpSost22_Q19_3Rid = New Global.System.Data.DataColumn("ImpSost22_Q19_3Rid", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost22_Q19_3Rid)
            Me.dcImpSost22_Q24_3 = New Global.System.Data.DataColumn("ImpSost22_Q24_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost22_Q24_3)
            Me.dcImpSost22_Q92_III = New Global.System.Data.DataColumn("ImpSost22_Q92_III", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost22_Q92_III)
            Me.dcImpSost22_Q93_3 = New Global.System.Data.DataColumn("ImpSost22_Q93_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost22_Q93_3)
            Me.dcImpSost22_Q100_3 = New Global.System.Data.DataColumn("ImpSost22_Q100_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost22_Q100_3)
            Me.dcImpSost22_Q110_3 = New Global.System.Data.DataColumn("ImpSost22_Q110_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost22_Q110_3)
            Me.dcTotSaldo = New Global.System.Data.DataColumn("TotSaldo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotSaldo)
            Me.dcTotCreDimI = New Global.System.Data.DataColumn("TotCreDimI", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotCreDimI)
            Me.dcTotVersI = New Global.System.Data.DataColumn("TotVersI", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotVersI)
            Me.dcAcc2Irap = New Global.System.Data.DataColumn("Acc2Irap", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2Irap)
            Me.dcAcc2Etica = New Global.System.Data.DataColumn("Acc2Etica", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2Etica)
            Me.dcAcc2IVAFE = New Global.System.Data.DataColumn("Acc2IVAFE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2IVAFE)
            Me.dcAcc2IVIE = New Global.System.Data.DataColumn("Acc2IVIE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2IVIE)
            Me.dcAcc2Cripto = New Global.System.Data.DataColumn("Acc2Cripto", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2Cripto)
            Me.dcTot2Acc = New Global.System.Data.DataColumn("Tot2Acc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTot2Acc)
            Me.dcTotCreDimII = New Global.System.Data.DataColumn("TotCreDimII", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotCreDimII)
            Me.dcTotVersII = New Global.System.Data.DataColumn("TotVersII", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotVersII)
            Me.dcTotVers = New Global.System.Data.DataColumn("TotVers", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotVers)
            Me.dcImpSost21_Q14_5 = New Global.System.Data.DataColumn("ImpSost21_Q14_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost21_Q14_5)
            Me.dcImpSost22_Q14_4 = New Global.System.Data.DataColumn("ImpSost22_Q14_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost22_Q14_4)
            Me.dcImpSost22_Q14_5 = New Global.System.Data.DataColumn("ImpSost22_Q14_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost22_Q14_5)
            Me.dcImpSost22_Q92_5 = New Global.System.Data.DataColumn("ImpSost22_Q92_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost22_Q92_5)
            Me.dcImpSost22_Q92_6 = New Global.System.Data.DataColumn("ImpSost22_Q92_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost22_Q92_6)
            Me.dcImpSost22_Q93_5 = New Global.System.Data.DataColumn("ImpSost22_Q93_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost22_Q93_5)
            Me.dcImpSost22_Q93_6 = New Global.System.Data.DataColumn("ImpSost22_Q93_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost22_Q93_6)
            Me.dcImpSost22_Q110_5 = New Global.System.Data.DataColumn("ImpSost22_Q110_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost22_Q110_5)
            Me.dcImpSost22_Q110_6 = New Global.System.Data.DataColumn("ImpSost22_Q110_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost22_Q110_6)
            Me.dcImpSost23_Q14_3 = New Global.System.Data.DataColumn("ImpSost23_Q14_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q14_3)
            Me.dcImpSost23_Q14_4 = New Global.System.Data.DataColumn("ImpSost23_Q14_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q14_4)
            Me.dcImpSost23_Q14_5 = New Global.System.Data.DataColumn("ImpSost23_Q14_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q14_5)
            Me.dcImpSost23_Q19_3 = New Global.System.Data.DataColumn("ImpSost23_Q19_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q19_3)
            Me.dcImpSost23_Q19_3Rid = New Global.System.Data.DataColumn("ImpSost23_Q19_3Rid", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q19_3Rid)
            Me.dcImpSost23_Q24_3 = New Global.System.Data.DataColumn("ImpSost23_Q24_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q24_3)
            Me.dcImpSost23_RM_3NovNew = New Global.System.Data.DataColumn("ImpSost23_RM_3NovNew", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_RM_3NovNew)
            Me.dcImpSost23_RT_3NovNew = New Global.System.Data.DataColumn("ImpSost23_RT_3NovNew", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_RT_3NovNew)
            Me.dcImpSost23_RT_3GiuNew = New Global.System.Data.DataColumn("ImpSost23_RT_3GiuNew", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_RT_3GiuNew)
            Me.dcImpSosResidua = New Global.System.Data.DataColumn("ImpSosResidua", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSosResidua)
            Me.dcAnnotazioni = New Global.System.Data.DataColumn("Annotazioni", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnotazioni.MaxLength = 70
            MyBase.Columns.Add(Me.dcAnnotazioni)
            Me.dcCalc_Cam = New Global.System.Data.DataColumn("Calc_Cam", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalc_Cam)
            Me.dcTipoSez = New Global.System.Data.DataColumn("TipoSez", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoSez)
            Me.dcCodEnteLoc = New Global.System.Data.DataColumn("CodEnteLoc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcCodEnteLoc.MaxLength = 2
            MyBase.Columns.Add(Me.dcCodEnteLoc)
            Me.dcPercMagg = New Global.System.Data.DataColumn("PercMagg", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcPercMagg)
            Me.dcImpMagg = New Global.System.Data.DataColumn("ImpMagg", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpMagg)
            Me.dcTipoSogg = New Global.System.Data.DataColumn("TipoSogg", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoSogg)
            Me.dcTipoCateg = New Global.System.Data.DataColumn("TipoCateg", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoCateg)
            Me.dcConfFatt = New Global.System.Data.DataColumn("ConfFatt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcConfFatt.MaxLength = 1
            MyBase.Columns.Add(Me.dcConfFatt)
            Me.dcCalc_Fatt = New Global.System.Data.DataColumn("Calc_Fatt", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalc_Fatt)
            Me.dcE_Fatturato = New Global.System.Data.DataColumn("E_Fatturato", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcE_Fatturato)
            Me.dcIscritto = New Global.System.Data.DataColumn("Iscritto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcIscritto.MaxLength = 1
            MyBase.Columns.Add(Me.dcIscritto)
            Me.dcIscrittoREA = New Global.System.Data.DataColumn("IscrittoREA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcIscrittoREA.MaxLength = 1
            MyBase.Columns.Add(Me.dcIscrittoREA)
            Me.dcDirCamDovuto = New Global.System.Data.DataColumn("DirCamDovuto", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirCamDovuto)
            Me.dcDirCamVers = New Global.System.Data.DataColumn("DirCamVers", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirCamVers)
            Me.dcNumUniLoc = New Global.System.Data.DataColumn("NumUniLoc", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcNumUniLoc)
            Me.dcDirCamDovLoc = New Global.System.Data.DataColumn("DirCamDovLoc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirCamDovLoc)
            Me.dcDirCamVersSede = New Global.System.Data.DataColumn("DirCamVersSede", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirCamVersSede)
            Me.dcDirCamAnnoRif = New Global.System.Data.DataColumn("DirCamAnnoRif", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDirCamAnnoRif.MaxLength = 4
            MyBase.Columns.Add(Me.dcDirCamAnnoRif)
            Me.dcDirAnnuo = New Global.System.Data.DataColumn("DirAnnuo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirAnnuo)
            Me.dcDirAnnuoTot = New Global.System.Data.DataColumn("DirAnnuoTot", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirAnnuoTot)
            Me.dcPagato = New Global.System.Data.DataColumn("Pagato", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcPagato.MaxLength = 1
            MyBase.Columns.Add(Me.dcPagato)
            Me.dcSalIrapP = New Global.System.Data.DataColumn("SalIrapP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalIrapP)
            Me.dcAcc1IrapP = New Global.System.Data.DataColumn("Acc1IrapP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc1IrapP)
            Me.dcSalAltreImpP = New Global.System.Data.DataColumn("SalAltreImpP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalAltreImpP)
            Me.dcTotSalP = New Global.System.Data.DataColumn("TotSalP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotSalP)
            Me.dcTotCreDimIP = New Global.System.Data.DataColumn("TotCreDimIP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotCreDimIP)
            Me.dcTotVersIP = New Global.System.Data.DataColumn("TotVersIP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotVersIP)
            Me.dcAcc2IrapP = New Global.System.Data.DataColumn("Acc2IrapP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2IrapP)
            Me.dcAcc2EticaP = New Global.System.Data.DataColumn("Acc2EticaP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2EticaP)
            Me.dcTot2AccP = New Global.System.Data.DataColumn("Tot2AccP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTot2AccP)
            Me.dcTotCreDimIIP = New Global.System.Data.DataColumn("TotCreDimIIP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotCreDimIIP)
            Me.dcTotVersIIP = New Global.System.Data.DataColumn("TotVersIIP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotVersIIP)
            Me.dcTotVersP = New Global.System.Data.DataColumn("TotVersP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotVersP)
            Me.dcSalIrapD = New Global.System.Data.DataColumn("SalIrapD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalIrapD)
            Me.dcAcc1IrapD = New Global.System.Data.DataColumn("Acc1IrapD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc1IrapD)
            Me.dcIvaParD = New Global.System.Data.DataColumn("IvaParD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIvaParD)
            Me.dcIvaStuD = New Global.System.Data.DataColumn("IvaStuD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIvaStuD)
            Me.dcTotMagStudiD = New Global.System.Data.DataColumn("TotMagStudiD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotMagStudiD)
            Me.dcSalAltreImpD = New Global.System.Data.DataColumn("SalAltreImpD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalAltreImpD)
            Me.dcTotSalD = New Global.System.Data.DataColumn("TotSalD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotSalD)
            Me.dcTotCreDimID = New Global.System.Data.DataColumn("TotCreDimID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotCreDimID)
            Me.dcTotVersID = New Global.System.Data.DataColumn("TotVersID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotVersID)
            Me.dcAcc2IrapD = New Global.System.Data.DataColumn("Acc2IrapD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2IrapD)
            Me.dcAcc2EticaD = New Global.System.Data.DataColumn("Acc2EticaD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2EticaD)
            Me.dcTot2AccD = New Global.System.Data.DataColumn("Tot2AccD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTot2AccD)
            Me.dcTotCreDimIID = New Global.System.Data.DataColumn("TotCreDimIID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotCreDimIID)
            Me.dcTotVersIID = New Global.System.Data.DataColumn("TotVersIID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotVersIID)
            Me.dcTotVersD = New Global.System.Data.DataColumn("TotVersD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotVersD)
            Me.dcSaldoDebCred = New Global.System.Data.DataColumn("SaldoDebCred", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSaldoDebCred.MaxLength = 1
            MyBase.Columns.Add(Me.dcSaldoDebCred)
            Me.dcIva_No241 = New Global.System.Data.DataColumn("Iva_No241", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcIva_No241.MaxLength = 1
            MyBase.Columns.Add(Me.dcIva_No241)
            Me.dcIva_NoVistoConf = New Global.System.Data.DataColumn("Iva_NoVistoConf", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcIva_NoVistoConf.MaxLength = 1
            MyBase.Columns.Add(Me.dcIva_NoVistoConf)
            Me.dcCreImp = New Global.System.Data.DataColumn("CreImp", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCreImp)
            Me.dcIR30 = New Global.System.Data.DataColumn("IR30", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIR30)
            Me.dcPrato = New Global.System.Data.DataColumn("Prato", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcPrato.MaxLength = 1
            MyBase.Columns.Add(Me.dcPrato)
            Me.dcW2_CalcCredIRES = New Global.System.Data.DataColumn("W2_CalcCredIRES", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcW2_CalcCredIRES)
            Me.dcW_CalcCredIRES = New Global.System.Data.DataColumn("W_CalcCredIRES", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcW_CalcCredIRES)
            Me.dcW8_CalcCredIRES = New Global.System.Data.DataColumn("W8_CalcCredIRES", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcW8_CalcCredIRES)
            Me.dcTipoCalcolo = New Global.System.Data.DataColumn("TipoCalcolo", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoCalcolo)
            Me.dcCalc_RavvAcc = New Global.System.Data.DataColumn("Calc_RavvAcc", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalc_RavvAcc)
            Me.dcIAccIrap_Prec = New Global.System.Data.DataColumn("IAccIrap_Prec", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIAccIrap_Prec)
            Me.dcIIAccIrap_Prec = New Global.System.Data.DataColumn("IIAccIrap_Prec", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIIAccIrap_Prec)
            Me.dcIAccIrapVers_Prec = New Global.System.Data.DataColumn("IAccIrapVers_Prec", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIAccIrapVers_Prec)
            Me.dcIIAccIrapVers_Prec = New Global.System.Data.DataColumn("IIAccIrapVers_Prec", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIIAccIrapVers_Prec)
            Me.dcIAccIrap_Ric = New Global.System.Data.DataColumn("IAccIrap_Ric", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIAccIrap_Ric)
            Me.dcIIAccIrap_Ric = New Global.System.Data.DataColumn("IIAccIrap_Ric", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIIAccIrap_Ric)
            Me.dcR_IAccIrap_Prec = New Global.System.Data.DataColumn("R_IAccIrap_Prec", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcR_IAccIrap_Prec)
            Me.dcR_IIAccIrap_Prec = New Global.System.Data.DataColumn("R_IIAccIrap_Prec", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcR_IIAccIrap_Prec)
            Me.dcImpSostQ96 = New Global.System.Data.DataColumn("ImpSostQ96", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ96)
            Me.dcImpSost24_Q96 = New Global.System.Data.DataColumn("ImpSost24_Q96", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_Q96)
            Me.dcImpSost24_Q97 = New Global.System.Data.DataColumn("ImpSost24_Q97", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_Q97)
            Me.dcImpSost23_Q92Min3_3 = New Global.System.Data.DataColumn("ImpSost23_Q92Min3_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q92Min3_3)
            Me.dcImpSost23_Q92Sup3_5 = New Global.System.Data.DataColumn("ImpSost23_Q92Sup3_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q92Sup3_5)
            Me.dcImpSost23_Q92Sup3_6 = New Global.System.Data.DataColumn("ImpSost23_Q92Sup3_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q92Sup3_6)
            Me.dcImpSost23_Q93Min3_3 = New Global.System.Data.DataColumn("ImpSost23_Q93Min3_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q93Min3_3)
            Me.dcImpSost23_Q93Sup3_5 = New Global.System.Data.DataColumn("ImpSost23_Q93Sup3_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q93Sup3_5)
            Me.dcImpSost23_Q93Sup3_6 = New Global.System.Data.DataColumn("ImpSost23_Q93Sup3_6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q93Sup3_6)
            Me.dcImpSost24_Q14_2 = New Global.System.Data.DataColumn("ImpSost24_Q14_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_Q14_2)
            Me.dcImpSost24_Q14_3 = New Global.System.Data.DataColumn("ImpSost24_Q14_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_Q14_3)
            Me.dcImpSost24_Q14_4 = New Global.System.Data.DataColumn("ImpSost24_Q14_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_Q14_4)
            Me.dcImpSost24_Q14_5 = New Global.System.Data.DataColumn("ImpSost24_Q14_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_Q14_5)
            Me.dcImpSost24_Q19_2 = New Global.System.Data.DataColumn("ImpSost24_Q19_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_Q19_2)
            Me.dcImpSost24_Q19_2Rid = New Global.System.Data.DataColumn("ImpSost24_Q19_2Rid", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_Q19_2Rid)
            Me.dcImpSost24_Q19_3 = New Global.System.Data.DataColumn("ImpSost24_Q19_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_Q19_3)
            Me.dcImpSost24_Q19_3Rid = New Global.System.Data.DataColumn("ImpSost24_Q19_3Rid", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_Q19_3Rid)
            Me.dcImpSost24_Q24_2 = New Global.System.Data.DataColumn("ImpSost24_Q24_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_Q24_2)
            Me.dcImpSost24_Q24_3 = New Global.System.Data.DataColumn("ImpSost24_Q24_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_Q24_3)
            Me.dcImpSost24_RM_3Nov = New Global.System.Data.DataColumn("ImpSost24_RM_3Nov", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_RM_3Nov)
            Me.dcImpSost24_RM_2Giu = New Global.System.Data.DataColumn("ImpSost24_RM_2Giu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_RM_2Giu)
            Me.dcImpSost24_RM_3Giu = New Global.System.Data.DataColumn("ImpSost24_RM_3Giu", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_RM_3Giu)
            Me.dcImpSost24_RT105 = New Global.System.Data.DataColumn("ImpSost24_RT105", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_RT105)
            Me.dcImpSost24_RT107 = New Global.System.Data.DataColumn("ImpSost24_RT107", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost24_RT107)
            Me.dcImpAdegEsIni = New Global.System.Data.DataColumn("ImpAdegEsIni", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpAdegEsIni)
            Me.dcX20Debito = New Global.System.Data.DataColumn("X20Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX20Debito)
            Me.dcX20Cred = New Global.System.Data.DataColumn("X20Cred", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX20Cred)
            Me.dcX20Ecc = New Global.System.Data.DataColumn("X20Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX20Ecc)
            Me.dcX20Rimb = New Global.System.Data.DataColumn("X20Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX20Rimb)
            Me.dcX20Comp = New Global.System.Data.DataColumn("X20Comp", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX20Comp)
            Me.dcImpCripto = New Global.System.Data.DataColumn("ImpCripto", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpCripto)
            Me.dcAcc1Cripto = New Global.System.Data.DataColumn("Acc1Cripto", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc1Cripto)
            Me.dcImpSost23_Q14_2 = New Global.System.Data.DataColumn("ImpSost23_Q14_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q14_2)
            Me.dcImpSost23_Q19_2 = New Global.System.Data.DataColumn("ImpSost23_Q19_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q19_2)
            Me.dcImpSost23_Q19_2Rid = New Global.System.Data.DataColumn("ImpSost23_Q19_2Rid", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q19_2Rid)
            Me.dcImpSost23_Q24_2 = New Global.System.Data.DataColumn("ImpSost23_Q24_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q24_2)
            Me.dcDaVers23_RM_Nov_2 = New Global.System.Data.DataColumn("DaVers23_RM_Nov_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDaVers23_RM_Nov_2)
            Me.dcDaVers23_RT105_Nov_2 = New Global.System.Data.DataColumn("DaVers23_RT105_Nov_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDaVers23_RT105_Nov_2)
            Me.dcDaVers23_RT107_Set_2 = New Global.System.Data.DataColumn("DaVers23_RT107_Set_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDaVers23_RT107_Set_2)
            Me.dcImpSost23_Q92_2 = New Global.System.Data.DataColumn("ImpSost23_Q92_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q92_2)
            Me.dcImpSost23_Q92_3 = New Global.System.Data.DataColumn("ImpSost23_Q92_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q92_3)
            Me.dcImpSost23_Q93_2 = New Global.System.Data.DataColumn("ImpSost23_Q93_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q93_2)
            Me.dcImpSost23_Q93_3 = New Global.System.Data.DataColumn("ImpSost23_Q93_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q93_3)
            Me.dcImpSost23_Q92_4 = New Global.System.Data.DataColumn("ImpSost23_Q92_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q92_4)
            Me.dcImpSost23_Q93_4 = New Global.System.Data.DataColumn("ImpSost23_Q93_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q93_4)
            Me.dcX19Debito = New Global.System.Data.DataColumn("X19Debito", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX19Debito)
            Me.dcX19Ecc = New Global.System.Data.DataColumn("X19Ecc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX19Ecc)
            Me.dcX19Rimb = New Global.System.Data.DataColumn("X19Rimb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX19Rimb)
            Me.dcSys_NumArc = New Global.System.Data.DataColumn("Sys_NumArc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            Me.dcSys_Identity = New Global.System.Data.DataColumn("Sys_Identity", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New Global.System.Data.DataColumn("Sys_NumDic", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Uqc750_034", New Global.System.Data.DataColumn() {Me.dcChiavePadre, Me.dcChiaveCustom, Me.dcSys_NumArc}, True))
		End Sub

	End Class

End Class

Partial Public Class ds750_034
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_034Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_034 As _750_034DataTable
        
        Public Property X14_DI() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X14_DIColumn), Me.dt750_034.X14_DIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X14_DIColumn), value, Me.dt750_034.X14_DIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X14_DI(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X14_DIColumn), Me.dt750_034.X14_DIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X14_DaRQ() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X14_DaRQColumn), Me.dt750_034.X14_DaRQColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X14_DaRQColumn), value, Me.dt750_034.X14_DaRQColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X14_DaRQ(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X14_DaRQColumn), Me.dt750_034.X14_DaRQColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X14Debito() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X14DebitoColumn), Me.dt750_034.X14DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X14DebitoColumn), value, Me.dt750_034.X14DebitoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X14Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X14DebitoColumn), Me.dt750_034.X14DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X14Cred() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X14CredColumn), Me.dt750_034.X14CredColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X14CredColumn), value, Me.dt750_034.X14CredColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X14Cred(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X14CredColumn), Me.dt750_034.X14CredColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X14Ecc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X14EccColumn), Me.dt750_034.X14EccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X14EccColumn), value, Me.dt750_034.X14EccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X14Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X14EccColumn), Me.dt750_034.X14EccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X14Rimb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X14RimbColumn), Me.dt750_034.X14RimbColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X14RimbColumn), value, Me.dt750_034.X14RimbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X14Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X14RimbColumn), Me.dt750_034.X14RimbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X14Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X14CompColumn), Me.dt750_034.X14CompColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X14CompColumn), value, Me.dt750_034.X14CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X14Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X14CompColumn), Me.dt750_034.X14CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X15Debito() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X15DebitoColumn), Me.dt750_034.X15DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X15DebitoColumn), value, Me.dt750_034.X15DebitoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X15Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X15DebitoColumn), Me.dt750_034.X15DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X15Ecc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X15EccColumn), Me.dt750_034.X15EccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X15EccColumn), value, Me.dt750_034.X15EccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X15Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X15EccColumn), Me.dt750_034.X15EccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X15Rimb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X15RimbColumn), Me.dt750_034.X15RimbColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X15RimbColumn), value, Me.dt750_034.X15RimbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X15Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X15RimbColumn), Me.dt750_034.X15RimbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X16Debito() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X16DebitoColumn), Me.dt750_034.X16DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X16DebitoColumn), value, Me.dt750_034.X16DebitoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X16Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X16DebitoColumn), Me.dt750_034.X16DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X16Ecc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X16EccColumn), Me.dt750_034.X16EccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X16EccColumn), value, Me.dt750_034.X16EccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X16Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X16EccColumn), Me.dt750_034.X16EccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X16Rimb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X16RimbColumn), Me.dt750_034.X16RimbColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X16RimbColumn), value, Me.dt750_034.X16RimbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X16Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X16RimbColumn), Me.dt750_034.X16RimbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X16Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X16CompColumn), Me.dt750_034.X16CompColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X16CompColumn), value, Me.dt750_034.X16CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X16Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X16CompColumn), Me.dt750_034.X16CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X17Debito() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X17DebitoColumn), Me.dt750_034.X17DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X17DebitoColumn), value, Me.dt750_034.X17DebitoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X17Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X17DebitoColumn), Me.dt750_034.X17DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X17Ecc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X17EccColumn), Me.dt750_034.X17EccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X17EccColumn), value, Me.dt750_034.X17EccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X17Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X17EccColumn), Me.dt750_034.X17EccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X17Rimb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X17RimbColumn), Me.dt750_034.X17RimbColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X17RimbColumn), value, Me.dt750_034.X17RimbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X17Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X17RimbColumn), Me.dt750_034.X17RimbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X17Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X17CompColumn), Me.dt750_034.X17CompColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X17CompColumn), value, Me.dt750_034.X17CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X17Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X17CompColumn), Me.dt750_034.X17CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X18Debito() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X18DebitoColumn), Me.dt750_034.X18DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X18DebitoColumn), value, Me.dt750_034.X18DebitoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X18Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X18DebitoColumn), Me.dt750_034.X18DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X18Ecc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X18EccColumn), Me.dt750_034.X18EccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X18EccColumn), value, Me.dt750_034.X18EccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X18Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X18EccColumn), Me.dt750_034.X18EccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X18Rimb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X18RimbColumn), Me.dt750_034.X18RimbColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X18RimbColumn), value, Me.dt750_034.X18RimbColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X18Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X18RimbColumn), Me.dt750_034.X18RimbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X18Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X18CompColumn), Me.dt750_034.X18CompColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X18CompColumn), value, Me.dt750_034.X18CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X18Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X18CompColumn), Me.dt750_034.X18CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X21Debito() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X21DebitoColumn), Me.dt750_034.X21DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.X21DebitoColumn), value, Me.dt750_034.X21DebitoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property X21Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X21DebitoColumn), Me.dt750_034.X21DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_034
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_034Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property X21Ecc() As Long
            Get
                X21Ecc = MyBase.GetFieldLong(Me(Me.dt750_034.X21EccColumn), Me.dt750_034.X21EccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X21EccColumn), value, Me.dt750_034.X21EccColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X21Ecc(ByVal bolNegative As Boolean) As Long
            Get
                X21Ecc = MyBase.GetFieldLong(Me(Me.dt750_034.X21EccColumn), Me.dt750_034.X21EccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X21Rimb() As Long
            Get
                X21Rimb = MyBase.GetFieldLong(Me(Me.dt750_034.X21RimbColumn), Me.dt750_034.X21RimbColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X21RimbColumn), value, Me.dt750_034.X21RimbColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X21Rimb(ByVal bolNegative As Boolean) As Long
            Get
                X21Rimb = MyBase.GetFieldLong(Me(Me.dt750_034.X21RimbColumn), Me.dt750_034.X21RimbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X24_DI() As Long
            Get
                X24_DI = MyBase.GetFieldLong(Me(Me.dt750_034.X24_DIColumn), Me.dt750_034.X24_DIColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X24_DIColumn), value, Me.dt750_034.X24_DIColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X24_DI(ByVal bolNegative As Boolean) As Long
            Get
                X24_DI = MyBase.GetFieldLong(Me(Me.dt750_034.X24_DIColumn), Me.dt750_034.X24_DIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X24_DaRW() As Long
            Get
                X24_DaRW = MyBase.GetFieldLong(Me(Me.dt750_034.X24_DaRWColumn), Me.dt750_034.X24_DaRWColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X24_DaRWColumn), value, Me.dt750_034.X24_DaRWColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X24_DaRW(ByVal bolNegative As Boolean) As Long
            Get
                X24_DaRW = MyBase.GetFieldLong(Me(Me.dt750_034.X24_DaRWColumn), Me.dt750_034.X24_DaRWColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X24Debito() As Long
            Get
                X24Debito = MyBase.GetFieldLong(Me(Me.dt750_034.X24DebitoColumn), Me.dt750_034.X24DebitoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X24DebitoColumn), value, Me.dt750_034.X24DebitoColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X24Debito(ByVal bolNegative As Boolean) As Long
            Get
                X24Debito = MyBase.GetFieldLong(Me(Me.dt750_034.X24DebitoColumn), Me.dt750_034.X24DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X24Cred() As Long
            Get
                X24Cred = MyBase.GetFieldLong(Me(Me.dt750_034.X24CredColumn), Me.dt750_034.X24CredColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X24CredColumn), value, Me.dt750_034.X24CredColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X24Cred(ByVal bolNegative As Boolean) As Long
            Get
                X24Cred = MyBase.GetFieldLong(Me(Me.dt750_034.X24CredColumn), Me.dt750_034.X24CredColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X24Ecc() As Long
            Get
                X24Ecc = MyBase.GetFieldLong(Me(Me.dt750_034.X24EccColumn), Me.dt750_034.X24EccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X24EccColumn), value, Me.dt750_034.X24EccColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X24Ecc(ByVal bolNegative As Boolean) As Long
            Get
                X24Ecc = MyBase.GetFieldLong(Me(Me.dt750_034.X24EccColumn), Me.dt750_034.X24EccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X24Rimb() As Long
            Get
                X24Rimb = MyBase.GetFieldLong(Me(Me.dt750_034.X24RimbColumn), Me.dt750_034.X24RimbColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X24RimbColumn), value, Me.dt750_034.X24RimbColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X24Rimb(ByVal bolNegative As Boolean) As Long
            Get
                X24Rimb = MyBase.GetFieldLong(Me(Me.dt750_034.X24RimbColumn), Me.dt750_034.X24RimbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X24Comp() As Long
            Get
                X24Comp = MyBase.GetFieldLong(Me(Me.dt750_034.X24CompColumn), Me.dt750_034.X24CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X24CompColumn), value, Me.dt750_034.X24CompColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X24Comp(ByVal bolNegative As Boolean) As Long
            Get
                X24Comp = MyBase.GetFieldLong(Me(Me.dt750_034.X24CompColumn), Me.dt750_034.X24CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X25_DI() As Long
            Get
                X25_DI = MyBase.GetFieldLong(Me(Me.dt750_034.X25_DIColumn), Me.dt750_034.X25_DIColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X25_DIColumn), value, Me.dt750_034.X25_DIColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X25_DI(ByVal bolNegative As Boolean) As Long
            Get
                X25_DI = MyBase.GetFieldLong(Me(Me.dt750_034.X25_DIColumn), Me.dt750_034.X25_DIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X25_DaRW() As Long
            Get
                X25_DaRW = MyBase.GetFieldLong(Me(Me.dt750_034.X25_DaRWColumn), Me.dt750_034.X25_DaRWColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X25_DaRWColumn), value, Me.dt750_034.X25_DaRWColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X25_DaRW(ByVal bolNegative As Boolean) As Long
            Get
                X25_DaRW = MyBase.GetFieldLong(Me(Me.dt750_034.X25_DaRWColumn), Me.dt750_034.X25_DaRWColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X25Debito() As Long
            Get
                X25Debito = MyBase.GetFieldLong(Me(Me.dt750_034.X25DebitoColumn), Me.dt750_034.X25DebitoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X25DebitoColumn), value, Me.dt750_034.X25DebitoColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X25Debito(ByVal bolNegative As Boolean) As Long
            Get
                X25Debito = MyBase.GetFieldLong(Me(Me.dt750_034.X25DebitoColumn), Me.dt750_034.X25DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X25Cred() As Long
            Get
                X25Cred = MyBase.GetFieldLong(Me(Me.dt750_034.X25CredColumn), Me.dt750_034.X25CredColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X25CredColumn), value, Me.dt750_034.X25CredColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X25Cred(ByVal bolNegative As Boolean) As Long
            Get
                X25Cred = MyBase.GetFieldLong(Me(Me.dt750_034.X25CredColumn), Me.dt750_034.X25CredColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X25Ecc() As Long
            Get
                X25Ecc = MyBase.GetFieldLong(Me(Me.dt750_034.X25EccColumn), Me.dt750_034.X25EccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X25EccColumn), value, Me.dt750_034.X25EccColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X25Ecc(ByVal bolNegative As Boolean) As Long
            Get
                X25Ecc = MyBase.GetFieldLong(Me(Me.dt750_034.X25EccColumn), Me.dt750_034.X25EccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X25Rimb() As Long
            Get
                X25Rimb = MyBase.GetFieldLong(Me(Me.dt750_034.X25RimbColumn), Me.dt750_034.X25RimbColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X25RimbColumn), value, Me.dt750_034.X25RimbColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X25Rimb(ByVal bolNegative As Boolean) As Long
            Get
                X25Rimb = MyBase.GetFieldLong(Me(Me.dt750_034.X25RimbColumn), Me.dt750_034.X25RimbColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property X25Comp() As Long
            Get
                X25Comp = MyBase.GetFieldLong(Me(Me.dt750_034.X25CompColumn), Me.dt750_034.X25CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.X25CompColumn), value, Me.dt750_034.X25CompColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property X25Comp(ByVal bolNegative As Boolean) As Long
            Get
                X25Comp = MyBase.GetFieldLong(Me(Me.dt750_034.X25CompColumn), Me.dt750_034.X25CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SezIITotComp() As Long
            Get
                SezIITotComp = MyBase.GetFieldLong(Me(Me.dt750_034.SezIITotCompColumn), Me.dt750_034.SezIITotCompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.SezIITotCompColumn), value, Me.dt750_034.SezIITotCompColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SezIITotComp(ByVal bolNegative As Boolean) As Long
            Get
                SezIITotComp = MyBase.GetFieldLong(Me(Me.dt750_034.SezIITotCompColumn), Me.dt750_034.SezIITotCompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumRighi_SezII() As Short
            Get
                NumRighi_SezII = MyBase.GetFieldshort(Me(Me.dt750_034.NumRighi_SezIIColumn), Me.dt750_034.NumRighi_SezIIColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.NumRighi_SezIIColumn), value, Me.dt750_034.NumRighi_SezIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property UtiCreQuaRQ() As Short
            Get
                UtiCreQuaRQ = MyBase.GetFieldshort(Me(Me.dt750_034.UtiCreQuaRQColumn), Me.dt750_034.UtiCreQuaRQColumn.ColumnName)
            End Get
            Set
                If "0|1|2|3|4|5|6".Contains(value.ToString) = False Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna UtiCreQuaRQ della tabella 750_034")
                    Exit Property
                End If
      
                MyBase.SetField(Me(Me.dt750_034.UtiCreQuaRQColumn), value, Me.dt750_034.UtiCreQuaRQColumn.ColumnName)
            End Set
        End Property
        
        Public Property UtiCreAltri_I() As Short
            Get
                UtiCreAltri_I = MyBase.GetFieldshort(Me(Me.dt750_034.UtiCreAltri_IColumn), Me.dt750_034.UtiCreAltri_IColumn.ColumnName)
            End Get
            Set
                If "0|1|2|3|4".Contains(value.ToString) = False Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna UtiCreAltri_I della tabella 750_034")
                    Exit Property
                End If
      
                MyBase.SetField(Me(Me.dt750_034.UtiCreAltri_IColumn), value, Me.dt750_034.UtiCreAltri_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property UtiCreAltri_III() As Short
            Get
                UtiCreAltri_III = MyBase.GetFieldshort(Me(Me.dt750_034.UtiCreAltri_IIIColumn), Me.dt750_034.UtiCreAltri_IIIColumn.ColumnName)
            End Get
            Set
                If "0|1|2|3".Contains(value.ToString) = False Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna UtiCreAltri_III della tabella 750_034")
                    Exit Property
                End If
      
                MyBase.SetField(Me(Me.dt750_034.UtiCreAltri_IIIColumn), value, Me.dt750_034.UtiCreAltri_IIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property ModCompInt() As Short
            Get
                ModCompInt = MyBase.GetFieldshort(Me(Me.dt750_034.ModCompIntColumn), Me.dt750_034.ModCompIntColumn.ColumnName)
            End Get
            Set
                If "0|1|2".Contains(value.ToString) = False Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna ModCompInt della tabella 750_034")
                    Exit Property
                End If
      
                MyBase.SetField(Me(Me.dt750_034.ModCompIntColumn), value, Me.dt750_034.ModCompIntColumn.ColumnName)
            End Set
        End Property
        
        Public Property SezII_EccCre() As Long
            Get
                SezII_EccCre = MyBase.GetFieldLong(Me(Me.dt750_034.SezII_EccCreColumn), Me.dt750_034.SezII_EccCreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.SezII_EccCreColumn), value, Me.dt750_034.SezII_EccCreColumn.ColumnName)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SezII_EccCre(ByVal bolNegative As Boolean) As Long
            Get
                SezII_EccCre = MyBase.GetFieldLong(Me(Me.dt750_034.SezII_EccCreColumn), Me.dt750_034.SezII_EccCreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property SezII_Rimb() As Long
            Get
                SezII_Rimb = MyBase.GetFieldLong(Me(Me.dt750_034.SezII_RimbColumn), Me.dt750_034.SezII_RimbColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.SezII_RimbColumn), value, Me.dt750_034.SezII_RimbColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_034
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_034Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property ImpSost21_Q14_4() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost21_Q14_4Column), Me.dt750_034.ImpSost21_Q14_4Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost21_Q14_4Column), value, Me.dt750_034.ImpSost21_Q14_4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost21_Q14_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost21_Q14_4Column), Me.dt750_034.ImpSost21_Q14_4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q14_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q14_3Column), Me.dt750_034.ImpSost22_Q14_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost22_Q14_3Column), value, Me.dt750_034.ImpSost22_Q14_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q14_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q14_3Column), Me.dt750_034.ImpSost22_Q14_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q19_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q19_3Column), Me.dt750_034.ImpSost22_Q19_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost22_Q19_3Column), value, Me.dt750_034.ImpSost22_Q19_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q19_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q19_3Column), Me.dt750_034.ImpSost22_Q19_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q19_3Rid() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q19_3RidColumn), Me.dt750_034.ImpSost22_Q19_3RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost22_Q19_3RidColumn), value, Me.dt750_034.ImpSost22_Q19_3RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q19_3Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q19_3RidColumn), Me.dt750_034.ImpSost22_Q19_3RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q24_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q24_3Column), Me.dt750_034.ImpSost22_Q24_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost22_Q24_3Column), value, Me.dt750_034.ImpSost22_Q24_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q24_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q24_3Column), Me.dt750_034.ImpSost22_Q24_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q92_III() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q92_IIIColumn), Me.dt750_034.ImpSost22_Q92_IIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost22_Q92_IIIColumn), value, Me.dt750_034.ImpSost22_Q92_IIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q92_III(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q92_IIIColumn), Me.dt750_034.ImpSost22_Q92_IIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q93_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q93_3Column), Me.dt750_034.ImpSost22_Q93_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost22_Q93_3Column), value, Me.dt750_034.ImpSost22_Q93_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q93_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q93_3Column), Me.dt750_034.ImpSost22_Q93_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q100_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q100_3Column), Me.dt750_034.ImpSost22_Q100_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost22_Q100_3Column), value, Me.dt750_034.ImpSost22_Q100_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q100_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q100_3Column), Me.dt750_034.ImpSost22_Q100_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q110_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q110_3Column), Me.dt750_034.ImpSost22_Q110_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost22_Q110_3Column), value, Me.dt750_034.ImpSost22_Q110_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q110_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q110_3Column), Me.dt750_034.ImpSost22_Q110_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotSaldo() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotSaldoColumn), Me.dt750_034.TotSaldoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.TotSaldoColumn), value, Me.dt750_034.TotSaldoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotSaldo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotSaldoColumn), Me.dt750_034.TotSaldoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCreDimI() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreDimIColumn), Me.dt750_034.TotCreDimIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.TotCreDimIColumn), value, Me.dt750_034.TotCreDimIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCreDimI(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreDimIColumn), Me.dt750_034.TotCreDimIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersI() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotVersIColumn), Me.dt750_034.TotVersIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.TotVersIColumn), value, Me.dt750_034.TotVersIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVersI(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotVersIColumn), Me.dt750_034.TotVersIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2Irap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2IrapColumn), Me.dt750_034.Acc2IrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.Acc2IrapColumn), value, Me.dt750_034.Acc2IrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2IrapColumn), Me.dt750_034.Acc2IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2Etica() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2EticaColumn), Me.dt750_034.Acc2EticaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.Acc2EticaColumn), value, Me.dt750_034.Acc2EticaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2EticaColumn), Me.dt750_034.Acc2EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2IVAFE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2IVAFEColumn), Me.dt750_034.Acc2IVAFEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.Acc2IVAFEColumn), value, Me.dt750_034.Acc2IVAFEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2IVAFEColumn), Me.dt750_034.Acc2IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2IVIE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2IVIEColumn), Me.dt750_034.Acc2IVIEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.Acc2IVIEColumn), value, Me.dt750_034.Acc2IVIEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2IVIEColumn), Me.dt750_034.Acc2IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2Cripto() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2CriptoColumn), Me.dt750_034.Acc2CriptoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.Acc2CriptoColumn), value, Me.dt750_034.Acc2CriptoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc2Cripto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc2CriptoColumn), Me.dt750_034.Acc2CriptoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Tot2Acc() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Tot2AccColumn), Me.dt750_034.Tot2AccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.Tot2AccColumn), value, Me.dt750_034.Tot2AccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Tot2Acc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Tot2AccColumn), Me.dt750_034.Tot2AccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCreDimII() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreDimIIColumn), Me.dt750_034.TotCreDimIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.TotCreDimIIColumn), value, Me.dt750_034.TotCreDimIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCreDimII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreDimIIColumn), Me.dt750_034.TotCreDimIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersII() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotVersIIColumn), Me.dt750_034.TotVersIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.TotVersIIColumn), value, Me.dt750_034.TotVersIIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVersII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotVersIIColumn), Me.dt750_034.TotVersIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVers() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotVersColumn), Me.dt750_034.TotVersColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.TotVersColumn), value, Me.dt750_034.TotVersColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotVersColumn), Me.dt750_034.TotVersColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost21_Q14_5() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost21_Q14_5Column), Me.dt750_034.ImpSost21_Q14_5Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_034.ImpSost21_Q14_5Column), value, Me.dt750_034.ImpSost21_Q14_5Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_034
    Inherits DataSetBase

    Partial Public Class _750_034Row
        Inherits DataRowBase

#Region "Properties"

        Public ReadOnly Property ImpSost21_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost21_Q14_5Column), dt750_034.ImpSost21_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q14_4 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q14_4Column), dt750_034.ImpSost22_Q14_4Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost22_Q14_4Column), value, Me.dt750_034.ImpSost22_Q14_4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost22_Q14_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q14_4Column), dt750_034.ImpSost22_Q14_4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost22_Q14_5 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q14_5Column), dt750_034.ImpSost22_Q14_5Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost22_Q14_5Column), value, Me.dt750_034.ImpSost22_Q14_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q14_5Column), dt750_034.ImpSost22_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q92_5 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q92_5Column), dt750_034.ImpSost22_Q92_5Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost22_Q92_5Column), value, Me.dt750_034.ImpSost22_Q92_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q92_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q92_5Column), dt750_034.ImpSost22_Q92_5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q92_6 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q92_6Column), dt750_034.ImpSost22_Q92_6Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost22_Q92_6Column), value, Me.dt750_034.ImpSost22_Q92_6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q92_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q92_6Column), dt750_034.ImpSost22_Q92_6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost22_Q93_5 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q93_5Column), dt750_034.ImpSost22_Q93_5Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost22_Q93_5Column), value, Me.dt750_034.ImpSost22_Q93_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q93_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q93_5Column), dt750_034.ImpSost22_Q93_5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost22_Q93_6 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q93_6Column), dt750_034.ImpSost22_Q93_6Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost22_Q93_6Column), value, Me.dt750_034.ImpSost22_Q93_6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q93_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q93_6Column), dt750_034.ImpSost22_Q93_6Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ImpSost22_Q110_5 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q110_5Column), dt750_034.ImpSost22_Q110_5Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost22_Q110_5Column), value, Me.dt750_034.ImpSost22_Q110_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q110_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q110_5Column), dt750_034.ImpSost22_Q110_5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost22_Q110_6 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q110_6Column), dt750_034.ImpSost22_Q110_6Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost22_Q110_6Column), value, Me.dt750_034.ImpSost22_Q110_6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q110_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost22_Q110_6Column), dt750_034.ImpSost22_Q110_6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_Q14_3 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q14_3Column), dt750_034.ImpSost23_Q14_3Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_Q14_3Column), value, Me.dt750_034.ImpSost23_Q14_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q14_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q14_3Column), dt750_034.ImpSost23_Q14_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q14_4 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q14_4Column), dt750_034.ImpSost23_Q14_4Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_Q14_4Column), value, Me.dt750_034.ImpSost23_Q14_4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q14_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q14_4Column), dt750_034.ImpSost23_Q14_4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_Q14_5 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q14_5Column), dt750_034.ImpSost23_Q14_5Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_Q14_5Column), value, Me.dt750_034.ImpSost23_Q14_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q14_5Column), dt750_034.ImpSost23_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_Q19_3 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q19_3Column), dt750_034.ImpSost23_Q19_3Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_Q19_3Column), value, Me.dt750_034.ImpSost23_Q19_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q19_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q19_3Column), dt750_034.ImpSost23_Q19_3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_Q19_3Rid As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q19_3RidColumn), dt750_034.ImpSost23_Q19_3RidColumn.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_Q19_3RidColumn), value, Me.dt750_034.ImpSost23_Q19_3RidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q19_3Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q19_3RidColumn), dt750_034.ImpSost23_Q19_3RidColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_Q24_3 As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q24_3Column), dt750_034.ImpSost23_Q24_3Column.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_Q24_3Column), value, Me.dt750_034.ImpSost23_Q24_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q24_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_Q24_3Column), dt750_034.ImpSost23_Q24_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_RM_3NovNew As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_RM_3NovNewColumn), dt750_034.ImpSost23_RM_3NovNewColumn.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_RM_3NovNewColumn), value, Me.dt750_034.ImpSost23_RM_3NovNewColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_RM_3NovNew(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_RM_3NovNewColumn), dt750_034.ImpSost23_RM_3NovNewColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_RT_3NovNew As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_RT_3NovNewColumn), dt750_034.ImpSost23_RT_3NovNewColumn.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_RT_3NovNewColumn), value, Me.dt750_034.ImpSost23_RT_3NovNewColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_RT_3NovNew(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_RT_3NovNewColumn), dt750_034.ImpSost23_RT_3NovNewColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_RT_3GiuNew As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_RT_3GiuNewColumn), dt750_034.ImpSost23_RT_3GiuNewColumn.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSost23_RT_3GiuNewColumn), value, Me.dt750_034.ImpSost23_RT_3GiuNewColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_RT_3GiuNew(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSost23_RT_3GiuNewColumn), dt750_034.ImpSost23_RT_3GiuNewColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSosResidua As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSosResiduaColumn), dt750_034.ImpSosResiduaColumn.ColumnName)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me.Item(Me.dt750_034.ImpSosResiduaColumn), value, Me.dt750_034.ImpSosResiduaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSosResidua(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me.Item(Me.dt750_034.ImpSosResiduaColumn), dt750_034.ImpSosResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Annotazioni As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_034.AnnotazioniColumn), dt750_034.AnnotazioniColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_034.AnnotazioniColumn), value, Me.dt750_034.AnnotazioniColumn.ColumnName)
            End Set
        End Property
        Public Property Calc_Cam As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_034.Calc_CamColumn), dt750_034.Calc_CamColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Cam della tabella 750_034", value.ToString))
                    Exit Property
                End If
                SetField(Me.Item(Me.dt750_034.Calc_CamColumn), value, Me.dt750_034.Calc_CamColumn.ColumnName)
            End Set
        End Property
        Public Property TipoSez As Short
            Get
                Return GetFieldShort(Me.Item(Me.dt750_034.TipoSezColumn), dt750_034.TipoSezColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoSez della tabella 750_034", value.ToString))
                    Exit Property
                End If
                SetField(Me.Item(Me.dt750_034.TipoSezColumn), value, Me.dt750_034.TipoSezColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class

End Class

Partial Public Class ds750_034
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_034Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property ImpSost23_Q93Min3_3() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost23_Q93Min3_3, dt750_034.ImpSost23_Q93Min3_3Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost23_Q93Min3_3, Value, dt750_034.ImpSost23_Q93Min3_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q93Min3_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost23_Q93Min3_3, dt750_034.ImpSost23_Q93Min3_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q93Sup3_5() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost23_Q93Sup3_5, dt750_034.ImpSost23_Q93Sup3_5Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost23_Q93Sup3_5, Value, dt750_034.ImpSost23_Q93Sup3_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q93Sup3_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost23_Q93Sup3_5, dt750_034.ImpSost23_Q93Sup3_5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q93Sup3_6() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost23_Q93Sup3_6, dt750_034.ImpSost23_Q93Sup3_6Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost23_Q93Sup3_6, Value, dt750_034.ImpSost23_Q93Sup3_6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q93Sup3_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost23_Q93Sup3_6, dt750_034.ImpSost23_Q93Sup3_6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q14_2() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q14_2, dt750_034.ImpSost24_Q14_2Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q14_2, Value, dt750_034.ImpSost24_Q14_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q14_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q14_2, dt750_034.ImpSost24_Q14_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q14_3() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q14_3, dt750_034.ImpSost24_Q14_3Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q14_3, Value, dt750_034.ImpSost24_Q14_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q14_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q14_3, dt750_034.ImpSost24_Q14_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q14_4() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q14_4, dt750_034.ImpSost24_Q14_4Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q14_4, Value, dt750_034.ImpSost24_Q14_4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q14_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q14_4, dt750_034.ImpSost24_Q14_4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q14_5() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q14_5, dt750_034.ImpSost24_Q14_5Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q14_5, Value, dt750_034.ImpSost24_Q14_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q14_5, dt750_034.ImpSost24_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q19_2() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q19_2, dt750_034.ImpSost24_Q19_2Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q19_2, Value, dt750_034.ImpSost24_Q19_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q19_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q19_2, dt750_034.ImpSost24_Q19_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q19_2Rid() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q19_2Rid, dt750_034.ImpSost24_Q19_2RidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q19_2Rid, Value, dt750_034.ImpSost24_Q19_2RidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q19_2Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q19_2Rid, dt750_034.ImpSost24_Q19_2RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q19_3() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q19_3, dt750_034.ImpSost24_Q19_3Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q19_3, Value, dt750_034.ImpSost24_Q19_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q19_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q19_3, dt750_034.ImpSost24_Q19_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q19_3Rid() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q19_3Rid, dt750_034.ImpSost24_Q19_3RidColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q19_3Rid, Value, dt750_034.ImpSost24_Q19_3RidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q19_3Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q19_3Rid, dt750_034.ImpSost24_Q19_3RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q24_2() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q24_2, dt750_034.ImpSost24_Q24_2Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q24_2, Value, dt750_034.ImpSost24_Q24_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q24_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q24_2, dt750_034.ImpSost24_Q24_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q24_3() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q24_3, dt750_034.ImpSost24_Q24_3Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_Q24_3, Value, dt750_034.ImpSost24_Q24_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_Q24_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_Q24_3, dt750_034.ImpSost24_Q24_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RM_3Nov() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RM_3Nov, dt750_034.ImpSost24_RM_3NovColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_RM_3Nov, Value, dt750_034.ImpSost24_RM_3NovColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_RM_3Nov(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RM_3Nov, dt750_034.ImpSost24_RM_3NovColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RM_2Giu() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RM_2Giu, dt750_034.ImpSost24_RM_2GiuColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_RM_2Giu, Value, dt750_034.ImpSost24_RM_2GiuColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_RM_2Giu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RM_2Giu, dt750_034.ImpSost24_RM_2GiuColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RM_3Giu() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RM_3Giu, dt750_034.ImpSost24_RM_3GiuColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_RM_3Giu, Value, dt750_034.ImpSost24_RM_3GiuColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_RM_3Giu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RM_3Giu, dt750_034.ImpSost24_RM_3GiuColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RT105() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RT105, dt750_034.ImpSost24_RT105Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_RT105, Value, dt750_034.ImpSost24_RT105Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_RT105(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RT105, dt750_034.ImpSost24_RT105Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RT107() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RT107, dt750_034.ImpSost24_RT107Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpSost24_RT107, Value, dt750_034.ImpSost24_RT107Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost24_RT107(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpSost24_RT107, dt750_034.ImpSost24_RT107Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpAdegEsIni() As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpAdegEsIni, dt750_034.ImpAdegEsIniColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me!ImpAdegEsIni, Value, dt750_034.ImpAdegEsIniColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpAdegEsIni(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me!ImpAdegEsIni, dt750_034.ImpAdegEsIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X20Debito() As Long
            Get
                Return Me.GetFieldlong(Me!X20Debito, dt750_034.X20DebitoColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me!X20Debito, Value, dt750_034.X20DebitoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property X20Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me!X20Debito, dt750_034.X20DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X20Cred() As Long
            Get
                Return Me.GetFieldlong(Me!X20Cred, dt750_034.X20CredColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me!X20Cred, Value, dt750_034.X20CredColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property X20Cred(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me!X20Cred, dt750_034.X20CredColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_034
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_034Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Overloads Property X20Ecc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X20EccColumn), Me.dt750_034.X20EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_034.X20EccColumn), value, Me.dt750_034.X20EccColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X20Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X20EccColumn), Me.dt750_034.X20EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X20Rimb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X20RimbColumn), Me.dt750_034.X20RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_034.X20RimbColumn), value, Me.dt750_034.X20RimbColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X20Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X20RimbColumn), Me.dt750_034.X20RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X20Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X20CompColumn), Me.dt750_034.X20CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_034.X20CompColumn), value, Me.dt750_034.X20CompColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X20Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X20CompColumn), Me.dt750_034.X20CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpCripto() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpCriptoColumn), Me.dt750_034.ImpCriptoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpCriptoColumn), value, Me.dt750_034.ImpCriptoColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpCripto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpCriptoColumn), Me.dt750_034.ImpCriptoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property Acc1Cripto() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc1CriptoColumn), Me.dt750_034.Acc1CriptoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.Acc1CriptoColumn), value, Me.dt750_034.Acc1CriptoColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property Acc1Cripto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc1CriptoColumn), Me.dt750_034.Acc1CriptoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q14_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q14_2Column), Me.dt750_034.ImpSost23_Q14_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q14_2Column), value, Me.dt750_034.ImpSost23_Q14_2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q14_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q14_2Column), Me.dt750_034.ImpSost23_Q14_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q19_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q19_2Column), Me.dt750_034.ImpSost23_Q19_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q19_2Column), value, Me.dt750_034.ImpSost23_Q19_2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q19_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q19_2Column), Me.dt750_034.ImpSost23_Q19_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q19_2Rid() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q19_2RidColumn), Me.dt750_034.ImpSost23_Q19_2RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q19_2RidColumn), value, Me.dt750_034.ImpSost23_Q19_2RidColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q19_2Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q19_2RidColumn), Me.dt750_034.ImpSost23_Q19_2RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q24_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q24_2Column), Me.dt750_034.ImpSost23_Q24_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q24_2Column), value, Me.dt750_034.ImpSost23_Q24_2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q24_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q24_2Column), Me.dt750_034.ImpSost23_Q24_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property DaVers23_RM_Nov_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DaVers23_RM_Nov_2Column), Me.dt750_034.DaVers23_RM_Nov_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.DaVers23_RM_Nov_2Column), value, Me.dt750_034.DaVers23_RM_Nov_2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property DaVers23_RM_Nov_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DaVers23_RM_Nov_2Column), Me.dt750_034.DaVers23_RM_Nov_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property DaVers23_RT105_Nov_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DaVers23_RT105_Nov_2Column), Me.dt750_034.DaVers23_RT105_Nov_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.DaVers23_RT105_Nov_2Column), value, Me.dt750_034.DaVers23_RT105_Nov_2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property DaVers23_RT105_Nov_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DaVers23_RT105_Nov_2Column), Me.dt750_034.DaVers23_RT105_Nov_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property DaVers23_RT107_Set_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DaVers23_RT107_Set_2Column), Me.dt750_034.DaVers23_RT107_Set_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.DaVers23_RT107_Set_2Column), value, Me.dt750_034.DaVers23_RT107_Set_2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property DaVers23_RT107_Set_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DaVers23_RT107_Set_2Column), Me.dt750_034.DaVers23_RT107_Set_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q92_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92_2Column), Me.dt750_034.ImpSost23_Q92_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q92_2Column), value, Me.dt750_034.ImpSost23_Q92_2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q92_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92_2Column), Me.dt750_034.ImpSost23_Q92_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q92_3() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92_3Column), Me.dt750_034.ImpSost23_Q92_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q92_3Column), value, Me.dt750_034.ImpSost23_Q92_3Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q92_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92_3Column), Me.dt750_034.ImpSost23_Q92_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q93_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93_2Column), Me.dt750_034.ImpSost23_Q93_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q93_2Column), value, Me.dt750_034.ImpSost23_Q93_2Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q93_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93_2Column), Me.dt750_034.ImpSost23_Q93_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q93_3() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93_3Column), Me.dt750_034.ImpSost23_Q93_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q93_3Column), value, Me.dt750_034.ImpSost23_Q93_3Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q93_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93_3Column), Me.dt750_034.ImpSost23_Q93_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q92_4() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92_4Column), Me.dt750_034.ImpSost23_Q92_4Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q92_4Column), value, Me.dt750_034.ImpSost23_Q92_4Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q92_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92_4Column), Me.dt750_034.ImpSost23_Q92_4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property ImpSost23_Q93_4() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93_4Column), Me.dt750_034.ImpSost23_Q93_4Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q93_4Column), value, Me.dt750_034.ImpSost23_Q93_4Column.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property ImpSost23_Q93_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93_4Column), Me.dt750_034.ImpSost23_Q93_4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X19Debito() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X19DebitoColumn), Me.dt750_034.X19DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_034.X19DebitoColumn), value, Me.dt750_034.X19DebitoColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X19Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X19DebitoColumn), Me.dt750_034.X19DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X19Ecc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X19EccColumn), Me.dt750_034.X19EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_034.X19EccColumn), value, Me.dt750_034.X19EccColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X19Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X19EccColumn), Me.dt750_034.X19EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property X19Rimb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X19RimbColumn), Me.dt750_034.X19RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_034.X19RimbColumn), value, Me.dt750_034.X19RimbColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property X19Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.X19RimbColumn), Me.dt750_034.X19RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_034.Sys_NumArcColumn), Me.dt750_034.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_034.Sys_NumArcColumn), value, Me.dt750_034.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
