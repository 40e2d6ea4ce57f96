Option Explicit On
Option Strict Off

Partial Public Class ds750_040
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class _750_040DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcForzaQuadro = MyBase.Columns("ForzaQuadro")
            Me.dcQuadroChiuso = MyBase.Columns("QuadroChiuso")
            Me.dcTipoIns = MyBase.Columns("TipoIns")
            Me.dcProvenienzaISI = MyBase.Columns("ProvenienzaISI")
            Me.dcCalc_Q = MyBase.Columns("Calc_Q")
            Me.dcMagRicSts = MyBase.Columns("MagRicSts")
            Me.dcMaggComp = MyBase.Columns("MaggComp")
            Me.dcSemplif = MyBase.Columns("Semplif")
            Me.dcRicart85Man = MyBase.Columns("Ricart85Man")
            Me.dcRicart85IRAP = MyBase.Columns("Ricart85IRAP")
            Me.dcVarRimFinIRAP = MyBase.Columns("VarRimFinIRAP")
            Me.dcContErLeggeIRAP_RG = MyBase.Columns("ContErLeggeIRAP_RG")
            Me.dcContErLeggeIRAP = MyBase.Columns("ContErLeggeIRAP")
            Me.dcTotCompPosIRAP = MyBase.Columns("TotCompPosIRAP")
            Me.dcCostMatPrimeIRAP = MyBase.Columns("CostMatPrimeIRAP")
            Me.dcNumGGItaIRAP1 = MyBase.Columns("NumGGItaIRAP1")
            Me.dcNumGGItaIRAP2 = MyBase.Columns("NumGGItaIRAP2")
            Me.dcNumGGItaIRAP3 = MyBase.Columns("NumGGItaIRAP3")
            Me.dcNumGGEstIRAP1 = MyBase.Columns("NumGGEstIRAP1")
            Me.dcNumGGEstIRAP2 = MyBase.Columns("NumGGEstIRAP2")
            Me.dcNumGGEstIRAP3 = MyBase.Columns("NumGGEstIRAP3")
            Me.dcSpeTrasCorrIRAP1 = MyBase.Columns("SpeTrasCorrIRAP1")
            Me.dcSpeTrasCorrIRAP2 = MyBase.Columns("SpeTrasCorrIRAP2")
            Me.dcSpeTrasCorrIRAP3 = MyBase.Columns("SpeTrasCorrIRAP3")
            Me.dcTotCostiTrasIRAP1 = MyBase.Columns("TotCostiTrasIRAP1")
            Me.dcTotCostiTrasIRAP2 = MyBase.Columns("TotCostiTrasIRAP2")
            Me.dcTotCostiTrasIRAP3 = MyBase.Columns("TotCostiTrasIRAP3")
            Me.dcDedTrasferteIRAP1 = MyBase.Columns("DedTrasferteIRAP1")
            Me.dcDedTrasferteIRAP2 = MyBase.Columns("DedTrasferteIRAP2")
            Me.dcDedTrasferteIRAP3 = MyBase.Columns("DedTrasferteIRAP3")
            Me.dcCostiServIRAP = MyBase.Columns("CostiServIRAP")
            Me.dcAmmStruMatIRAP = MyBase.Columns("AmmStruMatIRAP")
            Me.dcAmmStruImmIRAP = MyBase.Columns("AmmStruImmIRAP")
            Me.dcCanLocBeniStruIRAP = MyBase.Columns("CanLocBeniStruIRAP")
            Me.dcDetasSism = MyBase.Columns("DetasSism")
            Me.dcDetasCOVID = MyBase.Columns("DetasCOVID")
            Me.dcTotCompNegIRAP = MyBase.Columns("TotCompNegIRAP")
            Me.dcQuoValProdAgri = MyBase.Columns("QuoValProdAgri")
            Me.dcValoreprod = MyBase.Columns("Valoreprod")
            Me.dcDisattivaRip = MyBase.Columns("DisattivaRip")
            Me.dcFlagNoRe = MyBase.Columns("FlagNoRe")
            Me.dcNoPresenta = MyBase.Columns("NoPresenta")
            Me.dcSoggAgrDedNoMagg = MyBase.Columns("SoggAgrDedNoMagg")
            Me.dcDirittoCam = MyBase.Columns("DirittoCam")
            Me.dcIrapPerIres = MyBase.Columns("IrapPerIres")
            Me.dcRinnIrapBil = MyBase.Columns("RinnIrapBil")
            Me.dcAnnoOpzArt5bis = MyBase.Columns("AnnoOpzArt5bis")
            Me.dcRicvprestIRAP = MyBase.Columns("RicvprestIRAP")
            Me.dcVarRimLavIRAP = MyBase.Columns("VarRimLavIRAP")
            Me.dcVarCorsoLavIRAP = MyBase.Columns("VarCorsoLavIRAP")
            Me.dcIncrImmLavintIRAP = MyBase.Columns("IncrImmLavintIRAP")
            Me.dcAltriRicProvIRAP = MyBase.Columns("AltriRicProvIRAP")
            Me.dcIntAProvAssIRAP = MyBase.Columns("IntAProvAssIRAP")
            Me.dcTotCompPos = MyBase.Columns("TotCompPos")
            Me.dcCostMatPrimeIndIRAP = MyBase.Columns("CostMatPrimeIndIRAP")
            Me.dcCostiServiziIndIRAP = MyBase.Columns("CostiServiziIndIRAP")
            Me.dcCosBeniTerziIndIRAP = MyBase.Columns("CosBeniTerziIndIRAP")
            Me.dcAmmImmImmIndIRAP = MyBase.Columns("AmmImmImmIndIRAP")
            Me.dcAmmImmMatIndIRAP = MyBase.Columns("AmmImmMatIndIRAP")
            Me.dcVarMatPriIndIRAP = MyBase.Columns("VarMatPriIndIRAP")
            Me.dcOneriDivGestIRAP = MyBase.Columns("OneriDivGestIRAP")
            Me.dcIntPOnIRAP = MyBase.Columns("IntPOnIRAP")
            Me.dcTotCompNeg = MyBase.Columns("TotCompNeg")
            Me.dcCostiart11c1lB = MyBase.Columns("Costiart11c1lB")
            Me.dcQuotaIntLeas = MyBase.Columns("QuotaIntLeas")
            Me.dcSvalPerdCrediti = MyBase.Columns("SvalPerdCrediti")
            Me.dcICI = MyBase.Columns("ICI")
            Me.dcAmmIndMarAvv = MyBase.Columns("AmmIndMarAvv")
            Me.dcInteressiPassInd = MyBase.Columns("InteressiPassInd")
            Me.dcVarAumIASIFRSc1 = MyBase.Columns("VarAumIASIFRSc1")
            Me.dcVarAumIASIFRS = MyBase.Columns("VarAumIASIFRS")
            Me.dcNumGGItaVarAum1 = MyBase.Columns("NumGGItaVarAum1")
            Me.dcNumGGItaVarAum2 = MyBase.Columns("NumGGItaVarAum2")
            Me.dcNumGGItaVarAum3 = MyBase.Columns("NumGGItaVarAum3")
            Me.dcNumGGEstVarAum1 = MyBase.Columns("NumGGEstVarAum1")
            Me.dcNumGGEstVarAum2 = MyBase.Columns("NumGGEstVarAum2")
            Me.dcNumGGEstVarAum3 = MyBase.Columns("NumGGEstVarAum3")
            Me.dcSpeTrasCorrVarAum1 = MyBase.Columns("SpeTrasCorrVarAum1")
            Me.dcSpeTrasCorrVarAum2 = MyBase.Columns("SpeTrasCorrVarAum2")
            Me.dcSpeTrasCorrVarAum3 = MyBase.Columns("SpeTrasCorrVarAum3")
            Me.dcTotCostiTrasVarAum1 = MyBase.Columns("TotCostiTrasVarAum1")
            Me.dcTotCostiTrasVarAum2 = MyBase.Columns("TotCostiTrasVarAum2")
            Me.dcTotCostiTrasVarAum3 = MyBase.Columns("TotCostiTrasVarAum3")
            Me.dcDedTrasferteVarAum1 = MyBase.Columns("DedTrasferteVarAum1")
            Me.dcDedTrasferteVarAum2 = MyBase.Columns("DedTrasferteVarAum2")
            Me.dcDedTrasferteVarAum3 = MyBase.Columns("DedTrasferteVarAum3")
            Me.dcDed99AumAutot = MyBase.Columns("Ded99AumAutot")
            Me.dcDed99AumDiv = MyBase.Columns("Ded99AumDiv")
            Me.dcCod1AltVarAum = MyBase.Columns("Cod1AltVarAum")
            Me.dcImp1AltVarAum = MyBase.Columns("Imp1AltVarAum")
            Me.dcCod2AltVarAum = MyBase.Columns("Cod2AltVarAum")
            Me.dcAltVarAumISA = MyBase.Columns("AltVarAumISA")
            Me.dcCod3AltVarAum = MyBase.Columns("Cod3AltVarAum")
            Me.dcAltVarAumAdStudi = MyBase.Columns("AltVarAumAdStudi")
            Me.dcCod4AltVarAum = MyBase.Columns("Cod4AltVarAum")
            Me.dcImp4AltVarAum = MyBase.Columns("Imp4AltVarAum")
            Me.dcCod5AltVarAum = MyBase.Columns("Cod5AltVarAum")
            Me.dcImp5AltVarAum = MyBase.Columns("Imp5AltVarAum")
            Me.dcCod6AltVarAum = MyBase.Columns("Cod6AltVarAum")
            Me.dcImp6AltVarAum = MyBase.Columns("Imp6AltVarAum")
            Me.dcCod11AltVarAum = MyBase.Columns("Cod11AltVarAum")
            Me.dcImp11AltVarAum = MyBase.Columns("Imp11AltVarAum")
            Me.dcCod14AltVarAum = MyBase.Columns("Cod14AltVarAum")
            Me.dcImp14AltVarAum = MyBase.Columns("Imp14AltVarAum")
            Me.dcCod99AltVarAum = MyBase.Columns("Cod99AltVarAum")
            Me.dcAltVarAumDivSucc = MyBase.Columns("AltVarAumDivSucc")
            Me.dcAltVarAum = MyBase.Columns("AltVarAum")
            Me.dcTotVarAumento = MyBase.Columns("TotVarAumento")
            Me.dcAmmMarchiAvv = MyBase.Columns("AmmMarchiAvv")
            Me.dcUtilFndRiscOnDed = MyBase.Columns("UtilFndRiscOnDed")
            Me.dcVarDimIASIFRSc1 = MyBase.Columns("VarDimIASIFRSc1")
            Me.dcVarDimIASIFRS = MyBase.Columns("VarDimIASIFRS")
            Me.dcNumGGItaVarDim1 = MyBase.Columns("NumGGItaVarDim1")
            Me.dcNumGGItaVarDim2 = MyBase.Columns("NumGGItaVarDim2")
            Me.dcNumGGItaVarDim3 = MyBase.Columns("NumGGItaVarDim3")
            Me.dcNumGGEstVarDim1 = MyBase.Columns("NumGGEstVarDim1")
            Me.dcNumGGEstVarDim2 = MyBase.Columns("NumGGEstVarDim2")
            Me.dcNumGGEstVarDim3 = MyBase.Columns("NumGGEstVarDim3")
            Me.dcSpeTrasCorrVarDim1 = MyBase.Columns("SpeTrasCorrVarDim1")
            Me.dcSpeTrasCorrVarDim2 = MyBase.Columns("SpeTrasCorrVarDim2")
            Me.dcSpeTrasCorrVarDim3 = MyBase.Columns("SpeTrasCorrVarDim3")
            Me.dcTotCostiTrasVarDim1 = MyBase.Columns("TotCostiTrasVarDim1")
            Me.dcTotCostiTrasVarDim2 = MyBase.Columns("TotCostiTrasVarDim2")
            Me.dcTotCostiTrasVarDim3 = MyBase.Columns("TotCostiTrasVarDim3")
            Me.dcDedTrasferteVarDim1 = MyBase.Columns("DedTrasferteVarDim1")
            Me.dcDedTrasferteVarDim2 = MyBase.Columns("DedTrasferteVarDim2")
            Me.dcDedTrasferteVarDim3 = MyBase.Columns("DedTrasferteVarDim3")
            Me.dcCod2AltVarDim = MyBase.Columns("Cod2AltVarDim")
            Me.dcImp2AltVarDim = MyBase.Columns("Imp2AltVarDim")
            Me.dcCod3AltVarDim = MyBase.Columns("Cod3AltVarDim")
            Me.dcImp3AltVarDim = MyBase.Columns("Imp3AltVarDim")
            Me.dcCod4AltVarDim = MyBase.Columns("Cod4AltVarDim")
            Me.dcImp4AltVarDim = MyBase.Columns("Imp4AltVarDim")
            Me.dcCod5AltVarDim = MyBase.Columns("Cod5AltVarDim")
            Me.dcFlagImp5VarDim = MyBase.Columns("FlagImp5VarDim")
            Me.dcImp5AltVarDim = MyBase.Columns("Imp5AltVarDim")
            Me.dcCod6AltVarDim = MyBase.Columns("Cod6AltVarDim")
            Me.dcImp6AltVarDim = MyBase.Columns("Imp6AltVarDim")
            Me.dcCod7AltVarDim = MyBase.Columns("Cod7AltVarDim")
            Me.dcImp7AltVarDim = MyBase.Columns("Imp7AltVarDim")
            Me.dcCod8AltVarDim = MyBase.Columns("Cod8AltVarDim")
            Me.dcImp8AltVarDim = MyBase.Columns("Imp8AltVarDim")
            Me.dcCod9AltVarDim = MyBase.Columns("Cod9AltVarDim")
            Me.dcImp9AltVarDim = MyBase.Columns("Imp9AltVarDim")
            Me.dcCod10AltVarDim = MyBase.Columns("Cod10AltVarDim")
            Me.dcImp10AltVarDim = MyBase.Columns("Imp10AltVarDim")
            Me.dcCod12AltVarDim = MyBase.Columns("Cod12AltVarDim")
            Me.dcImp12AltVarDim = MyBase.Columns("Imp12AltVarDim")
            Me.dcCod13AltVarDim = MyBase.Columns("Cod13AltVarDim")
            Me.dcImp13AltVarDim = MyBase.Columns("Imp13AltVarDim")
            Me.dcCod15AltVarDim = MyBase.Columns("Cod15AltVarDim")
            Me.dcImp15AltVarDim = MyBase.Columns("Imp15AltVarDim")
            Me.dcCod16AltVarDim = MyBase.Columns("Cod16AltVarDim")
            Me.dcImp16AltVarDim = MyBase.Columns("Imp16AltVarDim")
            Me.dcCod19AltVarDim = MyBase.Columns("Cod19AltVarDim")
            Me.dcImp19AltVarDim = MyBase.Columns("Imp19AltVarDim")
            Me.dcCod99AltVarDim = MyBase.Columns("Cod99AltVarDim")
            Me.dcVarDivSucc = MyBase.Columns("VarDivSucc")
            Me.dcAltVarDim = MyBase.Columns("AltVarDim")
            Me.dcTotVarDim = MyBase.Columns("TotVarDim")
            Me.dcValprodVar = MyBase.Columns("ValprodVar")
            Me.dcReddimpDetforf = MyBase.Columns("ReddimpDetforf")
            Me.dcRetCompAltSomme = MyBase.Columns("RetCompAltSomme")
            Me.dcIntPassivi = MyBase.Columns("IntPassivi")
            Me.dcValprodForf = MyBase.Columns("ValprodForf")
            Me.dcCorrAgrM1 = MyBase.Columns("CorrAgrM1")
            Me.dcAcqxProdM1 = MyBase.Columns("AcqxProdM1")
            Me.dcValProdAgrM1 = MyBase.Columns("ValProdAgrM1")
            Me.dcCorrAgrM2 = MyBase.Columns("CorrAgrM2")
            Me.dcAcqxProdM2 = MyBase.Columns("AcqxProdM2")
            Me.dcValProdAgrM2 = MyBase.Columns("ValProdAgrM2")
            Me.dcCompProfArtc1 = MyBase.Columns("CompProfArtc1")
            Me.dcRettCompensi = MyBase.Columns("RettCompensi")
            Me.dcCompProfArtc2 = MyBase.Columns("CompProfArtc2")
            Me.dcCostiAttEsRE = MyBase.Columns("CostiAttEsRE")
            Me.dcCostiAttEsRettc1 = MyBase.Columns("CostiAttEsRettc1")
            Me.dcCostiAttEs = MyBase.Columns("CostiAttEs")
            Me.dcValProdArti = MyBase.Columns("ValProdArti")
            Me.dcValProdS1C1 = MyBase.Columns("ValProdS1C1")
            Me.dcValProdS1C2 = MyBase.Columns("ValProdS1C2")
            Me.dcValProdS1C3 = MyBase.Columns("ValProdS1C3")
            Me.dcValProdS2C1 = MyBase.Columns("ValProdS2C1")
            Me.dcValProdS2C2 = MyBase.Columns("ValProdS2C2")
            Me.dcValProdS2C3 = MyBase.Columns("ValProdS2C3")
            Me.dcValProdS3C1 = MyBase.Columns("ValProdS3C1")
            Me.dcValProdS3C2 = MyBase.Columns("ValProdS3C2")
            Me.dcValProdS3C3 = MyBase.Columns("ValProdS3C3")
            Me.dcValProdS4C1 = MyBase.Columns("ValProdS4C1")
            Me.dcValProdS4C2 = MyBase.Columns("ValProdS4C2")
            Me.dcValProdS4C3 = MyBase.Columns("ValProdS4C3")
            Me.dcValProdS4MIIC1 = MyBase.Columns("ValProdS4MIIC1")
            Me.dcValProdS4MIIC2 = MyBase.Columns("ValProdS4MIIC2")
            Me.dcValProdS4MIIC3 = MyBase.Columns("ValProdS4MIIC3")
            Me.dcValProdS5C1 = MyBase.Columns("ValProdS5C1")
            Me.dcValProdS5C2 = MyBase.Columns("ValProdS5C2")
            Me.dcValProdS5C3 = MyBase.Columns("ValProdS5C3")
            Me.dcTotValProdNetc_3 = MyBase.Columns("TotValProdNetc_3")
            Me.dcDedArt11C1LettA = MyBase.Columns("DedArt11C1LettA")
            Me.dcDedArt11c_4Bis = MyBase.Columns("DedArt11c_4Bis")
            Me.dcDedCosResPersDip = MyBase.Columns("DedCosResPersDip")
            Me.dcDeduzRicercatori = MyBase.Columns("DeduzRicercatori")
            Me.dcDedContrCons = MyBase.Columns("DedContrCons")
            Me.dcFlagIC66IS5 = MyBase.Columns("FlagIC66IS5")
            Me.dcGiorniIC66IS5 = MyBase.Columns("GiorniIC66IS5")
            Me.dcUltDeduzione = MyBase.Columns("UltDeduzione")
            Me.dcUltDedEsclGEIE = MyBase.Columns("UltDedEsclGEIE")
            Me.dcValoreProdNetta = MyBase.Columns("ValoreProdNetta")
            Me.dcValProdNettaPrec = MyBase.Columns("ValProdNettaPrec")
            Me.dcValProdNettaCorr = MyBase.Columns("ValProdNettaCorr")
            Me.dcCostiPrecBis = MyBase.Columns("CostiPrecBis")
            Me.dcCostiLavAssPrec = MyBase.Columns("CostiLavAssPrec")
            Me.dcDedSpettPrec1 = MyBase.Columns("DedSpettPrec1")
            Me.dcDedSpettCorr1 = MyBase.Columns("DedSpettCorr1")
            Me.dcDedSpettPrec6 = MyBase.Columns("DedSpettPrec6")
            Me.dcDedSpettCorr6 = MyBase.Columns("DedSpettCorr6")
            Me.dcDedSpettPrec8 = MyBase.Columns("DedSpettPrec8")
            Me.dcDedSpettCorr8 = MyBase.Columns("DedSpettCorr8")
            Me.dcDedSpettPrec7 = MyBase.Columns("DedSpettPrec7")
            Me.dcDedSpettCorr7 = MyBase.Columns("DedSpettCorr7")
            Me.dcCostiLavAssPrecBis = MyBase.Columns("CostiLavAssPrecBis")
            Me.dcCostiLavAssCorrBis = MyBase.Columns("CostiLavAssCorrBis")
            Me.dcOneriFinPrecBis = MyBase.Columns("OneriFinPrecBis")
            Me.dcOneriFinPrec = MyBase.Columns("OneriFinPrec")
            Me.dcQuoCostEsPrec = MyBase.Columns("QuoCostEsPrec")
            Me.dcQuoCostEsCorr = MyBase.Columns("QuoCostEsCorr")
            Me.dcIRAPDovCorr = MyBase.Columns("IRAPDovCorr")
            Me.dcAccVerLordo_Flag = MyBase.Columns("AccVerLordo_Flag")
            Me.dcAccVerLordo = MyBase.Columns("AccVerLordo")
            Me.dcDovutoIrapIRPrec = MyBase.Columns("DovutoIrapIRPrec")
            Me.dcSaldoIrapPrec = MyBase.Columns("SaldoIrapPrec")
            Me.dcSalIRAPRavv = MyBase.Columns("SalIRAPRavv")
            Me.dcAccVerRavv = MyBase.Columns("AccVerRavv")
            Me.dcOpzDedIRAP = MyBase.Columns("OpzDedIRAP")
            Me.dcDedCod12 = MyBase.Columns("DedCod12")
            Me.dcDedCod33 = MyBase.Columns("DedCod33")
            Me.dcRipContrAssi = MyBase.Columns("RipContrAssi")
            Me.dcIS1c2 = MyBase.Columns("IS1c2")
            Me.dcIS4DiCuiAdd = MyBase.Columns("IS4DiCuiAdd")
            Me.dcIS4c3 = MyBase.Columns("IS4c3")
            Me.dcIS5Posit = MyBase.Columns("IS5Posit")
            Me.dcIS5c2 = MyBase.Columns("IS5c2")
            Me.dcLavStag = MyBase.Columns("LavStag")
            Me.dcDedCosRes = MyBase.Columns("DedCosRes")
            Me.dcIS8 = MyBase.Columns("IS8")
            Me.dcIS9 = MyBase.Columns("IS9")
            Me.dcIS10 = MyBase.Columns("IS10")
            Me.dcISIICasPar = MyBase.Columns("ISIICasPar")
            Me.dcIS11c1 = MyBase.Columns("IS11c1")
            Me.dcIS11c2 = MyBase.Columns("IS11c2")
            Me.dcIS16 = MyBase.Columns("IS16")
            Me.dcIS17DaContab = MyBase.Columns("IS17DaContab")
            Me.dcIS17 = MyBase.Columns("IS17")
            Me.dcIS18DaContab = MyBase.Columns("IS18DaContab")
            Me.dcIS18 = MyBase.Columns("IS18")
            Me.dcIS19calc = MyBase.Columns("IS19calc")
            Me.dcIS19 = MyBase.Columns("IS19")
            Me.dcFlagEsonero = MyBase.Columns("FlagEsonero")
            Me.dcEsonero = MyBase.Columns("Esonero")
            Me.dcIS20 = MyBase.Columns("IS20")
            Me.dcIS29 = MyBase.Columns("IS29")
            Me.dcIS30 = MyBase.Columns("IS30")
            Me.dcIS31 = MyBase.Columns("IS31")
            Me.dcAltRegImposta = MyBase.Columns("AltRegImposta")
            Me.dcAltRegTotImpo = MyBase.Columns("AltRegTotImpo")
            Me.dcAltRegAccoRid = MyBase.Columns("AltRegAccoRid")
            Me.dcIS33Opzione = MyBase.Columns("IS33Opzione")
            Me.dcIS33Revoca = MyBase.Columns("IS33Revoca")
            Me.dcOpzIrapBil = MyBase.Columns("OpzIrapBil")
            Me.dcFlagOpzArt5bis = MyBase.Columns("FlagOpzArt5bis")
            Me.dcFlagIS35 = MyBase.Columns("FlagIS35")
            Me.dcIS35Sez1 = MyBase.Columns("IS35Sez1")
            Me.dcIS35Cod1 = MyBase.Columns("IS35Cod1")
            Me.dcIS35Sez2 = MyBase.Columns("IS35Sez2")
            Me.dcIS35Cod2 = MyBase.Columns("IS35Cod2")
            Me.dcIS35Sez3 = MyBase.Columns("IS35Sez3")
            Me.dcIS35Cod3 = MyBase.Columns("IS35Cod3")
            Me.dcIS35Sez4 = MyBase.Columns("IS35Sez4")
            Me.dcIS35Cod4 = MyBase.Columns("IS35Cod4")
            Me.dcIS35Sez5 = MyBase.Columns("IS35Sez5")
            Me.dcIS35Cod5 = MyBase.Columns("IS35Cod5")
            Me.dcIS38Tot = MyBase.Columns("IS38Tot")
            Me.dcQuotaGeieIS = MyBase.Columns("QuotaGeieIS")
            Me.dcUltDedGEIEIS = MyBase.Columns("UltDedGEIEIS")
            Me.dcTotAgAccZFU = MyBase.Columns("TotAgAccZFU")
            Me.dcTotAgevZFU = MyBase.Columns("TotAgevZFU")
            Me.dcRipFromRS37 = MyBase.Columns("RipFromRS37")
            Me.dcCreAceIV = MyBase.Columns("CreAceIV")
            Me.dcCreAceIII = MyBase.Columns("CreAceIII")
            Me.dcCreAceII = MyBase.Columns("CreAceII")
            Me.dcCreAceI = MyBase.Columns("CreAceI")
            Me.dcCreAceCorr = MyBase.Columns("CreAceCorr")
            Me.dcCreResIVPeriodo = MyBase.Columns("CreResIVPeriodo")
            Me.dcCreResIIIPeriodo = MyBase.Columns("CreResIIIPeriodo")
            Me.dcCreResIIPeriodo = MyBase.Columns("CreResIIPeriodo")
            Me.dcCreResIPeriodo = MyBase.Columns("CreResIPeriodo")
            Me.dcCreResIV = MyBase.Columns("CreResIV")
            Me.dcCreResIII = MyBase.Columns("CreResIII")
            Me.dcCreResII = MyBase.Columns("CreResII")
            Me.dcResPrecDichIS = MyBase.Columns("ResPrecDichIS")
            Me.dcResPresDichIS = MyBase.Columns("ResPresDichIS")
            Me.dcCreResUti = MyBase.Columns("CreResUti")
            Me.dcCreResDaRip = MyBase.Columns("CreResDaRip")
            Me.dcSezPerDeduz = MyBase.Columns("SezPerDeduz")
            Me.dcRecDedExtNeg = MyBase.Columns("RecDedExtNeg")
            Me.dcValProdEsclPat = MyBase.Columns("ValProdEsclPat")
            Me.dcValProdEsclDoc = MyBase.Columns("ValProdEsclDoc")
            Me.dcPlusvEsclPat = MyBase.Columns("PlusvEsclPat")
            Me.dcPlusvEsclDoc = MyBase.Columns("PlusvEsclDoc")
            Me.dcPatentAgevPrec = MyBase.Columns("PatentAgevPrec")
            Me.dcPatentRecTass = MyBase.Columns("PatentRecTass")
            Me.dcEccPrDichCre190 = MyBase.Columns("EccPrDichCre190")
            Me.dcCompF24Cre190 = MyBase.Columns("CompF24Cre190")
            Me.dcCredUtilCompCre190 = MyBase.Columns("CredUtilCompCre190")
            Me.dcCreConsCre190 = MyBase.Columns("CreConsCre190")
            Me.dcErroriContInte = MyBase.Columns("ErroriContInte")
            Me.dcMaggiorCredito = MyBase.Columns("MaggiorCredito")
            Me.dcTipoAiuto = MyBase.Columns("TipoAiuto")
            Me.dcQuadro = MyBase.Columns("Quadro")
            Me.dcTipoNorma = MyBase.Columns("TipoNorma")
            Me.dcAnno = MyBase.Columns("Anno")
            Me.dcCodRegBase = MyBase.Columns("CodRegBase")
            Me.dcNumero = MyBase.Columns("Numero")
            Me.dcArticolo = MyBase.Columns("Articolo")
            Me.dcEstensione = MyBase.Columns("Estensione")
            Me.dcComma_Num = MyBase.Columns("Comma_Num")
            Me.dcComma_Est = MyBase.Columns("Comma_Est")
            Me.dcComma_Let = MyBase.Columns("Comma_Let")
            Me.dcCodCar = MyBase.Columns("CodCar")
            Me.dcCodForGiu = MyBase.Columns("CodForGiu")
            Me.dcDimImpresa = MyBase.Columns("DimImpresa")
            Me.dcCodAtt = MyBase.Columns("CodAtt")
            Me.dcSettore = MyBase.Columns("Settore")
            Me.dcTipoSIEG = MyBase.Columns("TipoSIEG")
            Me.dcImporto = MyBase.Columns("Importo")
            Me.dcNumModIS201 = MyBase.Columns("NumModIS201")
            Me.dcDataIni = MyBase.Columns("DataIni")
            Me.dcDataFin = MyBase.Columns("DataFin")
            Me.dcCodRegProg = MyBase.Columns("CodRegProg")
            Me.dcCodCom = MyBase.Columns("CodCom")
            Me.dcTipologiaCosti = MyBase.Columns("TipologiaCosti")
            Me.dcCostiAgev = MyBase.Columns("CostiAgev")
            Me.dcIntAiuto = MyBase.Columns("IntAiuto")
            Me.dcImpAiutoSpet = MyBase.Columns("ImpAiutoSpet")
            Me.dcTotImpSpetUlt = MyBase.Columns("TotImpSpetUlt")
            Me.dcAssImpUnica = MyBase.Columns("AssImpUnica")
            Me.dcParIva1 = MyBase.Columns("ParIva1")
            Me.dcParIva2 = MyBase.Columns("ParIva2")
            Me.dcParIva3 = MyBase.Columns("ParIva3")
            Me.dcParIva4 = MyBase.Columns("ParIva4")
            Me.dcParIva5 = MyBase.Columns("ParIva5")
            Me.dcParIva6 = MyBase.Columns("ParIva6")
            Me.dcNumModIS202 = MyBase.Columns("NumModIS202")
            Me.dcAliCampione = MyBase.Columns("AliCampione")
            Me.dcImpCampione = MyBase.Columns("ImpCampione")
            Me.dcImpCampioneUlt = MyBase.Columns("ImpCampioneUlt")
            Me.dcTotAbbattimento = MyBase.Columns("TotAbbattimento")
            Me.dcTotImpCampione = MyBase.Columns("TotImpCampione")
            Me.dcNumModIS210 = MyBase.Columns("NumModIS210")
            Me.dcNumRighi1UltIS210 = MyBase.Columns("NumRighi1UltIS210")
            Me.dcNumModIS211 = MyBase.Columns("NumModIS211")
            Me.dcCodAliCampione = MyBase.Columns("CodAliCampione")
            Me.dcProdEuroCampione = MyBase.Columns("ProdEuroCampione")
            Me.dcProdFranchiCampione = MyBase.Columns("ProdFranchiCampione")
            Me.dcCredResAnnoPrec = MyBase.Columns("CredResAnnoPrec")
            Me.dcCredImpAllogSoc = MyBase.Columns("CredImpAllogSoc")
            Me.dcCredRipAllogSoc = MyBase.Columns("CredRipAllogSoc")
            Me.dcNumModIS231 = MyBase.Columns("NumModIS231")
            Me.dcAmmCompVerCOVID = MyBase.Columns("AmmCompVerCOVID")
            Me.dcNumRifTransf = MyBase.Columns("NumRifTransf")
            Me.dcNumRighi1UltIS211 = MyBase.Columns("NumRighi1UltIS211")
            Me.dcRipEuroCampione = MyBase.Columns("RipEuroCampione")
            Me.dcRipFranchiCampione = MyBase.Columns("RipFranchiCampione")
            Me.dcIR20 = MyBase.Columns("IR20")
            Me.dcIR21 = MyBase.Columns("IR21")
            Me.dcCreAceIR = MyBase.Columns("CreAceIR")
            Me.dcCreAceIRRes = MyBase.Columns("CreAceIRRes")
            Me.dcIR22c2 = MyBase.Columns("IR22c2")
            Me.dcIR22c3 = MyBase.Columns("IR22c3")
            Me.dcIR23 = MyBase.Columns("IR23")
            Me.dcIR23Mod = MyBase.Columns("IR23Mod")
            Me.dcIR24 = MyBase.Columns("IR24")
            Me.dcDiffZFU = MyBase.Columns("DiffZFU")
            Me.dcIAccDovIR = MyBase.Columns("IAccDovIR")
            Me.dcIAccVerIR = MyBase.Columns("IAccVerIR")
            Me.dcIIAccDovIR = MyBase.Columns("IIAccDovIR")
            Me.dcIIAccVerIR = MyBase.Columns("IIAccVerIR")
            Me.dcCreRivAttiRec = MyBase.Columns("CreRivAttiRec")
            Me.dcIR25VersF24 = MyBase.Columns("IR25VersF24")
            Me.dcCodReg = MyBase.Columns("CodReg")
            Me.dcDesReg_Irap = MyBase.Columns("DesReg_Irap")
            Me.dcIrapDaVers = MyBase.Columns("IrapDaVers")
            Me.dcIR26 = MyBase.Columns("IR26")
            Me.dcIR27 = MyBase.Columns("IR27")
            Me.dcIR28Man = MyBase.Columns("IR28Man")
            Me.dcEccZFU = MyBase.Columns("EccZFU")
            Me.dcIR28c3 = MyBase.Columns("IR28c3")
            Me.dcIR29 = MyBase.Columns("IR29")
            Me.dcIR30 = MyBase.Columns("IR30")
            Me.dcUtiCreIrap = MyBase.Columns("UtiCreIrap")
            Me.dcModCompInt = MyBase.Columns("ModCompInt")
            Me.dcTotValProd_Rid = MyBase.Columns("TotValProd_Rid")
            Me.dcDedart11c1letta_Rid = MyBase.Columns("Dedart11c1letta_Rid")
            Me.dcDedart11c1aIC67_Rid = MyBase.Columns("Dedart11c1aIC67_Rid")
            Me.dcDedCosPersDip_Rid = MyBase.Columns("DedCosPersDip_Rid")
            Me.dcDedRicercatori_Rid = MyBase.Columns("DedRicercatori_Rid")
            Me.dcDedContrCons_Rid = MyBase.Columns("DedContrCons_Rid")
            Me.dcUlterioreDed_Rid = MyBase.Columns("UlterioreDed_Rid")
            Me.dcUltDedGEIE_Rid = MyBase.Columns("UltDedGEIE_Rid")
            Me.dcValProdNet_Rid = MyBase.Columns("ValProdNet_Rid")
            Me.dcEsonero_Rid = MyBase.Columns("Esonero_Rid")
            Me.dcReddMin_Rid = MyBase.Columns("ReddMin_Rid")
            Me.dcRetrSomme_Cont_Rid = MyBase.Columns("RetrSomme_Cont_Rid")
            Me.dcRetrSomme_Rid = MyBase.Columns("RetrSomme_Rid")
            Me.dcIntPass_Cont_Rid = MyBase.Columns("IntPass_Cont_Rid")
            Me.dcIntPass_Rid = MyBase.Columns("IntPass_Rid")
            Me.dcDeduzioni_Rid = MyBase.Columns("Deduzioni_Rid")
            Me.dcValProd_Rid = MyBase.Columns("ValProd_Rid")
            Me.dcTotImpRid_Rid = MyBase.Columns("TotImpRid_Rid")
            Me.dcTotValProdNetc_3_P = MyBase.Columns("TotValProdNetc_3_P")
            Me.dcDedArt11C1LettA_P = MyBase.Columns("DedArt11C1LettA_P")
            Me.dcDedArt11c_4Bis_P = MyBase.Columns("DedArt11c_4Bis_P")
            Me.dcDedIncOcc_P = MyBase.Columns("DedIncOcc_P")
            Me.dcDedCosResPersDip_P = MyBase.Columns("DedCosResPersDip_P")
            Me.dcDeduzRicercatori_P = MyBase.Columns("DeduzRicercatori_P")
            Me.dcDedContrCons_P = MyBase.Columns("DedContrCons_P")
            Me.dcUltDedEsclGEIE_P = MyBase.Columns("UltDedEsclGEIE_P")
            Me.dcValoreProdNetta_P = MyBase.Columns("ValoreProdNetta_P")
            Me.dcIR21_P = MyBase.Columns("IR21_P")
            Me.dcIR22c3_P = MyBase.Columns("IR22c3_P")
            Me.dcIR23Mod_P = MyBase.Columns("IR23Mod_P")
            Me.dcIR24_P = MyBase.Columns("IR24_P")
            Me.dcIR25VersF24_P = MyBase.Columns("IR25VersF24_P")
            Me.dcIR26_P = MyBase.Columns("IR26_P")
            Me.dcIR27_P = MyBase.Columns("IR27_P")
            Me.dcCostiServizi2Cont = MyBase.Columns("CostiServizi2Cont")
            Me.dcCostiServiziAum = MyBase.Columns("CostiServiziAum")
            Me.dcCostiServizi2Aum = MyBase.Columns("CostiServizi2Aum")
            Me.dcCostiServiziDim = MyBase.Columns("CostiServiziDim")
            Me.dcCostiServizi3Dim = MyBase.Columns("CostiServizi3Dim")
            Me.dcCostservRfRg = MyBase.Columns("CostservRfRg")
            Me.dcAmmoImmCon = MyBase.Columns("AmmoImmCon")
            Me.dcAmmoImmAltreAum = MyBase.Columns("AmmoImmAltreAum")
            Me.dcAmmoImmAltreDim = MyBase.Columns("AmmoImmAltreDim")
            Me.dcAmmoImmRFDim = MyBase.Columns("AmmoImmRFDim")
            Me.dcContrErLegge2Cont = MyBase.Columns("ContrErLegge2Cont")
            Me.dcContrErLeggeAum = MyBase.Columns("ContrErLeggeAum")
            Me.dcContrErLegge2Aum = MyBase.Columns("ContrErLegge2Aum")
            Me.dcContrErLegge2Dim = MyBase.Columns("ContrErLegge2Dim")
            Me.dcAmmoMatCon = MyBase.Columns("AmmoMatCon")
            Me.dcAmmoMatAltreAum = MyBase.Columns("AmmoMatAltreAum")
            Me.dcAmmoMatAltreDim = MyBase.Columns("AmmoMatAltreDim")
            Me.dcAmmoMatRFDim = MyBase.Columns("AmmoMatRFDim")
            Me.dcNumRighiProg = MyBase.Columns("NumRighiProg")
            Me.dcNumRighiUlt = MyBase.Columns("NumRighiUlt")
            Me.dcNumRighi1UltUnica = MyBase.Columns("NumRighi1UltUnica")
            Me.dcNumRighi1UltCItalia = MyBase.Columns("NumRighi1UltCItalia")
            Me.dcCodAiuto = MyBase.Columns("CodAiuto")
            Me.dcAmmCompCOVID_RIP231 = MyBase.Columns("AmmCompCOVID_RIP231")
            Me.dcDeduzioni_Rid_Flag = MyBase.Columns("Deduzioni_Rid_Flag")
            Me.dcNumModIS240 = MyBase.Columns("NumModIS240")
            Me.dcNumRighiMeccFront = MyBase.Columns("NumRighiMeccFront")
            Me.dcCod11AltVarDim = MyBase.Columns("Cod11AltVarDim")
            Me.dcImp11AltVarDim = MyBase.Columns("Imp11AltVarDim")
            Me.dcDedReddAttEstero = MyBase.Columns("DedReddAttEstero")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
    End Class
    
End Class

Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_040 As _750_040DataTable
        
        Public Property TotCostiTrasIRAP2() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.TotCostiTrasIRAP2Column), Me.dt750_040.TotCostiTrasIRAP2Column.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.TotCostiTrasIRAP2Column), value, Me.dt750_040.TotCostiTrasIRAP2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotCostiTrasIRAP2(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.TotCostiTrasIRAP2Column), Me.dt750_040.TotCostiTrasIRAP2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotCostiTrasIRAP3() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.TotCostiTrasIRAP3Column), Me.dt750_040.TotCostiTrasIRAP3Column.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.TotCostiTrasIRAP3Column), value, Me.dt750_040.TotCostiTrasIRAP3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotCostiTrasIRAP3(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.TotCostiTrasIRAP3Column), Me.dt750_040.TotCostiTrasIRAP3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DedTrasferteIRAP1() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DedTrasferteIRAP1Column), Me.dt750_040.DedTrasferteIRAP1Column.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.DedTrasferteIRAP1Column), value, Me.dt750_040.DedTrasferteIRAP1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DedTrasferteIRAP1(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DedTrasferteIRAP1Column), Me.dt750_040.DedTrasferteIRAP1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DedTrasferteIRAP2() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DedTrasferteIRAP2Column), Me.dt750_040.DedTrasferteIRAP2Column.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.DedTrasferteIRAP2Column), value, Me.dt750_040.DedTrasferteIRAP2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DedTrasferteIRAP2(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DedTrasferteIRAP2Column), Me.dt750_040.DedTrasferteIRAP2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DedTrasferteIRAP3() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DedTrasferteIRAP3Column), Me.dt750_040.DedTrasferteIRAP3Column.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.DedTrasferteIRAP3Column), value, Me.dt750_040.DedTrasferteIRAP3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DedTrasferteIRAP3(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DedTrasferteIRAP3Column), Me.dt750_040.DedTrasferteIRAP3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CostiServIRAP() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.CostiServIRAPColumn), Me.dt750_040.CostiServIRAPColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.CostiServIRAPColumn), value, Me.dt750_040.CostiServIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CostiServIRAP(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.CostiServIRAPColumn), Me.dt750_040.CostiServIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AmmStruMatIRAP() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.AmmStruMatIRAPColumn), Me.dt750_040.AmmStruMatIRAPColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.AmmStruMatIRAPColumn), value, Me.dt750_040.AmmStruMatIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AmmStruMatIRAP(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.AmmStruMatIRAPColumn), Me.dt750_040.AmmStruMatIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AmmStruImmIRAP() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.AmmStruImmIRAPColumn), Me.dt750_040.AmmStruImmIRAPColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.AmmStruImmIRAPColumn), value, Me.dt750_040.AmmStruImmIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AmmStruImmIRAP(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.AmmStruImmIRAPColumn), Me.dt750_040.AmmStruImmIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CanLocBeniStruIRAP() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.CanLocBeniStruIRAPColumn), Me.dt750_040.CanLocBeniStruIRAPColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.CanLocBeniStruIRAPColumn), value, Me.dt750_040.CanLocBeniStruIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CanLocBeniStruIRAP(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.CanLocBeniStruIRAPColumn), Me.dt750_040.CanLocBeniStruIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DetasSism() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DetasSismColumn), Me.dt750_040.DetasSismColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.DetasSismColumn), value, Me.dt750_040.DetasSismColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DetasSism(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DetasSismColumn), Me.dt750_040.DetasSismColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DetasCOVID() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DetasCOVIDColumn), Me.dt750_040.DetasCOVIDColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.DetasCOVIDColumn), value, Me.dt750_040.DetasCOVIDColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DetasCOVID(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DetasCOVIDColumn), Me.dt750_040.DetasCOVIDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotCompNegIRAP() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.TotCompNegIRAPColumn), Me.dt750_040.TotCompNegIRAPColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.TotCompNegIRAPColumn), value, Me.dt750_040.TotCompNegIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotCompNegIRAP(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.TotCompNegIRAPColumn), Me.dt750_040.TotCompNegIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuoValProdAgri() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.QuoValProdAgriColumn), Me.dt750_040.QuoValProdAgriColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.QuoValProdAgriColumn), value, Me.dt750_040.QuoValProdAgriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuoValProdAgri(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.QuoValProdAgriColumn), Me.dt750_040.QuoValProdAgriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Valoreprod() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.ValoreprodColumn), Me.dt750_040.ValoreprodColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.ValoreprodColumn), value, Me.dt750_040.ValoreprodColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Valoreprod(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.ValoreprodColumn), Me.dt750_040.ValoreprodColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DisattivaRip() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.DisattivaRipColumn), Me.dt750_040.DisattivaRipColumn.ColumnName)
            End Get
            Set
                SetField(Of String)(Me(Me.dt750_040.DisattivaRipColumn), value, Me.dt750_040.DisattivaRipColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagNoRe() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.FlagNoReColumn), Me.dt750_040.FlagNoReColumn.ColumnName)
            End Get
            Set
                SetField(Of String)(Me(Me.dt750_040.FlagNoReColumn), value, Me.dt750_040.FlagNoReColumn.ColumnName)
            End Set
        End Property
        
        Public Property NoPresenta() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.NoPresentaColumn), Me.dt750_040.NoPresentaColumn.ColumnName)
            End Get
            Set
                SetField(Of String)(Me(Me.dt750_040.NoPresentaColumn), value, Me.dt750_040.NoPresentaColumn.ColumnName)
            End Set
        End Property
        
        Public Property SoggAgrDedNoMagg() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.SoggAgrDedNoMaggColumn), Me.dt750_040.SoggAgrDedNoMaggColumn.ColumnName)
            End Get
            Set
                SetField(Of String)(Me(Me.dt750_040.SoggAgrDedNoMaggColumn), value, Me.dt750_040.SoggAgrDedNoMaggColumn.ColumnName)
            End Set
        End Property
        
        Public Property DirittoCam() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.DirittoCamColumn), Me.dt750_040.DirittoCamColumn.ColumnName)
            End Get
            Set
                SetField(Of String)(Me(Me.dt750_040.DirittoCamColumn), value, Me.dt750_040.DirittoCamColumn.ColumnName)
            End Set
        End Property
        
        Public Property IrapPerIres() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.IrapPerIresColumn), Me.dt750_040.IrapPerIresColumn.ColumnName)
            End Get
            Set
                SetField(Of String)(Me(Me.dt750_040.IrapPerIresColumn), value, Me.dt750_040.IrapPerIresColumn.ColumnName)
            End Set
        End Property
        
        Public Property RinnIrapBil() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.RinnIrapBilColumn), Me.dt750_040.RinnIrapBilColumn.ColumnName)
            End Get
            Set
                SetField(Of String)(Me(Me.dt750_040.RinnIrapBilColumn), value, Me.dt750_040.RinnIrapBilColumn.ColumnName)
            End Set
        End Property
        
        Public Property AnnoOpzArt5bis() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_040.AnnoOpzArt5bisColumn), Me.dt750_040.AnnoOpzArt5bisColumn.ColumnName)
            End Get
            Set
                If "0|1|2|3".Contains(value.ToString) = False Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna AnnoOpzArt5bis della tabella 750_040")
                Else
                    SetField(Of Short)(Me(Me.dt750_040.AnnoOpzArt5bisColumn), value, Me.dt750_040.AnnoOpzArt5bisColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property RicvprestIRAP() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.RicvprestIRAPColumn), Me.dt750_040.RicvprestIRAPColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.RicvprestIRAPColumn), value, Me.dt750_040.RicvprestIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RicvprestIRAP(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.RicvprestIRAPColumn), Me.dt750_040.RicvprestIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarRimLavIRAP() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.VarRimLavIRAPColumn), Me.dt750_040.VarRimLavIRAPColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.VarRimLavIRAPColumn), value, Me.dt750_040.VarRimLavIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarRimLavIRAP(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.VarRimLavIRAPColumn), Me.dt750_040.VarRimLavIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarCorsoLavIRAP() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.VarCorsoLavIRAPColumn), Me.dt750_040.VarCorsoLavIRAPColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.VarCorsoLavIRAPColumn), value, Me.dt750_040.VarCorsoLavIRAPColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_040
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_040Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property NumGGItaVarAum1() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_040.NumGGItaVarAum1Column), Me.dt750_040.NumGGItaVarAum1Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(MyBase.Item(Me.dt750_040.NumGGItaVarAum1Column), value, Me.dt750_040.NumGGItaVarAum1Column.ColumnName)
            End Set
        End Property

        Public Property NumGGItaVarAum2() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_040.NumGGItaVarAum2Column), Me.dt750_040.NumGGItaVarAum2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(MyBase.Item(Me.dt750_040.NumGGItaVarAum2Column), value, Me.dt750_040.NumGGItaVarAum2Column.ColumnName)
            End Set
        End Property

        Public Property NumGGItaVarAum3() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_040.NumGGItaVarAum3Column), Me.dt750_040.NumGGItaVarAum3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(MyBase.Item(Me.dt750_040.NumGGItaVarAum3Column), value, Me.dt750_040.NumGGItaVarAum3Column.ColumnName)
            End Set
        End Property

        Public Property NumGGEstVarAum1() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_040.NumGGEstVarAum1Column), Me.dt750_040.NumGGEstVarAum1Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(MyBase.Item(Me.dt750_040.NumGGEstVarAum1Column), value, Me.dt750_040.NumGGEstVarAum1Column.ColumnName)
            End Set
        End Property

        Public Property NumGGEstVarAum2() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_040.NumGGEstVarAum2Column), Me.dt750_040.NumGGEstVarAum2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(MyBase.Item(Me.dt750_040.NumGGEstVarAum2Column), value, Me.dt750_040.NumGGEstVarAum2Column.ColumnName)
            End Set
        End Property

        Public Property NumGGEstVarAum3() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_040.NumGGEstVarAum3Column), Me.dt750_040.NumGGEstVarAum3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(MyBase.Item(Me.dt750_040.NumGGEstVarAum3Column), value, Me.dt750_040.NumGGEstVarAum3Column.ColumnName)
            End Set
        End Property

        Public Property SpeTrasCorrVarAum1() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum1Column), Me.dt750_040.SpeTrasCorrVarAum1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum1Column), value, Me.dt750_040.SpeTrasCorrVarAum1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SpeTrasCorrVarAum1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum1Column), Me.dt750_040.SpeTrasCorrVarAum1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SpeTrasCorrVarAum2() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum2Column), Me.dt750_040.SpeTrasCorrVarAum2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum2Column), value, Me.dt750_040.SpeTrasCorrVarAum2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SpeTrasCorrVarAum2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum2Column), Me.dt750_040.SpeTrasCorrVarAum2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SpeTrasCorrVarAum3() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum3Column), Me.dt750_040.SpeTrasCorrVarAum3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum3Column), value, Me.dt750_040.SpeTrasCorrVarAum3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SpeTrasCorrVarAum3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.SpeTrasCorrVarAum3Column), Me.dt750_040.SpeTrasCorrVarAum3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCostiTrasVarAum1() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum1Column), Me.dt750_040.TotCostiTrasVarAum1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum1Column), value, Me.dt750_040.TotCostiTrasVarAum1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCostiTrasVarAum1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum1Column), Me.dt750_040.TotCostiTrasVarAum1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCostiTrasVarAum2() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum2Column), Me.dt750_040.TotCostiTrasVarAum2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum2Column), value, Me.dt750_040.TotCostiTrasVarAum2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCostiTrasVarAum2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum2Column), Me.dt750_040.TotCostiTrasVarAum2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCostiTrasVarAum3() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum3Column), Me.dt750_040.TotCostiTrasVarAum3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum3Column), value, Me.dt750_040.TotCostiTrasVarAum3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCostiTrasVarAum3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.TotCostiTrasVarAum3Column), Me.dt750_040.TotCostiTrasVarAum3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedTrasferteVarAum1() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.DedTrasferteVarAum1Column), Me.dt750_040.DedTrasferteVarAum1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.DedTrasferteVarAum1Column), value, Me.dt750_040.DedTrasferteVarAum1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedTrasferteVarAum1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.DedTrasferteVarAum1Column), Me.dt750_040.DedTrasferteVarAum1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedTrasferteVarAum2() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.DedTrasferteVarAum2Column), Me.dt750_040.DedTrasferteVarAum2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.DedTrasferteVarAum2Column), value, Me.dt750_040.DedTrasferteVarAum2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedTrasferteVarAum2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.DedTrasferteVarAum2Column), Me.dt750_040.DedTrasferteVarAum2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedTrasferteVarAum3() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.DedTrasferteVarAum3Column), Me.dt750_040.DedTrasferteVarAum3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.DedTrasferteVarAum3Column), value, Me.dt750_040.DedTrasferteVarAum3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedTrasferteVarAum3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.DedTrasferteVarAum3Column), Me.dt750_040.DedTrasferteVarAum3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Ded99AumAutot() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.Ded99AumAutotColumn), Me.dt750_040.Ded99AumAutotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.Ded99AumAutotColumn), value, Me.dt750_040.Ded99AumAutotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Ded99AumAutot(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.Ded99AumAutotColumn), Me.dt750_040.Ded99AumAutotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Ded99AumDiv() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.Ded99AumDivColumn), Me.dt750_040.Ded99AumDivColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.Ded99AumDivColumn), value, Me.dt750_040.Ded99AumDivColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Ded99AumDiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.Ded99AumDivColumn), Me.dt750_040.Ded99AumDivColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Cod1AltVarAum() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_040.Cod1AltVarAumColumn), Me.dt750_040.Cod1AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_040.Cod1AltVarAumColumn), value, Me.dt750_040.Cod1AltVarAumColumn.ColumnName)
            End Set
        End Property

        Public Property Imp1AltVarAum() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.Imp1AltVarAumColumn), Me.dt750_040.Imp1AltVarAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.Imp1AltVarAumColumn), value, Me.dt750_040.Imp1AltVarAumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Imp1AltVarAum(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.Imp1AltVarAumColumn), Me.dt750_040.Imp1AltVarAumColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Cod2AltVarAum() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_040.Cod2AltVarAumColumn), Me.dt750_040.Cod2AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_040.Cod2AltVarAumColumn), value, Me.dt750_040.Cod2AltVarAumColumn.ColumnName)
            End Set
        End Property

        Public Property AltVarAumISA() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.AltVarAumISAColumn), Me.dt750_040.AltVarAumISAColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.AltVarAumISAColumn), value, Me.dt750_040.AltVarAumISAColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltVarAumISA(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.AltVarAumISAColumn), Me.dt750_040.AltVarAumISAColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Cod3AltVarAum() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_040.Cod3AltVarAumColumn), Me.dt750_040.Cod3AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_040.Cod3AltVarAumColumn), value, Me.dt750_040.Cod3AltVarAumColumn.ColumnName)
            End Set
        End Property

        Public Property AltVarAumAdStudi() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.AltVarAumAdStudiColumn), Me.dt750_040.AltVarAumAdStudiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.AltVarAumAdStudiColumn), value, Me.dt750_040.AltVarAumAdStudiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltVarAumAdStudi(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.AltVarAumAdStudiColumn), Me.dt750_040.AltVarAumAdStudiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Cod4AltVarAum() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_040.Cod4AltVarAumColumn), Me.dt750_040.Cod4AltVarAumColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_040.Cod4AltVarAumColumn), value, Me.dt750_040.Cod4AltVarAumColumn.ColumnName)
            End Set
        End Property

        Public Property Imp4AltVarAum() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.Imp4AltVarAumColumn), Me.dt750_040.Imp4AltVarAumColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_040.Imp4AltVarAumColumn), value, Me.dt750_040.Imp4AltVarAumColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Imp4AltVarAum(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(Me.dt750_040.Imp4AltVarAumColumn), Me.dt750_040.Imp4AltVarAumColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property Imp12AltVarDim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp12AltVarDimColumn), Me.dt750_040.Imp12AltVarDimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Imp12AltVarDimColumn), value, Me.dt750_040.Imp12AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property Imp12AltVarDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp12AltVarDimColumn), Me.dt750_040.Imp12AltVarDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Cod13AltVarDim() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod13AltVarDimColumn), Me.dt750_040.Cod13AltVarDimColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Cod13AltVarDimColumn), value, Me.dt750_040.Cod13AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        Public Property Imp13AltVarDim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp13AltVarDimColumn), Me.dt750_040.Imp13AltVarDimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Imp13AltVarDimColumn), value, Me.dt750_040.Imp13AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property Imp13AltVarDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp13AltVarDimColumn), Me.dt750_040.Imp13AltVarDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Cod15AltVarDim() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod15AltVarDimColumn), Me.dt750_040.Cod15AltVarDimColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Cod15AltVarDimColumn), value, Me.dt750_040.Cod15AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        Public Property Imp15AltVarDim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp15AltVarDimColumn), Me.dt750_040.Imp15AltVarDimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Imp15AltVarDimColumn), value, Me.dt750_040.Imp15AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property Imp15AltVarDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp15AltVarDimColumn), Me.dt750_040.Imp15AltVarDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Cod16AltVarDim() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod16AltVarDimColumn), Me.dt750_040.Cod16AltVarDimColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Cod16AltVarDimColumn), value, Me.dt750_040.Cod16AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        Public Property Imp16AltVarDim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp16AltVarDimColumn), Me.dt750_040.Imp16AltVarDimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Imp16AltVarDimColumn), value, Me.dt750_040.Imp16AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property Imp16AltVarDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp16AltVarDimColumn), Me.dt750_040.Imp16AltVarDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Cod19AltVarDim() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod19AltVarDimColumn), Me.dt750_040.Cod19AltVarDimColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Cod19AltVarDimColumn), value, Me.dt750_040.Cod19AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        Public Property Imp19AltVarDim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp19AltVarDimColumn), Me.dt750_040.Imp19AltVarDimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Imp19AltVarDimColumn), value, Me.dt750_040.Imp19AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property Imp19AltVarDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.Imp19AltVarDimColumn), Me.dt750_040.Imp19AltVarDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Cod99AltVarDim() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_040.Cod99AltVarDimColumn), Me.dt750_040.Cod99AltVarDimColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.Cod99AltVarDimColumn), value, Me.dt750_040.Cod99AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        Public Property VarDivSucc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarDivSuccColumn), Me.dt750_040.VarDivSuccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.VarDivSuccColumn), value, Me.dt750_040.VarDivSuccColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property VarDivSucc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.VarDivSuccColumn), Me.dt750_040.VarDivSuccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltVarDim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltVarDimColumn), Me.dt750_040.AltVarDimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.AltVarDimColumn), value, Me.dt750_040.AltVarDimColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property AltVarDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AltVarDimColumn), Me.dt750_040.AltVarDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotVarDim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotVarDimColumn), Me.dt750_040.TotVarDimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.TotVarDimColumn), value, Me.dt750_040.TotVarDimColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property TotVarDim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.TotVarDimColumn), Me.dt750_040.TotVarDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValprodVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValprodVarColumn), Me.dt750_040.ValprodVarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValprodVarColumn), value, Me.dt750_040.ValprodVarColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property ValprodVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValprodVarColumn), Me.dt750_040.ValprodVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddimpDetforf() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ReddimpDetforfColumn), Me.dt750_040.ReddimpDetforfColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ReddimpDetforfColumn), value, Me.dt750_040.ReddimpDetforfColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property ReddimpDetforf(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ReddimpDetforfColumn), Me.dt750_040.ReddimpDetforfColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RetCompAltSomme() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.RetCompAltSommeColumn), Me.dt750_040.RetCompAltSommeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.RetCompAltSommeColumn), value, Me.dt750_040.RetCompAltSommeColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property RetCompAltSomme(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.RetCompAltSommeColumn), Me.dt750_040.RetCompAltSommeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IntPassivi() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IntPassiviColumn), Me.dt750_040.IntPassiviColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.IntPassiviColumn), value, Me.dt750_040.IntPassiviColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property IntPassivi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.IntPassiviColumn), Me.dt750_040.IntPassiviColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValprodForf() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValprodForfColumn), Me.dt750_040.ValprodForfColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValprodForfColumn), value, Me.dt750_040.ValprodForfColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property ValprodForf(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValprodForfColumn), Me.dt750_040.ValprodForfColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CorrAgrM1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CorrAgrM1Column), Me.dt750_040.CorrAgrM1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.CorrAgrM1Column), value, Me.dt750_040.CorrAgrM1Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property CorrAgrM1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CorrAgrM1Column), Me.dt750_040.CorrAgrM1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AcqxProdM1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AcqxProdM1Column), Me.dt750_040.AcqxProdM1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.AcqxProdM1Column), value, Me.dt750_040.AcqxProdM1Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property AcqxProdM1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AcqxProdM1Column), Me.dt750_040.AcqxProdM1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdAgrM1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdAgrM1Column), Me.dt750_040.ValProdAgrM1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdAgrM1Column), value, Me.dt750_040.ValProdAgrM1Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property ValProdAgrM1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdAgrM1Column), Me.dt750_040.ValProdAgrM1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CorrAgrM2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CorrAgrM2Column), Me.dt750_040.CorrAgrM2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.CorrAgrM2Column), value, Me.dt750_040.CorrAgrM2Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property CorrAgrM2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.CorrAgrM2Column), Me.dt750_040.CorrAgrM2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AcqxProdM2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AcqxProdM2Column), Me.dt750_040.AcqxProdM2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.AcqxProdM2Column), value, Me.dt750_040.AcqxProdM2Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property AcqxProdM2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.AcqxProdM2Column), Me.dt750_040.AcqxProdM2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ValProdAgrM2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdAgrM2Column), Me.dt750_040.ValProdAgrM2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_040.ValProdAgrM2Column), value, Me.dt750_040.ValProdAgrM2Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Versione della property confrontabile con stringa vuota nel where statament
        ''' </summary>
        Public ReadOnly Property ValProdAgrM2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_040.ValProdAgrM2Column), Me.dt750_040.ValProdAgrM2Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_040
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_040Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property CredUtilCompCre190() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.CredUtilCompCre190Column), dt750_040.CredUtilCompCre190Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CredUtilCompCre190Column), value, dt750_040.CredUtilCompCre190Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CredUtilCompCre190(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.CredUtilCompCre190Column), dt750_040.CredUtilCompCre190Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreConsCre190() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.CreConsCre190Column), dt750_040.CreConsCre190Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CreConsCre190Column), value, dt750_040.CreConsCre190Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreConsCre190(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.CreConsCre190Column), dt750_040.CreConsCre190Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ErroriContInte() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.ErroriContInteColumn), dt750_040.ErroriContInteColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.ErroriContInteColumn), value, dt750_040.ErroriContInteColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ErroriContInte(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.ErroriContInteColumn), dt750_040.ErroriContInteColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property MaggiorCredito() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.MaggiorCreditoColumn), dt750_040.MaggiorCreditoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.MaggiorCreditoColumn), value, dt750_040.MaggiorCreditoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property MaggiorCredito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.MaggiorCreditoColumn), dt750_040.MaggiorCreditoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TipoAiuto() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.TipoAiutoColumn), dt750_040.TipoAiutoColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoAiuto della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.TipoAiutoColumn), value, dt750_040.TipoAiutoColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Quadro() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.QuadroColumn), dt750_040.QuadroColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Quadro della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.QuadroColumn), value, dt750_040.QuadroColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TipoNorma() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.TipoNormaColumn), dt750_040.TipoNormaColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoNorma della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.TipoNormaColumn), value, dt750_040.TipoNormaColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Anno() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.AnnoColumn), dt750_040.AnnoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.AnnoColumn), value, dt750_040.AnnoColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodRegBase() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.CodRegBaseColumn), dt750_040.CodRegBaseColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CodRegBaseColumn), value, dt750_040.CodRegBaseColumn.ColumnName)
            End Set
        End Property
        
        Public Property Numero() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.NumeroColumn), dt750_040.NumeroColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.NumeroColumn), value, dt750_040.NumeroColumn.ColumnName)
            End Set
        End Property
        
        Public Property Articolo() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.ArticoloColumn), dt750_040.ArticoloColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.ArticoloColumn), value, dt750_040.ArticoloColumn.ColumnName)
            End Set
        End Property
        
        Public Property Estensione() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.EstensioneColumn), dt750_040.EstensioneColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21|22|23|24|25|26|27|28|29|30|31".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Estensione della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.EstensioneColumn), value, dt750_040.EstensioneColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Comma_Num() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.Comma_NumColumn), dt750_040.Comma_NumColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.Comma_NumColumn), value, dt750_040.Comma_NumColumn.ColumnName)
            End Set
        End Property
        
        Public Property Comma_Est() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.Comma_EstColumn), dt750_040.Comma_EstColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|21|22|23|24|25|26|27|28|29|30|31".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Comma_Est della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.Comma_EstColumn), value, dt750_040.Comma_EstColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Comma_Let() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.Comma_LetColumn), dt750_040.Comma_LetColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.Comma_LetColumn), value, dt750_040.Comma_LetColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodCar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.CodCarColumn), dt750_040.CodCarColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CodCarColumn), value, dt750_040.CodCarColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodForGiu() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.CodForGiuColumn), dt750_040.CodForGiuColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CodForGiuColumn), value, dt750_040.CodForGiuColumn.ColumnName)
            End Set
        End Property
        
        Public Property DimImpresa() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.DimImpresaColumn), dt750_040.DimImpresaColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna DimImpresa della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.DimImpresaColumn), value, dt750_040.DimImpresaColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property CodAtt() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.CodAttColumn), dt750_040.CodAttColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CodAttColumn), value, dt750_040.CodAttColumn.ColumnName)
            End Set
        End Property
        
        Public Property Settore() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.SettoreColumn), dt750_040.SettoreColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Settore della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.SettoreColumn), value, dt750_040.SettoreColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TipoSIEG() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.TipoSIEGColumn), dt750_040.TipoSIEGColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6|7|8|9|10|11|12|13".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoSIEG della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.TipoSIEGColumn), value, dt750_040.TipoSIEGColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Importo() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.ImportoColumn), dt750_040.ImportoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.ImportoColumn), value, dt750_040.ImportoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Importo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.ImportoColumn), dt750_040.ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumModIS201() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.NumModIS201Column), dt750_040.NumModIS201Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.NumModIS201Column), value, dt750_040.NumModIS201Column.ColumnName)
            End Set
        End Property
        
        Public Property DataIni() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.DataIniColumn), dt750_040.DataIniColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.DataIniColumn), value, dt750_040.DataIniColumn.ColumnName)
            End Set
        End Property
        
        Public Property DataFin() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.DataFinColumn), dt750_040.DataFinColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.DataFinColumn), value, dt750_040.DataFinColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodRegProg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.CodRegProgColumn), dt750_040.CodRegProgColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CodRegProgColumn), value, dt750_040.CodRegProgColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodCom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_040.CodComColumn), dt750_040.CodComColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CodComColumn), value, dt750_040.CodComColumn.ColumnName)
            End Set
        End Property
        
        Public Property TipologiaCosti() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_040.TipologiaCostiColumn), dt750_040.TipologiaCostiColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6|7|8|9|10|11|12|13|14|15|16|17|18|19|20|31".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipologiaCosti della tabella 750_040", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_040.TipologiaCostiColumn), value, dt750_040.TipologiaCostiColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property CostiAgev() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.CostiAgevColumn), dt750_040.CostiAgevColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_040.CostiAgevColumn), value, dt750_040.CostiAgevColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CostiAgev(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_040.CostiAgevColumn), dt750_040.CostiAgevColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class
