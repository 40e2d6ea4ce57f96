Option Explicit On
Option Strict Off
Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase
Imports Microsoft.VisualBasic

Partial Public Class ds750_097
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_097DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        
        Implements System.Collections.IEnumerable
        
        Private dcFLAG As Global.System.Data.DataColumn
        
        Private dcDatVar As Global.System.Data.DataColumn
        
        Private dcOraVar As Global.System.Data.DataColumn
        
        Private dcFlagEdit As Global.System.Data.DataColumn
        
        Private dcChiavePadreDic As Global.System.Data.DataColumn
        
        Private dcChiavePadreCustom As Global.System.Data.DataColumn
        
        Private dcChiaveCustom As Global.System.Data.DataColumn
        
        Private dcChiaveMov As Global.System.Data.DataColumn
        
        Private dcTipo As Global.System.Data.DataColumn
        
        Private dcKeyDescr As Global.System.Data.DataColumn
        
        Private dcU1c2 As Global.System.Data.DataColumn
        
        Private dcCalcolo As Global.System.Data.DataColumn
        
        Private dcU1Des As Global.System.Data.DataColumn
        
        Private dcU2 As Global.System.Data.DataColumn
        
        Private dcU3 As Global.System.Data.DataColumn
        
        Private dcU5DiCui As Global.System.Data.DataColumn
        
        Private dcU5DiCui2 As Global.System.Data.DataColumn
        
        Private dcU5DiCuiB2 As Global.System.Data.DataColumn
        
        Private dcU5DiCuiC2 As Global.System.Data.DataColumn
        
        Private dcU5DiCuiD2 As Global.System.Data.DataColumn
        
        Private dcU5DiCuiE2 As Global.System.Data.DataColumn
        
        Private dcU5DiCuiF2 As Global.System.Data.DataColumn
        
        Private dcU5 As Global.System.Data.DataColumn
        
        Private dcU6 As Global.System.Data.DataColumn
        
        Private dcU6Prec As Global.System.Data.DataColumn
        
        Private dcU7Rit As Global.System.Data.DataColumn
        
        Private dcU7IvaPerAcc As Global.System.Data.DataColumn
        
        Private dcU7IvaSal As Global.System.Data.DataColumn
        
        Private dcU7IresAcc As Global.System.Data.DataColumn
        
        Private dcU7IresSal As Global.System.Data.DataColumn
        
        Private dcU7ImpSost As Global.System.Data.DataColumn
        
        Private dcU7Irap As Global.System.Data.DataColumn
        
        Private dcU7Prec As Global.System.Data.DataColumn
        
        Private dcU8 As Global.System.Data.DataColumn
        
        Private dcU8Prec As Global.System.Data.DataColumn
        
        Private dcU9c1 As Global.System.Data.DataColumn
        
        Private dcU9c3 As Global.System.Data.DataColumn
        
        Private dcU9Prec As Global.System.Data.DataColumn
        
        Private dcU10 As Global.System.Data.DataColumn
        
        Private dcU11 As Global.System.Data.DataColumn
        
        Private dcU11Prec As Global.System.Data.DataColumn
        
        Private dcU12 As Global.System.Data.DataColumn
        
        Private dcU12daF24 As Global.System.Data.DataColumn
        
        Private dcU17DiCuic1 As Global.System.Data.DataColumn
        
        Private dcU17DiCuic2 As Global.System.Data.DataColumn
        
        Private dcU17DiCuic3 As Global.System.Data.DataColumn
        
        Private dcU17DiCuic4 As Global.System.Data.DataColumn
        
        Private dcU17DiCuic5 As Global.System.Data.DataColumn
        
        Private dcU17DiCuic6 As Global.System.Data.DataColumn
        
        Private dcU17DiCuic7 As Global.System.Data.DataColumn
        
        Private dcU17DiCuic8 As Global.System.Data.DataColumn
        
        Private dcU17DiCuic9 As Global.System.Data.DataColumn
        
        Private dcU17DiCuic10 As Global.System.Data.DataColumn
        
        Private dcU17DiCuic11 As Global.System.Data.DataColumn
        
        Private dcS10_1_ResF24 As Global.System.Data.DataColumn
        
        Private dcS11DiCuiIres As Global.System.Data.DataColumn
        
        Private dcTrasfF24_1 As Global.System.Data.DataColumn
        
        Private dcTrasfF24_2 As Global.System.Data.DataColumn
        
        Private dcTrasfF24_3 As Global.System.Data.DataColumn
        
        Private dcDiCuiRegIst As Global.System.Data.DataColumn
        
        Private dcDiCui2007Aut As Global.System.Data.DataColumn
        
        Private dcDiCui2007Ist As Global.System.Data.DataColumn
        
        Private dcContrCO2_50 As Global.System.Data.DataColumn
        
        Private dcContrCO2_95 As Global.System.Data.DataColumn
        
        Private dcContrCO2_120 As Global.System.Data.DataColumn
        
        Private dcCreA9I As Global.System.Data.DataColumn
        
        Private dcCreA9II As Global.System.Data.DataColumn
        
        Private dcCreA9III As Global.System.Data.DataColumn
        
        Private dcCreA3I As Global.System.Data.DataColumn
        
        Private dcCreA3II As Global.System.Data.DataColumn
        
        Private dcCreA3III As Global.System.Data.DataColumn
        
        Private dcAnnoPersAltQua As Global.System.Data.DataColumn
        
        Private dcAnnoSosCos As Global.System.Data.DataColumn
        
        Private dcTrasfF24_4 As Global.System.Data.DataColumn
        
        Private dcAnnoPresIst As Global.System.Data.DataColumn
        
        Private dcCreB4I As Global.System.Data.DataColumn
        
        Private dcCreB4II As Global.System.Data.DataColumn
        
        Private dcCreB4III As Global.System.Data.DataColumn
        
        Private dcAnnoInv As Global.System.Data.DataColumn
        
        Private dcCalCreA9I As Global.System.Data.DataColumn
        
        Private dcCalCreA9II As Global.System.Data.DataColumn
        
        Private dcCalCreA9III As Global.System.Data.DataColumn
        
        Private dcCalCreA3I As Global.System.Data.DataColumn
        
        Private dcCalCreA3II As Global.System.Data.DataColumn
        
        Private dcCalCreA3III As Global.System.Data.DataColumn
        
        Private dcAnnoCompC2 As Global.System.Data.DataColumn
        
        Private dcTotCreCorrA3 As Global.System.Data.DataColumn
        
        Private dcTotCrePrec As Global.System.Data.DataColumn
        
        Private dcTrasfF24_5 As Global.System.Data.DataColumn
        
        Private dcIRataC As Global.System.Data.DataColumn
        
        Private dcIIRataC As Global.System.Data.DataColumn
        
        Private dcIIIRataC As Global.System.Data.DataColumn
        
        Private dcAnnoC As Global.System.Data.DataColumn
        
        Private dcTrasfF24_6 As Global.System.Data.DataColumn
        
        Private dcD150Euro As Global.System.Data.DataColumn
        
        Private dcAnnoCosD1 As Global.System.Data.DataColumn
        
        Private dcCreC7I As Global.System.Data.DataColumn
        
        Private dcCreC7II As Global.System.Data.DataColumn
        
        Private dcCreC7III As Global.System.Data.DataColumn
        
        Private dcCalCreC7I As Global.System.Data.DataColumn
        
        Private dcCalCreC7II As Global.System.Data.DataColumn
        
        Private dcCalCreC7III As Global.System.Data.DataColumn
        
        Private dcNoTrasfF24C7 As Global.System.Data.DataColumn
        
        Private dcAnnoInvA9 As Global.System.Data.DataColumn
        
        Private dcNoTrasfF24A9 As Global.System.Data.DataColumn
        
        Private dcRettCredito As Global.System.Data.DataColumn
        
        Private dcAnnoSosSpe As Global.System.Data.DataColumn
        
        Private dcTrasfF24_7 As Global.System.Data.DataColumn
        
        Private dcTrasfF24_8 As Global.System.Data.DataColumn
        
        Private dcAnnoInv62 As Global.System.Data.DataColumn
        
        Private dcAnnoRicCreImpE9 As Global.System.Data.DataColumn
        
        Private dcAnnoRifCreD8 As Global.System.Data.DataColumn
        
        Private dcCredCedIntBancD As Global.System.Data.DataColumn
        
        Private dcU12DiCuiArt1D3 As Global.System.Data.DataColumn
        
        Private dcCredCedIntBancD3 As Global.System.Data.DataColumn
        
        Private dcAnnoRifCreD3 As Global.System.Data.DataColumn
        
        Private dcTotCreCorrDiCui As Global.System.Data.DataColumn
        
        Private dcCredAnnCorr1 As Global.System.Data.DataColumn
        
        Private dcCredAnnCorr2 As Global.System.Data.DataColumn
        
        Private dcCredAnnCorr3 As Global.System.Data.DataColumn
        
        Private dcAnnoErogLib As Global.System.Data.DataColumn
        
        Private dcPerIniUtCred As Global.System.Data.DataColumn
        
        Private dcAnnoConcE4 As Global.System.Data.DataColumn
        
        Private dcAnnoCredG1 As Global.System.Data.DataColumn
        
        Private dcPeriodoUtCreF9 As Global.System.Data.DataColumn
        
        Private dcAnnoSostF9 As Global.System.Data.DataColumn
        
        Private dcAnnoRicCreF1 As Global.System.Data.DataColumn
        
        Private dcAnnoSostCosti As Global.System.Data.DataColumn
        
        Private dcCredCedIntBancD2 As Global.System.Data.DataColumn
        
        Private dcAnnoSostSpesaB9 As Global.System.Data.DataColumn
        
        Private dcAnnoH4 As Global.System.Data.DataColumn
        
        Private dcRataIH4 As Global.System.Data.DataColumn
        
        Private dcRataIIH4 As Global.System.Data.DataColumn
        
        Private dcRataIIIH4 As Global.System.Data.DataColumn
        
        Private dcRataIVH4 As Global.System.Data.DataColumn
        
        Private dcRataVH4 As Global.System.Data.DataColumn
        
        Private dcAnno3H As Global.System.Data.DataColumn
        
        Private dcRataI3H As Global.System.Data.DataColumn
        
        Private dcRataII3H As Global.System.Data.DataColumn
        
        Private dcRataIII3H As Global.System.Data.DataColumn
        
        Private dcRataIV3H As Global.System.Data.DataColumn
        
        Private dcRataV3H As Global.System.Data.DataColumn
        
        Private dcAnnoH8 As Global.System.Data.DataColumn
        
        Private dcDiCuiCredH8 As Global.System.Data.DataColumn
        
        Private dcDiCuiCredH9 As Global.System.Data.DataColumn
        
        Private dcAnnoI1 As Global.System.Data.DataColumn
        
        Private dcDiCuiCredI1 As Global.System.Data.DataColumn
        
        Private dcDiCuiCredI6 As Global.System.Data.DataColumn
        
        Private dcDiCuiCredI7 As Global.System.Data.DataColumn
        
        Private dcAnnoI8 As Global.System.Data.DataColumn
        
        Private dcDiCuiCredMezzL1 As Global.System.Data.DataColumn
        
        Private dcRataIMezzL1 As Global.System.Data.DataColumn
        
        Private dcRataIIMezzL1 As Global.System.Data.DataColumn
        
        Private dcRataIIIMezzL1 As Global.System.Data.DataColumn
        
        Private dcDiCuiCredSismaL1 As Global.System.Data.DataColumn
        
        Private dcRataISismaL1 As Global.System.Data.DataColumn
        
        Private dcRataIISismaL1 As Global.System.Data.DataColumn
        
        Private dcRataIIISismaL1 As Global.System.Data.DataColumn
        
        Private dcCredInvetTecnL1 As Global.System.Data.DataColumn
        
        Private dcRataITecnL1 As Global.System.Data.DataColumn
        
        Private dcRataIITecnL1 As Global.System.Data.DataColumn
        
        Private dcRataIIITecnL1 As Global.System.Data.DataColumn
        
        Private dcAnnoL1 As Global.System.Data.DataColumn
        
        Private dcNumRateL3 As Global.System.Data.DataColumn
        
        Private dcRataIL3 As Global.System.Data.DataColumn
        
        Private dcRataIIL3 As Global.System.Data.DataColumn
        
        Private dcRataIIIL3 As Global.System.Data.DataColumn
        
        Private dcAnnoL3 As Global.System.Data.DataColumn
        
        Private dcTrasfF24_9 As Global.System.Data.DataColumn
        
        Private dcNoTrasfF24H8 As Global.System.Data.DataColumn
        
        Private dcNoTrasfF24H9 As Global.System.Data.DataColumn
        
        Private dcNoTrasfF2481 As Global.System.Data.DataColumn
        
        Private dcNoTrasfF24H4 As Global.System.Data.DataColumn
        
        Private dcNoTrasfF24H3 As Global.System.Data.DataColumn
        
        Private dcCalU5 As Global.System.Data.DataColumn
        
        Private dcNoTrasfF24F9 As Global.System.Data.DataColumn
        
        Private dcNoTrasfF24C4 As Global.System.Data.DataColumn
        
        Private dcU12NoF24 As Global.System.Data.DataColumn
        
        Private dcTrasfF24_10 As Global.System.Data.DataColumn
        
        Private dcAnnoM4 As Global.System.Data.DataColumn
        
        Private dcAnnoI2 As Global.System.Data.DataColumn
        
        Private dcDatPresDichI2 As Global.System.Data.DataColumn
        
        Private dcNoTrasfF24L3 As Global.System.Data.DataColumn
        
        Private dcFlagRataIL3 As Global.System.Data.DataColumn
        
        Private dcFlagRataIIL3 As Global.System.Data.DataColumn
        
        Private dcFlagRataIIIL3 As Global.System.Data.DataColumn
        
        Private dcTotCreCorrL3 As Global.System.Data.DataColumn
        
        Private dcCredSpettL3 As Global.System.Data.DataColumn
        
        Private dcAnnoPrecL3 As Global.System.Data.DataColumn
        
        Private dcAnnoM5 As Global.System.Data.DataColumn
        
        Private dcRataIM5 As Global.System.Data.DataColumn
        
        Private dcRataIIM5 As Global.System.Data.DataColumn
        
        Private dcRataIIIM5 As Global.System.Data.DataColumn
        
        Private dcFlagRataIH4 As Global.System.Data.DataColumn
        
        Private dcFlagRataIIH4 As Global.System.Data.DataColumn
        
        Private dcFlagRataIIIH4 As Global.System.Data.DataColumn
        
        Private dcFlagRataIVH4 As Global.System.Data.DataColumn
        
        Private dcFlagRataVH4 As Global.System.Data.DataColumn
        
        Private dcTotCreCorrH4 As Global.System.Data.DataColumn
        
        Private dcFlagRataI3H As Global.System.Data.DataColumn
        
        Private dcFlagRataII3H As Global.System.Data.DataColumn
        
        Private dcFlagRataIII3H As Global.System.Data.DataColumn
        
        Private dcTotCreCorr3H As Global.System.Data.DataColumn
        
        Private dcNoTrasfF243H As Global.System.Data.DataColumn
        
        Private dcFlagRataITecnL1 As Global.System.Data.DataColumn
        
        Private dcFlagRataIITecnL1 As Global.System.Data.DataColumn
        
        Private dcFlagRataIIITecnL1 As Global.System.Data.DataColumn
        
        Private dcNumRate3L As Global.System.Data.DataColumn
        
        Private dcRataI3L As Global.System.Data.DataColumn
        
        Private dcRataII3L As Global.System.Data.DataColumn
        
        Private dcRataIII3L As Global.System.Data.DataColumn
        
        Private dcAnno3L As Global.System.Data.DataColumn
        
        Private dcNoTrasfF243L As Global.System.Data.DataColumn
        
        Private dcFlagRataI3L As Global.System.Data.DataColumn
        
        Private dcFlagRataII3L As Global.System.Data.DataColumn
        
        Private dcFlagRataIII3L As Global.System.Data.DataColumn
        
        Private dcTotCreCorr3L As Global.System.Data.DataColumn
        
        Private dcAnnoH3 As Global.System.Data.DataColumn
        
        Private dcCreGenH3 As Global.System.Data.DataColumn
        
        Private dcCreFebH3 As Global.System.Data.DataColumn
        
        Private dcCreMarH3 As Global.System.Data.DataColumn
        
        Private dcCreAprH3 As Global.System.Data.DataColumn
        
        Private dcCreMagH3 As Global.System.Data.DataColumn
        
        Private dcCreGiuH3 As Global.System.Data.DataColumn
        
        Private dcCreLugH3 As Global.System.Data.DataColumn
        
        Private dcCreAgoH3 As Global.System.Data.DataColumn
        
        Private dcCreSetH3 As Global.System.Data.DataColumn
        
        Private dcCreOttH3 As Global.System.Data.DataColumn
        
        Private dcCreNovH3 As Global.System.Data.DataColumn
        
        Private dcCreDicH3 As Global.System.Data.DataColumn
        
        Private dcImpDaPDS As Global.System.Data.DataColumn
        
        Private dcNoTrasfF24I2 As Global.System.Data.DataColumn
        
        Private dcAnnoP8 As Global.System.Data.DataColumn
        
        Private dcCreP8I As Global.System.Data.DataColumn
        
        Private dcCreP8II As Global.System.Data.DataColumn
        
        Private dcCreP8III As Global.System.Data.DataColumn
        
        Private dcNoTrasfF24I9 As Global.System.Data.DataColumn
        
        Private dcAnnoI9 As Global.System.Data.DataColumn
        
        Private dcTrasfF24_11 As Global.System.Data.DataColumn
        
        Private dcAnnoL5 As Global.System.Data.DataColumn
        
        Private dcCredCedN2 As Global.System.Data.DataColumn
        
        Private dcCredCedP3 As Global.System.Data.DataColumn
        
        Private dcAnnoP3 As Global.System.Data.DataColumn
        
        Private dcAnnoS1 As Global.System.Data.DataColumn
        
        Private dcAnnoL7 As Global.System.Data.DataColumn
        
        Private dcAnnoM8 As Global.System.Data.DataColumn
        
        Private dcAnnoG8 As Global.System.Data.DataColumn
        
        Private dcAnnoN3 As Global.System.Data.DataColumn
        
        Private dcTrimSolRif23 As Global.System.Data.DataColumn
        
        Private dcAnnoRicCre23 As Global.System.Data.DataColumn
        
        Private dcCalU3 As Global.System.Data.DataColumn
        
        Private dcNoTrasfF2423 As Global.System.Data.DataColumn
        
        Private dcSys_NumArc As Global.System.Data.DataColumn
        
        Private dcSys_Identity As Global.System.Data.DataColumn
        
        Private dcSys_NumDic As Global.System.Data.DataColumn
        
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcChiaveMov = MyBase.Columns("ChiaveMov")
            Me.dcTipo = MyBase.Columns("Tipo")
            Me.dcKeyDescr = MyBase.Columns("KeyDescr")
            Me.dcU1c2 = MyBase.Columns("U1c2")
            Me.dcCalcolo = MyBase.Columns("Calcolo")
            Me.dcU1Des = MyBase.Columns("U1Des")
            Me.dcU2 = MyBase.Columns("U2")
            Me.dcU3 = MyBase.Columns("U3")
            Me.dcU5DiCui = MyBase.Columns("U5DiCui")
            Me.dcU5DiCui2 = MyBase.Columns("U5DiCui2")
            Me.dcU5DiCuiB2 = MyBase.Columns("U5DiCuiB2")
            Me.dcU5DiCuiC2 = MyBase.Columns("U5DiCuiC2")
            Me.dcU5DiCuiD2 = MyBase.Columns("U5DiCuiD2")
            Me.dcU5DiCuiE2 = MyBase.Columns("U5DiCuiE2")
            Me.dcU5DiCuiF2 = MyBase.Columns("U5DiCuiF2")
            Me.dcU5 = MyBase.Columns("U5")
            Me.dcU6 = MyBase.Columns("U6")
            Me.dcU6Prec = MyBase.Columns("U6Prec")
            Me.dcU7Rit = MyBase.Columns("U7Rit")
            Me.dcU7IvaPerAcc = MyBase.Columns("U7IvaPerAcc")
            Me.dcU7IvaSal = MyBase.Columns("U7IvaSal")
            Me.dcU7IresAcc = MyBase.Columns("U7IresAcc")
            Me.dcU7IresSal = MyBase.Columns("U7IresSal")
            Me.dcU7ImpSost = MyBase.Columns("U7ImpSost")
            Me.dcU7Irap = MyBase.Columns("U7Irap")
            Me.dcU7Prec = MyBase.Columns("U7Prec")
            Me.dcU8 = MyBase.Columns("U8")
            Me.dcU8Prec = MyBase.Columns("U8Prec")
            Me.dcU9c1 = MyBase.Columns("U9c1")
            Me.dcU9c3 = MyBase.Columns("U9c3")
            Me.dcU9Prec = MyBase.Columns("U9Prec")
            Me.dcU10 = MyBase.Columns("U10")
            Me.dcU11 = MyBase.Columns("U11")
            Me.dcU11Prec = MyBase.Columns("U11Prec")
            Me.dcU12 = MyBase.Columns("U12")
            Me.dcU12daF24 = MyBase.Columns("U12daF24")
            Me.dcU17DiCuic1 = MyBase.Columns("U17DiCuic1")
            Me.dcU17DiCuic2 = MyBase.Columns("U17DiCuic2")
            Me.dcU17DiCuic3 = MyBase.Columns("U17DiCuic3")
            Me.dcU17DiCuic4 = MyBase.Columns("U17DiCuic4")
            Me.dcU17DiCuic5 = MyBase.Columns("U17DiCuic5")
            Me.dcU17DiCuic6 = MyBase.Columns("U17DiCuic6")
            Me.dcU17DiCuic7 = MyBase.Columns("U17DiCuic7")
            Me.dcU17DiCuic8 = MyBase.Columns("U17DiCuic8")
            Me.dcU17DiCuic9 = MyBase.Columns("U17DiCuic9")
            Me.dcU17DiCuic10 = MyBase.Columns("U17DiCuic10")
            Me.dcU17DiCuic11 = MyBase.Columns("U17DiCuic11")
            Me.dcS10_1_ResF24 = MyBase.Columns("S10_1_ResF24")
            Me.dcS11DiCuiIres = MyBase.Columns("S11DiCuiIres")
            Me.dcTrasfF24_1 = MyBase.Columns("TrasfF24_1")
            Me.dcTrasfF24_2 = MyBase.Columns("TrasfF24_2")
            Me.dcTrasfF24_3 = MyBase.Columns("TrasfF24_3")
            Me.dcDiCuiRegIst = MyBase.Columns("DiCuiRegIst")
            Me.dcDiCui2007Aut = MyBase.Columns("DiCui2007Aut")
            Me.dcDiCui2007Ist = MyBase.Columns("DiCui2007Ist")
            Me.dcContrCO2_50 = MyBase.Columns("ContrCO2_50")
            Me.dcContrCO2_95 = MyBase.Columns("ContrCO2_95")
            Me.dcContrCO2_120 = MyBase.Columns("ContrCO2_120")
            Me.dcCreA9I = MyBase.Columns("CreA9I")
            Me.dcCreA9II = MyBase.Columns("CreA9II")
            Me.dcCreA9III = MyBase.Columns("CreA9III")
            Me.dcCreA3I = MyBase.Columns("CreA3I")
            Me.dcCreA3II = MyBase.Columns("CreA3II")
            Me.dcCreA3III = MyBase.Columns("CreA3III")
            Me.dcAnnoPersAltQua = MyBase.Columns("AnnoPersAltQua")
            Me.dcAnnoSosCos = MyBase.Columns("AnnoSosCos")
            Me.dcTrasfF24_4 = MyBase.Columns("TrasfF24_4")
            Me.dcAnnoPresIst = MyBase.Columns("AnnoPresIst")
            Me.dcCreB4I = MyBase.Columns("CreB4I")
            Me.dcCreB4II = MyBase.Columns("CreB4II")
            Me.dcCreB4III = MyBase.Columns("CreB4III")
            Me.dcAnnoInv = MyBase.Columns("AnnoInv")
            Me.dcCalCreA9I = MyBase.Columns("CalCreA9I")
            Me.dcCalCreA9II = MyBase.Columns("CalCreA9II")
            Me.dcCalCreA9III = MyBase.Columns("CalCreA9III")
            Me.dcCalCreA3I = MyBase.Columns("CalCreA3I")
            Me.dcCalCreA3II = MyBase.Columns("CalCreA3II")
            Me.dcCalCreA3III = MyBase.Columns("CalCreA3III")
            Me.dcAnnoCompC2 = MyBase.Columns("AnnoCompC2")
            Me.dcTotCreCorrA3 = MyBase.Columns("TotCreCorrA3")
            Me.dcTotCrePrec = MyBase.Columns("TotCrePrec")
            Me.dcTrasfF24_5 = MyBase.Columns("TrasfF24_5")
            Me.dcIRataC = MyBase.Columns("IRataC")
            Me.dcIIRataC = MyBase.Columns("IIRataC")
            Me.dcIIIRataC = MyBase.Columns("IIIRataC")
            Me.dcAnnoC = MyBase.Columns("AnnoC")
            Me.dcTrasfF24_6 = MyBase.Columns("TrasfF24_6")
            Me.dcD150Euro = MyBase.Columns("D150Euro")
            Me.dcAnnoCosD1 = MyBase.Columns("AnnoCosD1")
            Me.dcCreC7I = MyBase.Columns("CreC7I")
            Me.dcCreC7II = MyBase.Columns("CreC7II")
            Me.dcCreC7III = MyBase.Columns("CreC7III")
            Me.dcCalCreC7I = MyBase.Columns("CalCreC7I")
            Me.dcCalCreC7II = MyBase.Columns("CalCreC7II")
            Me.dcCalCreC7III = MyBase.Columns("CalCreC7III")
            Me.dcNoTrasfF24C7 = MyBase.Columns("NoTrasfF24C7")
            Me.dcAnnoInvA9 = MyBase.Columns("AnnoInvA9")
            Me.dcNoTrasfF24A9 = MyBase.Columns("NoTrasfF24A9")
            Me.dcRettCredito = MyBase.Columns("RettCredito")
            Me.dcAnnoSosSpe = MyBase.Columns("AnnoSosSpe")
            Me.dcTrasfF24_7 = MyBase.Columns("TrasfF24_7")
            Me.dcTrasfF24_8 = MyBase.Columns("TrasfF24_8")
            Me.dcAnnoInv62 = MyBase.Columns("AnnoInv62")
            Me.dcAnnoRicCreImpE9 = MyBase.Columns("AnnoRicCreImpE9")
            Me.dcAnnoRifCreD8 = MyBase.Columns("AnnoRifCreD8")
            Me.dcCredCedIntBancD = MyBase.Columns("CredCedIntBancD")
            Me.dcU12DiCuiArt1D3 = MyBase.Columns("U12DiCuiArt1D3")
            Me.dcCredCedIntBancD3 = MyBase.Columns("CredCedIntBancD3")
            Me.dcAnnoRifCreD3 = MyBase.Columns("AnnoRifCreD3")
            Me.dcTotCreCorrDiCui = MyBase.Columns("TotCreCorrDiCui")
            Me.dcCredAnnCorr1 = MyBase.Columns("CredAnnCorr1")
            Me.dcCredAnnCorr2 = MyBase.Columns("CredAnnCorr2")
            Me.dcCredAnnCorr3 = MyBase.Columns("CredAnnCorr3")
            Me.dcAnnoErogLib = MyBase.Columns("AnnoErogLib")
            Me.dcPerIniUtCred = MyBase.Columns("PerIniUtCred")
            Me.dcAnnoConcE4 = MyBase.Columns("AnnoConcE4")
            Me.dcAnnoCredG1 = MyBase.Columns("AnnoCredG1")
            Me.dcPeriodoUtCreF9 = MyBase.Columns("PeriodoUtCreF9")
            Me.dcAnnoSostF9 = MyBase.Columns("AnnoSostF9")
            Me.dcAnnoRicCreF1 = MyBase.Columns("AnnoRicCreF1")
            Me.dcAnnoSostCosti = MyBase.Columns("AnnoSostCosti")
            Me.dcCredCedIntBancD2 = MyBase.Columns("CredCedIntBancD2")
            Me.dcAnnoSostSpesaB9 = MyBase.Columns("AnnoSostSpesaB9")
            Me.dcAnnoH4 = MyBase.Columns("AnnoH4")
            Me.dcRataIH4 = MyBase.Columns("RataIH4")
            Me.dcRataIIH4 = MyBase.Columns("RataIIH4")
            Me.dcRataIIIH4 = MyBase.Columns("RataIIIH4")
            Me.dcRataIVH4 = MyBase.Columns("RataIVH4")
            Me.dcRataVH4 = MyBase.Columns("RataVH4")
            Me.dcAnno3H = MyBase.Columns("Anno3H")
            Me.dcRataI3H = MyBase.Columns("RataI3H")
            Me.dcRataII3H = MyBase.Columns("RataII3H")
            Me.dcRataIII3H = MyBase.Columns("RataIII3H")
            Me.dcRataIV3H = MyBase.Columns("RataIV3H")
            Me.dcRataV3H = MyBase.Columns("RataV3H")
            Me.dcAnnoH8 = MyBase.Columns("AnnoH8")
            Me.dcDiCuiCredH8 = MyBase.Columns("DiCuiCredH8")
            Me.dcDiCuiCredH9 = MyBase.Columns("DiCuiCredH9")
            Me.dcAnnoI1 = MyBase.Columns("AnnoI1")
            Me.dcDiCuiCredI1 = MyBase.Columns("DiCuiCredI1")
            Me.dcDiCuiCredI6 = MyBase.Columns("DiCuiCredI6")
            Me.dcDiCuiCredI7 = MyBase.Columns("DiCuiCredI7")
            Me.dcAnnoI8 = MyBase.Columns("AnnoI8")
            Me.dcDiCuiCredMezzL1 = MyBase.Columns("DiCuiCredMezzL1")
            Me.dcRataIMezzL1 = MyBase.Columns("RataIMezzL1")
            Me.dcRataIIMezzL1 = MyBase.Columns("RataIIMezzL1")
            Me.dcRataIIIMezzL1 = MyBase.Columns("RataIIIMezzL1")
            Me.dcDiCuiCredSismaL1 = MyBase.Columns("DiCuiCredSismaL1")
            Me.dcRataISismaL1 = MyBase.Columns("RataISismaL1")
            Me.dcRataIISismaL1 = MyBase.Columns("RataIISismaL1")
            Me.dcRataIIISismaL1 = MyBase.Columns("RataIIISismaL1")
            Me.dcCredInvetTecnL1 = MyBase.Columns("CredInvetTecnL1")
            Me.dcRataITecnL1 = MyBase.Columns("RataITecnL1")
            Me.dcRataIITecnL1 = MyBase.Columns("RataIITecnL1")
            Me.dcRataIIITecnL1 = MyBase.Columns("RataIIITecnL1")
            Me.dcAnnoL1 = MyBase.Columns("AnnoL1")
            Me.dcNumRateL3 = MyBase.Columns("NumRateL3")
            Me.dcRataIL3 = MyBase.Columns("RataIL3")
            Me.dcRataIIL3 = MyBase.Columns("RataIIL3")
            Me.dcRataIIIL3 = MyBase.Columns("RataIIIL3")
            Me.dcAnnoL3 = MyBase.Columns("AnnoL3")
            Me.dcTrasfF24_9 = MyBase.Columns("TrasfF24_9")
            Me.dcNoTrasfF24H8 = MyBase.Columns("NoTrasfF24H8")
            Me.dcNoTrasfF24H9 = MyBase.Columns("NoTrasfF24H9")
            Me.dcNoTrasfF2481 = MyBase.Columns("NoTrasfF2481")
            Me.dcNoTrasfF24H4 = MyBase.Columns("NoTrasfF24H4")
            Me.dcNoTrasfF24H3 = MyBase.Columns("NoTrasfF24H3")
            Me.dcCalU5 = MyBase.Columns("CalU5")
            Me.dcNoTrasfF24F9 = MyBase.Columns("NoTrasfF24F9")
            Me.dcNoTrasfF24C4 = MyBase.Columns("NoTrasfF24C4")
            Me.dcU12NoF24 = MyBase.Columns("U12NoF24")
            Me.dcTrasfF24_10 = MyBase.Columns("TrasfF24_10")
            Me.dcAnnoM4 = MyBase.Columns("AnnoM4")
            Me.dcAnnoI2 = MyBase.Columns("AnnoI2")
            Me.dcDatPresDichI2 = MyBase.Columns("DatPresDichI2")
            Me.dcNoTrasfF24L3 = MyBase.Columns("NoTrasfF24L3")
            Me.dcFlagRataIL3 = MyBase.Columns("FlagRataIL3")
            Me.dcFlagRataIIL3 = MyBase.Columns("FlagRataIIL3")
            Me.dcFlagRataIIIL3 = MyBase.Columns("FlagRataIIIL3")
            Me.dcTotCreCorrL3 = MyBase.Columns("TotCreCorrL3")
            Me.dcCredSpettL3 = MyBase.Columns("CredSpettL3")
            Me.dcAnnoPrecL3 = MyBase.Columns("AnnoPrecL3")
            Me.dcAnnoM5 = MyBase.Columns("AnnoM5")
            Me.dcRataIM5 = MyBase.Columns("RataIM5")
            Me.dcRataIIM5 = MyBase.Columns("RataIIM5")
            Me.dcRataIIIM5 = MyBase.Columns("RataIIIM5")
            Me.dcFlagRataIH4 = MyBase.Columns("FlagRataIH4")
            Me.dcFlagRataIIH4 = MyBase.Columns("FlagRataIIH4")
            Me.dcFlagRataIIIH4 = MyBase.Columns("FlagRataIIIH4")
            Me.dcFlagRataIVH4 = MyBase.Columns("FlagRataIVH4")
            Me.dcFlagRataVH4 = MyBase.Columns("FlagRataVH4")
            Me.dcTotCreCorrH4 = MyBase.Columns("TotCreCorrH4")
            Me.dcFlagRataI3H = MyBase.Columns("FlagRataI3H")
            Me.dcFlagRataII3H = MyBase.Columns("FlagRataII3H")
            Me.dcFlagRataIII3H = MyBase.Columns("FlagRataIII3H")
            Me.dcTotCreCorr3H = MyBase.Columns("TotCreCorr3H")
            Me.dcNoTrasfF243H = MyBase.Columns("NoTrasfF243H")
            Me.dcFlagRataITecnL1 = MyBase.Columns("FlagRataITecnL1")
            Me.dcFlagRataIITecnL1 = MyBase.Columns("FlagRataIITecnL1")
            Me.dcFlagRataIIITecnL1 = MyBase.Columns("FlagRataIIITecnL1")
            Me.dcNumRate3L = MyBase.Columns("NumRate3L")
            Me.dcRataI3L = MyBase.Columns("RataI3L")
            Me.dcRataII3L = MyBase.Columns("RataII3L")
            Me.dcRataIII3L = MyBase.Columns("RataIII3L")
            Me.dcAnno3L = MyBase.Columns("Anno3L")
            Me.dcNoTrasfF243L = MyBase.Columns("NoTrasfF243L")
            Me.dcFlagRataI3L = MyBase.Columns("FlagRataI3L")
            Me.dcFlagRataII3L = MyBase.Columns("FlagRataII3L")
            Me.dcFlagRataIII3L = MyBase.Columns("FlagRataIII3L")
            Me.dcTotCreCorr3L = MyBase.Columns("TotCreCorr3L")
            Me.dcAnnoH3 = MyBase.Columns("AnnoH3")
            Me.dcCreGenH3 = MyBase.Columns("CreGenH3")
            Me.dcCreFebH3 = MyBase.Columns("CreFebH3")
            Me.dcCreMarH3 = MyBase.Columns("CreMarH3")
            Me.dcCreAprH3 = MyBase.Columns("CreAprH3")
            Me.dcCreMagH3 = MyBase.Columns("CreMagH3")
            Me.dcCreGiuH3 = MyBase.Columns("CreGiuH3")
            Me.dcCreLugH3 = MyBase.Columns("CreLugH3")
            Me.dcCreAgoH3 = MyBase.Columns("CreAgoH3")
            Me.dcCreSetH3 = MyBase.Columns("CreSetH3")
            Me.dcCreOttH3 = MyBase.Columns("CreOttH3")
            Me.dcCreNovH3 = MyBase.Columns("CreNovH3")
            Me.dcCreDicH3 = MyBase.Columns("CreDicH3")
            Me.dcImpDaPDS = MyBase.Columns("ImpDaPDS")
            Me.dcNoTrasfF24I2 = MyBase.Columns("NoTrasfF24I2")
            Me.dcAnnoP8 = MyBase.Columns("AnnoP8")
            Me.dcCreP8I = MyBase.Columns("CreP8I")
            Me.dcCreP8II = MyBase.Columns("CreP8II")
            Me.dcCreP8III = MyBase.Columns("CreP8III")
            Me.dcNoTrasfF24I9 = MyBase.Columns("NoTrasfF24I9")
            Me.dcAnnoI9 = MyBase.Columns("AnnoI9")
            Me.dcTrasfF24_11 = MyBase.Columns("TrasfF24_11")
            Me.dcAnnoL5 = MyBase.Columns("AnnoL5")
            Me.dcCredCedN2 = MyBase.Columns("CredCedN2")
            Me.dcCredCedP3 = MyBase.Columns("CredCedP3")
            Me.dcAnnoP3 = MyBase.Columns("AnnoP3")
            Me.dcAnnoS1 = MyBase.Columns("AnnoS1")
            Me.dcAnnoL7 = MyBase.Columns("AnnoL7")
            Me.dcAnnoM8 = MyBase.Columns("AnnoM8")
            Me.dcAnnoG8 = MyBase.Columns("AnnoG8")
            Me.dcAnnoN3 = MyBase.Columns("AnnoN3")
            Me.dcTrimSolRif23 = MyBase.Columns("TrimSolRif23")
            Me.dcAnnoRicCre23 = MyBase.Columns("AnnoRicCre23")
            Me.dcCalU3 = MyBase.Columns("CalU3")
            Me.dcNoTrasfF2423 = MyBase.Columns("NoTrasfF2423")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
    End Class
    
End Class

Partial Public Class ds750_097
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_097DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        
        Private Sub InitClass()
            Me.dcFLAG = New Global.System.Data.DataColumn("FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            Me.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New Global.System.Data.DataColumn("DatVar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            Me.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New Global.System.Data.DataColumn("OraVar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            Me.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New Global.System.Data.DataColumn("FlagEdit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            Me.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadreDic = New Global.System.Data.DataColumn("ChiavePadreDic", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", true)
            Me.Columns.Add(Me.dcChiavePadreDic)
            Me.dcChiavePadreCustom = New Global.System.Data.DataColumn("ChiavePadreCustom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", true)
            Me.Columns.Add(Me.dcChiavePadreCustom)
            Me.dcChiaveCustom = New Global.System.Data.DataColumn("ChiaveCustom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", true)
            Me.Columns.Add(Me.dcChiaveCustom)
            Me.dcChiaveMov = New Global.System.Data.DataColumn("ChiaveMov", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcChiaveMov.MaxLength = 4
            Me.dcChiaveMov.ExtendedProperties.Add("PK", true)
            Me.Columns.Add(Me.dcChiaveMov)
            Me.dcTipo = New Global.System.Data.DataColumn("Tipo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcTipo.MaxLength = 2
            Me.dcTipo.ExtendedProperties.Add("PK", true)
            Me.Columns.Add(Me.dcTipo)
            Me.dcKeyDescr = New Global.System.Data.DataColumn("KeyDescr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcKeyDescr.MaxLength = 60
            Me.dcKeyDescr.ExtendedProperties.Add("PK", true)
            Me.Columns.Add(Me.dcKeyDescr)
            Me.dcU1c2 = New Global.System.Data.DataColumn("U1c2", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.dcU1c2.ExtendedProperties.Add("PK", true)
            Me.Columns.Add(Me.dcU1c2)
            Me.dcCalcolo = New Global.System.Data.DataColumn("Calcolo", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalcolo)
            Me.dcU1Des = New Global.System.Data.DataColumn("U1Des", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcU1Des.MaxLength = 60
            Me.Columns.Add(Me.dcU1Des)
            Me.dcU2 = New Global.System.Data.DataColumn("U2", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU2)
            Me.dcU3 = New Global.System.Data.DataColumn("U3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU3)
            Me.dcU5DiCui = New Global.System.Data.DataColumn("U5DiCui", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU5DiCui)
            Me.dcU5DiCui2 = New Global.System.Data.DataColumn("U5DiCui2", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU5DiCui2)
            Me.dcU5DiCuiB2 = New Global.System.Data.DataColumn("U5DiCuiB2", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU5DiCuiB2)
            Me.dcU5DiCuiC2 = New Global.System.Data.DataColumn("U5DiCuiC2", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU5DiCuiC2)
            Me.dcU5DiCuiD2 = New Global.System.Data.DataColumn("U5DiCuiD2", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU5DiCuiD2)
            Me.dcU5DiCuiE2 = New Global.System.Data.DataColumn("U5DiCuiE2", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU5DiCuiE2)
            Me.dcU5DiCuiF2 = New Global.System.Data.DataColumn("U5DiCuiF2", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU5DiCuiF2)
            Me.dcU5 = New Global.System.Data.DataColumn("U5", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU5)
            Me.dcU6 = New Global.System.Data.DataColumn("U6", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU6)
            Me.dcU6Prec = New Global.System.Data.DataColumn("U6Prec", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU6Prec)
            Me.dcU7Rit = New Global.System.Data.DataColumn("U7Rit", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU7Rit)
            Me.dcU7IvaPerAcc = New Global.System.Data.DataColumn("U7IvaPerAcc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU7IvaPerAcc)
            Me.dcU7IvaSal = New Global.System.Data.DataColumn("U7IvaSal", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU7IvaSal)
            Me.dcU7IresAcc = New Global.System.Data.DataColumn("U7IresAcc", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU7IresAcc)
            Me.dcU7IresSal = New Global.System.Data.DataColumn("U7IresSal", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU7IresSal)
            Me.dcU7ImpSost = New Global.System.Data.DataColumn("U7ImpSost", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU7ImpSost)
            Me.dcU7Irap = New Global.System.Data.DataColumn("U7Irap", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU7Irap)
            Me.dcU7Prec = New Global.System.Data.DataColumn("U7Prec", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU7Prec)
            Me.dcU8 = New Global.System.Data.DataColumn("U8", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU8)
            Me.dcU8Prec = New Global.System.Data.DataColumn("U8Prec", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU8Prec)
            Me.dcU9c1 = New Global.System.Data.DataColumn("U9c1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU9c1)
            Me.dcU9c3 = New Global.System.Data.DataColumn("U9c3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU9c3)
            Me.dcU9Prec = New Global.System.Data.DataColumn("U9Prec", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU9Prec)
            Me.dcU10 = New Global.System.Data.DataColumn("U10", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU10)
            Me.dcU11 = New Global.System.Data.DataColumn("U11", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU11)
            Me.dcU11Prec = New Global.System.Data.DataColumn("U11Prec", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU11Prec)
            Me.dcU12 = New Global.System.Data.DataColumn("U12", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU12)
            Me.dcU12daF24 = New Global.System.Data.DataColumn("U12daF24", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU12daF24)
            Me.dcU17DiCuic1 = New Global.System.Data.DataColumn("U17DiCuic1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU17DiCuic1)
            Me.dcU17DiCuic2 = New Global.System.Data.DataColumn("U17DiCuic2", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU17DiCuic2)
            Me.dcU17DiCuic3 = New Global.System.Data.DataColumn("U17DiCuic3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU17DiCuic3)
            Me.dcU17DiCuic4 = New Global.System.Data.DataColumn("U17DiCuic4", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU17DiCuic4)
            Me.dcU17DiCuic5 = New Global.System.Data.DataColumn("U17DiCuic5", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU17DiCuic5)
            Me.dcU17DiCuic6 = New Global.System.Data.DataColumn("U17DiCuic6", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU17DiCuic6)
            Me.dcU17DiCuic7 = New Global.System.Data.DataColumn("U17DiCuic7", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU17DiCuic7)
            Me.dcU17DiCuic8 = New Global.System.Data.DataColumn("U17DiCuic8", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU17DiCuic8)
            Me.dcU17DiCuic9 = New Global.System.Data.DataColumn("U17DiCuic9", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU17DiCuic9)
            Me.dcU17DiCuic10 = New Global.System.Data.DataColumn("U17DiCuic10", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU17DiCuic10)
            Me.dcU17DiCuic11 = New Global.System.Data.DataColumn("U17DiCuic11", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU17DiCuic11)
            Me.dcS10_1_ResF24 = New Global.System.Data.DataColumn("S10_1_ResF24", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcS10_1_ResF24)
            Me.dcS11DiCuiIres = New Global.System.Data.DataColumn("S11DiCuiIres", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcS11DiCuiIres)
            Me.dcTrasfF24_1 = New Global.System.Data.DataColumn("TrasfF24_1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTrasfF24_1)
            Me.dcTrasfF24_2 = New Global.System.Data.DataColumn("TrasfF24_2", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTrasfF24_2)
            Me.dcTrasfF24_3 = New Global.System.Data.DataColumn("TrasfF24_3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTrasfF24_3)
            Me.dcDiCuiRegIst = New Global.System.Data.DataColumn("DiCuiRegIst", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcDiCuiRegIst)
            Me.dcDiCui2007Aut = New Global.System.Data.DataColumn("DiCui2007Aut", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcDiCui2007Aut)
            Me.dcDiCui2007Ist = New Global.System.Data.DataColumn("DiCui2007Ist", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcDiCui2007Ist)
            Me.dcContrCO2_50 = New Global.System.Data.DataColumn("ContrCO2_50", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcContrCO2_50)
            Me.dcContrCO2_95 = New Global.System.Data.DataColumn("ContrCO2_95", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcContrCO2_95)
            Me.dcContrCO2_120 = New Global.System.Data.DataColumn("ContrCO2_120", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcContrCO2_120)
            Me.dcCreA9I = New Global.System.Data.DataColumn("CreA9I", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreA9I)
            Me.dcCreA9II = New Global.System.Data.DataColumn("CreA9II", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreA9II)
            Me.dcCreA9III = New Global.System.Data.DataColumn("CreA9III", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreA9III)
            Me.dcCreA3I = New Global.System.Data.DataColumn("CreA3I", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreA3I)
            Me.dcCreA3II = New Global.System.Data.DataColumn("CreA3II", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreA3II)
            Me.dcCreA3III = New Global.System.Data.DataColumn("CreA3III", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreA3III)
            Me.dcAnnoPersAltQua = New Global.System.Data.DataColumn("AnnoPersAltQua", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoPersAltQua.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoPersAltQua)
            Me.dcAnnoSosCos = New Global.System.Data.DataColumn("AnnoSosCos", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoSosCos.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoSosCos)
            Me.dcTrasfF24_4 = New Global.System.Data.DataColumn("TrasfF24_4", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTrasfF24_4)
            Me.dcAnnoPresIst = New Global.System.Data.DataColumn("AnnoPresIst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoPresIst.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoPresIst)
            Me.dcCreB4I = New Global.System.Data.DataColumn("CreB4I", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreB4I)
            Me.dcCreB4II = New Global.System.Data.DataColumn("CreB4II", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreB4II)
            Me.dcCreB4III = New Global.System.Data.DataColumn("CreB4III", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreB4III)
            Me.dcAnnoInv = New Global.System.Data.DataColumn("AnnoInv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoInv.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoInv)
            Me.dcCalCreA9I = New Global.System.Data.DataColumn("CalCreA9I", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalCreA9I)
            Me.dcCalCreA9II = New Global.System.Data.DataColumn("CalCreA9II", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalCreA9II)
            Me.dcCalCreA9III = New Global.System.Data.DataColumn("CalCreA9III", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalCreA9III)
            Me.dcCalCreA3I = New Global.System.Data.DataColumn("CalCreA3I", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalCreA3I)
            Me.dcCalCreA3II = New Global.System.Data.DataColumn("CalCreA3II", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalCreA3II)
            Me.dcCalCreA3III = New Global.System.Data.DataColumn("CalCreA3III", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalCreA3III)
            Me.dcAnnoCompC2 = New Global.System.Data.DataColumn("AnnoCompC2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoCompC2.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoCompC2)
            Me.dcTotCreCorrA3 = New Global.System.Data.DataColumn("TotCreCorrA3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTotCreCorrA3)
            Me.dcTotCrePrec = New Global.System.Data.DataColumn("TotCrePrec", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTotCrePrec)
            Me.dcTrasfF24_5 = New Global.System.Data.DataColumn("TrasfF24_5", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTrasfF24_5)
            Me.dcIRataC = New Global.System.Data.DataColumn("IRataC", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcIRataC)
            Me.dcIIRataC = New Global.System.Data.DataColumn("IIRataC", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcIIRataC)
            Me.dcIIIRataC = New Global.System.Data.DataColumn("IIIRataC", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcIIIRataC)
            Me.dcAnnoC = New Global.System.Data.DataColumn("AnnoC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoC.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoC)
            Me.dcTrasfF24_6 = New Global.System.Data.DataColumn("TrasfF24_6", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTrasfF24_6)
            Me.dcD150Euro = New Global.System.Data.DataColumn("D150Euro", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcD150Euro)
            Me.dcAnnoCosD1 = New Global.System.Data.DataColumn("AnnoCosD1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoCosD1.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoCosD1)
            Me.dcCreC7I = New Global.System.Data.DataColumn("CreC7I", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreC7I)
            Me.dcCreC7II = New Global.System.Data.DataColumn("CreC7II", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreC7II)
            Me.dcCreC7III = New Global.System.Data.DataColumn("CreC7III", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreC7III)
            Me.dcCalCreC7I = New Global.System.Data.DataColumn("CalCreC7I", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalCreC7I)
            Me.dcCalCreC7II = New Global.System.Data.DataColumn("CalCreC7II", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalCreC7II)
            Me.dcCalCreC7III = New Global.System.Data.DataColumn("CalCreC7III", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalCreC7III)
            Me.dcNoTrasfF24C7 = New Global.System.Data.DataColumn("NoTrasfF24C7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNoTrasfF24C7.MaxLength = 1
            Me.Columns.Add(Me.dcNoTrasfF24C7)
            Me.dcAnnoInvA9 = New Global.System.Data.DataColumn("AnnoInvA9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoInvA9.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoInvA9)
            Me.dcNoTrasfF24A9 = New Global.System.Data.DataColumn("NoTrasfF24A9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNoTrasfF24A9.MaxLength = 1
            Me.Columns.Add(Me.dcNoTrasfF24A9)
            Me.dcRettCredito = New Global.System.Data.DataColumn("RettCredito", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcRettCredito.MaxLength = 1
            Me.Columns.Add(Me.dcRettCredito)
            Me.dcAnnoSosSpe = New Global.System.Data.DataColumn("AnnoSosSpe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoSosSpe.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoSosSpe)
            Me.dcTrasfF24_7 = New Global.System.Data.DataColumn("TrasfF24_7", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTrasfF24_7)
            Me.dcTrasfF24_8 = New Global.System.Data.DataColumn("TrasfF24_8", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTrasfF24_8)
            Me.dcAnnoInv62 = New Global.System.Data.DataColumn("AnnoInv62", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoInv62.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoInv62)
            Me.dcAnnoRicCreImpE9 = New Global.System.Data.DataColumn("AnnoRicCreImpE9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoRicCreImpE9.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoRicCreImpE9)
            Me.dcAnnoRifCreD8 = New Global.System.Data.DataColumn("AnnoRifCreD8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoRifCreD8.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoRifCreD8)
            Me.dcCredCedIntBancD = New Global.System.Data.DataColumn("CredCedIntBancD", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCredCedIntBancD)
            Me.dcU12DiCuiArt1D3 = New Global.System.Data.DataColumn("U12DiCuiArt1D3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU12DiCuiArt1D3)
            Me.dcCredCedIntBancD3 = New Global.System.Data.DataColumn("CredCedIntBancD3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCredCedIntBancD3)
            Me.dcAnnoRifCreD3 = New Global.System.Data.DataColumn("AnnoRifCreD3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoRifCreD3.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoRifCreD3)
            Me.dcTotCreCorrDiCui = New Global.System.Data.DataColumn("TotCreCorrDiCui", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTotCreCorrDiCui)
            Me.dcCredAnnCorr1 = New Global.System.Data.DataColumn("CredAnnCorr1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCredAnnCorr1)
            Me.dcCredAnnCorr2 = New Global.System.Data.DataColumn("CredAnnCorr2", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCredAnnCorr2)
            Me.dcCredAnnCorr3 = New Global.System.Data.DataColumn("CredAnnCorr3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCredAnnCorr3)
            Me.dcAnnoErogLib = New Global.System.Data.DataColumn("AnnoErogLib", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoErogLib.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoErogLib)
            Me.dcPerIniUtCred = New Global.System.Data.DataColumn("PerIniUtCred", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcPerIniUtCred.MaxLength = 6
            Me.Columns.Add(Me.dcPerIniUtCred)
            Me.dcAnnoConcE4 = New Global.System.Data.DataColumn("AnnoConcE4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoConcE4.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoConcE4)
            Me.dcAnnoCredG1 = New Global.System.Data.DataColumn("AnnoCredG1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoCredG1.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoCredG1)
            Me.dcPeriodoUtCreF9 = New Global.System.Data.DataColumn("PeriodoUtCreF9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcPeriodoUtCreF9.MaxLength = 6
            Me.Columns.Add(Me.dcPeriodoUtCreF9)
            Me.dcAnnoSostF9 = New Global.System.Data.DataColumn("AnnoSostF9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoSostF9.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoSostF9)
            Me.dcAnnoRicCreF1 = New Global.System.Data.DataColumn("AnnoRicCreF1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoRicCreF1.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoRicCreF1)
            Me.dcAnnoSostCosti = New Global.System.Data.DataColumn("AnnoSostCosti", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoSostCosti.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoSostCosti)
            Me.dcCredCedIntBancD2 = New Global.System.Data.DataColumn("CredCedIntBancD2", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCredCedIntBancD2)
            Me.dcAnnoSostSpesaB9 = New Global.System.Data.DataColumn("AnnoSostSpesaB9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoSostSpesaB9.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoSostSpesaB9)
            Me.dcAnnoH4 = New Global.System.Data.DataColumn("AnnoH4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoH4.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoH4)
            Me.dcRataIH4 = New Global.System.Data.DataColumn("RataIH4", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIH4)
            Me.dcRataIIH4 = New Global.System.Data.DataColumn("RataIIH4", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIIH4)
            Me.dcRataIIIH4 = New Global.System.Data.DataColumn("RataIIIH4", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIIIH4)
            Me.dcRataIVH4 = New Global.System.Data.DataColumn("RataIVH4", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIVH4)
            Me.dcRataVH4 = New Global.System.Data.DataColumn("RataVH4", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataVH4)
            Me.dcAnno3H = New Global.System.Data.DataColumn("Anno3H", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnno3H.MaxLength = 4
            Me.Columns.Add(Me.dcAnno3H)
            Me.dcRataI3H = New Global.System.Data.DataColumn("RataI3H", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataI3H)
            Me.dcRataII3H = New Global.System.Data.DataColumn("RataII3H", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataII3H)
            Me.dcRataIII3H = New Global.System.Data.DataColumn("RataIII3H", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIII3H)
            Me.dcRataIV3H = New Global.System.Data.DataColumn("RataIV3H", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIV3H)
            Me.dcRataV3H = New Global.System.Data.DataColumn("RataV3H", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataV3H)
            Me.dcAnnoH8 = New Global.System.Data.DataColumn("AnnoH8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoH8.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoH8)
            Me.dcDiCuiCredH8 = New Global.System.Data.DataColumn("DiCuiCredH8", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcDiCuiCredH8)
            Me.dcDiCuiCredH9 = New Global.System.Data.DataColumn("DiCuiCredH9", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcDiCuiCredH9)
            Me.dcAnnoI1 = New Global.System.Data.DataColumn("AnnoI1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoI1.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoI1)
            Me.dcDiCuiCredI1 = New Global.System.Data.DataColumn("DiCuiCredI1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcDiCuiCredI1)
            Me.dcDiCuiCredI6 = New Global.System.Data.DataColumn("DiCuiCredI6", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcDiCuiCredI6)
            Me.dcDiCuiCredI7 = New Global.System.Data.DataColumn("DiCuiCredI7", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcDiCuiCredI7)
            Me.dcAnnoI8 = New Global.System.Data.DataColumn("AnnoI8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoI8.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoI8)
            Me.dcDiCuiCredMezzL1 = New Global.System.Data.DataColumn("DiCuiCredMezzL1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcDiCuiCredMezzL1)
            Me.dcRataIMezzL1 = New Global.System.Data.DataColumn("RataIMezzL1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIMezzL1)
            Me.dcRataIIMezzL1 = New Global.System.Data.DataColumn("RataIIMezzL1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIIMezzL1)
            Me.dcRataIIIMezzL1 = New Global.System.Data.DataColumn("RataIIIMezzL1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIIIMezzL1)
            Me.dcDiCuiCredSismaL1 = New Global.System.Data.DataColumn("DiCuiCredSismaL1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcDiCuiCredSismaL1)
            Me.dcRataISismaL1 = New Global.System.Data.DataColumn("RataISismaL1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataISismaL1)
            Me.dcRataIISismaL1 = New Global.System.Data.DataColumn("RataIISismaL1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIISismaL1)
            Me.dcRataIIISismaL1 = New Global.System.Data.DataColumn("RataIIISismaL1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIIISismaL1)
            Me.dcCredInvetTecnL1 = New Global.System.Data.DataColumn("CredInvetTecnL1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCredInvetTecnL1)
            Me.dcRataITecnL1 = New Global.System.Data.DataColumn("RataITecnL1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataITecnL1)
            Me.dcRataIITecnL1 = New Global.System.Data.DataColumn("RataIITecnL1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIITecnL1)
            Me.dcRataIIITecnL1 = New Global.System.Data.DataColumn("RataIIITecnL1", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIIITecnL1)
            Me.dcAnnoL1 = New Global.System.Data.DataColumn("AnnoL1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoL1.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoL1)
            Me.dcNumRateL3 = New Global.System.Data.DataColumn("NumRateL3", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcNumRateL3)
            Me.dcRataIL3 = New Global.System.Data.DataColumn("RataIL3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIL3)
            Me.dcRataIIL3 = New Global.System.Data.DataColumn("RataIIL3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIIL3)
            Me.dcRataIIIL3 = New Global.System.Data.DataColumn("RataIIIL3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIIIL3)
            Me.dcAnnoL3 = New Global.System.Data.DataColumn("AnnoL3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoL3.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoL3)
            Me.dcTrasfF24_9 = New Global.System.Data.DataColumn("TrasfF24_9", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTrasfF24_9)
            Me.dcNoTrasfF24H8 = New Global.System.Data.DataColumn("NoTrasfF24H8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNoTrasfF24H8.MaxLength = 1
            Me.Columns.Add(Me.dcNoTrasfF24H8)
            Me.dcNoTrasfF24H9 = New Global.System.Data.DataColumn("NoTrasfF24H9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNoTrasfF24H9.MaxLength = 1
            Me.Columns.Add(Me.dcNoTrasfF24H9)
            Me.dcNoTrasfF2481 = New Global.System.Data.DataColumn("NoTrasfF2481", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNoTrasfF2481.MaxLength = 1
            Me.Columns.Add(Me.dcNoTrasfF2481)
            Me.dcNoTrasfF24H4 = New Global.System.Data.DataColumn("NoTrasfF24H4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNoTrasfF24H4.MaxLength = 1
            Me.Columns.Add(Me.dcNoTrasfF24H4)
            Me.dcNoTrasfF24H3 = New Global.System.Data.DataColumn("NoTrasfF24H3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNoTrasfF24H3.MaxLength = 1
            Me.Columns.Add(Me.dcNoTrasfF24H3)
            Me.dcCalU5 = New Global.System.Data.DataColumn("CalU5", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalU5)
            Me.dcNoTrasfF24F9 = New Global.System.Data.DataColumn("NoTrasfF24F9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNoTrasfF24F9.MaxLength = 1
            Me.Columns.Add(Me.dcNoTrasfF24F9)
            Me.dcNoTrasfF24C4 = New Global.System.Data.DataColumn("NoTrasfF24C4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNoTrasfF24C4.MaxLength = 1
            Me.Columns.Add(Me.dcNoTrasfF24C4)
            Me.dcU12NoF24 = New Global.System.Data.DataColumn("U12NoF24", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcU12NoF24)
            Me.dcTrasfF24_10 = New Global.System.Data.DataColumn("TrasfF24_10", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTrasfF24_10)
            Me.dcAnnoM4 = New Global.System.Data.DataColumn("AnnoM4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoM4.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoM4)
            Me.dcAnnoI2 = New Global.System.Data.DataColumn("AnnoI2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoI2.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoI2)
            Me.dcDatPresDichI2 = New Global.System.Data.DataColumn("DatPresDichI2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcDatPresDichI2.MaxLength = 8
            Me.Columns.Add(Me.dcDatPresDichI2)
            Me.dcNoTrasfF24L3 = New Global.System.Data.DataColumn("NoTrasfF24L3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNoTrasfF24L3.MaxLength = 1
            Me.Columns.Add(Me.dcNoTrasfF24L3)
            Me.dcFlagRataIL3 = New Global.System.Data.DataColumn("FlagRataIL3", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataIL3)
            Me.dcFlagRataIIL3 = New Global.System.Data.DataColumn("FlagRataIIL3", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataIIL3)
            Me.dcFlagRataIIIL3 = New Global.System.Data.DataColumn("FlagRataIIIL3", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataIIIL3)
            Me.dcTotCreCorrL3 = New Global.System.Data.DataColumn("TotCreCorrL3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTotCreCorrL3)
            Me.dcCredSpettL3 = New Global.System.Data.DataColumn("CredSpettL3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCredSpettL3)
            Me.dcAnnoPrecL3 = New Global.System.Data.DataColumn("AnnoPrecL3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoPrecL3.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoPrecL3)
            Me.dcAnnoM5 = New Global.System.Data.DataColumn("AnnoM5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoM5.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoM5)
            Me.dcRataIM5 = New Global.System.Data.DataColumn("RataIM5", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIM5)
            Me.dcRataIIM5 = New Global.System.Data.DataColumn("RataIIM5", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIIM5)
            Me.dcRataIIIM5 = New Global.System.Data.DataColumn("RataIIIM5", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIIIM5)
            Me.dcFlagRataIH4 = New Global.System.Data.DataColumn("FlagRataIH4", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataIH4)
            Me.dcFlagRataIIH4 = New Global.System.Data.DataColumn("FlagRataIIH4", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataIIH4)
            Me.dcFlagRataIIIH4 = New Global.System.Data.DataColumn("FlagRataIIIH4", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataIIIH4)
            Me.dcFlagRataIVH4 = New Global.System.Data.DataColumn("FlagRataIVH4", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataIVH4)
            Me.dcFlagRataVH4 = New Global.System.Data.DataColumn("FlagRataVH4", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataVH4)
            Me.dcTotCreCorrH4 = New Global.System.Data.DataColumn("TotCreCorrH4", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTotCreCorrH4)
            Me.dcFlagRataI3H = New Global.System.Data.DataColumn("FlagRataI3H", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataI3H)
            Me.dcFlagRataII3H = New Global.System.Data.DataColumn("FlagRataII3H", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataII3H)
            Me.dcFlagRataIII3H = New Global.System.Data.DataColumn("FlagRataIII3H", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataIII3H)
            Me.dcTotCreCorr3H = New Global.System.Data.DataColumn("TotCreCorr3H", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTotCreCorr3H)
            Me.dcNoTrasfF243H = New Global.System.Data.DataColumn("NoTrasfF243H", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNoTrasfF243H.MaxLength = 1
            Me.Columns.Add(Me.dcNoTrasfF243H)
            Me.dcFlagRataITecnL1 = New Global.System.Data.DataColumn("FlagRataITecnL1", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataITecnL1)
            Me.dcFlagRataIITecnL1 = New Global.System.Data.DataColumn("FlagRataIITecnL1", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataIITecnL1)
            Me.dcFlagRataIIITecnL1 = New Global.System.Data.DataColumn("FlagRataIIITecnL1", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataIIITecnL1)
            Me.dcNumRate3L = New Global.System.Data.DataColumn("NumRate3L", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcNumRate3L)
            Me.dcRataI3L = New Global.System.Data.DataColumn("RataI3L", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataI3L)
            Me.dcRataII3L = New Global.System.Data.DataColumn("RataII3L", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataII3L)
            Me.dcRataIII3L = New Global.System.Data.DataColumn("RataIII3L", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcRataIII3L)
            Me.dcAnno3L = New Global.System.Data.DataColumn("Anno3L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnno3L.MaxLength = 4
            Me.Columns.Add(Me.dcAnno3L)
            Me.dcNoTrasfF243L = New Global.System.Data.DataColumn("NoTrasfF243L", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNoTrasfF243L.MaxLength = 1
            Me.Columns.Add(Me.dcNoTrasfF243L)
            Me.dcFlagRataI3L = New Global.System.Data.DataColumn("FlagRataI3L", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataI3L)
            Me.dcFlagRataII3L = New Global.System.Data.DataColumn("FlagRataII3L", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataII3L)
            Me.dcFlagRataIII3L = New Global.System.Data.DataColumn("FlagRataIII3L", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcFlagRataIII3L)
            Me.dcTotCreCorr3L = New Global.System.Data.DataColumn("TotCreCorr3L", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTotCreCorr3L)
            Me.dcAnnoH3 = New Global.System.Data.DataColumn("AnnoH3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoH3.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoH3)
            Me.dcCreGenH3 = New Global.System.Data.DataColumn("CreGenH3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreGenH3)
            Me.dcCreFebH3 = New Global.System.Data.DataColumn("CreFebH3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreFebH3)
            Me.dcCreMarH3 = New Global.System.Data.DataColumn("CreMarH3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreMarH3)
            Me.dcCreAprH3 = New Global.System.Data.DataColumn("CreAprH3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreAprH3)
            Me.dcCreMagH3 = New Global.System.Data.DataColumn("CreMagH3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreMagH3)
            Me.dcCreGiuH3 = New Global.System.Data.DataColumn("CreGiuH3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreGiuH3)
            Me.dcCreLugH3 = New Global.System.Data.DataColumn("CreLugH3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreLugH3)
            Me.dcCreAgoH3 = New Global.System.Data.DataColumn("CreAgoH3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreAgoH3)
            Me.dcCreSetH3 = New Global.System.Data.DataColumn("CreSetH3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreSetH3)
            Me.dcCreOttH3 = New Global.System.Data.DataColumn("CreOttH3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreOttH3)
            Me.dcCreNovH3 = New Global.System.Data.DataColumn("CreNovH3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreNovH3)
            Me.dcCreDicH3 = New Global.System.Data.DataColumn("CreDicH3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreDicH3)
            Me.dcImpDaPDS = New Global.System.Data.DataColumn("ImpDaPDS", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcImpDaPDS)
            Me.dcNoTrasfF24I2 = New Global.System.Data.DataColumn("NoTrasfF24I2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNoTrasfF24I2.MaxLength = 1
            Me.Columns.Add(Me.dcNoTrasfF24I2)
            Me.dcAnnoP8 = New Global.System.Data.DataColumn("AnnoP8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoP8.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoP8)
            Me.dcCreP8I = New Global.System.Data.DataColumn("CreP8I", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreP8I)
            Me.dcCreP8II = New Global.System.Data.DataColumn("CreP8II", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreP8II)
            Me.dcCreP8III = New Global.System.Data.DataColumn("CreP8III", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCreP8III)
            Me.dcNoTrasfF24I9 = New Global.System.Data.DataColumn("NoTrasfF24I9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNoTrasfF24I9.MaxLength = 1
            Me.Columns.Add(Me.dcNoTrasfF24I9)
            Me.dcAnnoI9 = New Global.System.Data.DataColumn("AnnoI9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoI9.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoI9)
            Me.dcTrasfF24_11 = New Global.System.Data.DataColumn("TrasfF24_11", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTrasfF24_11)
            Me.dcAnnoL5 = New Global.System.Data.DataColumn("AnnoL5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoL5.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoL5)
            Me.dcCredCedN2 = New Global.System.Data.DataColumn("CredCedN2", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCredCedN2)
            Me.dcCredCedP3 = New Global.System.Data.DataColumn("CredCedP3", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCredCedP3)
            Me.dcAnnoP3 = New Global.System.Data.DataColumn("AnnoP3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoP3.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoP3)
            Me.dcAnnoS1 = New Global.System.Data.DataColumn("AnnoS1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoS1.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoS1)
            Me.dcAnnoL7 = New Global.System.Data.DataColumn("AnnoL7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoL7.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoL7)
            Me.dcAnnoM8 = New Global.System.Data.DataColumn("AnnoM8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoM8.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoM8)
            Me.dcAnnoG8 = New Global.System.Data.DataColumn("AnnoG8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoG8.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoG8)
            Me.dcAnnoN3 = New Global.System.Data.DataColumn("AnnoN3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoN3.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoN3)
            Me.dcTrimSolRif23 = New Global.System.Data.DataColumn("TrimSolRif23", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcTrimSolRif23)
            Me.dcAnnoRicCre23 = New Global.System.Data.DataColumn("AnnoRicCre23", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcAnnoRicCre23.MaxLength = 4
            Me.Columns.Add(Me.dcAnnoRicCre23)
            Me.dcCalU3 = New Global.System.Data.DataColumn("CalU3", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalU3)
            Me.dcNoTrasfF2423 = New Global.System.Data.DataColumn("NoTrasfF2423", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcNoTrasfF2423.MaxLength = 1
            Me.Columns.Add(Me.dcNoTrasfF2423)
            Me.dcSys_NumArc = New Global.System.Data.DataColumn("Sys_NumArc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            Me.Columns.Add(Me.dcSys_NumArc)
            Me.dcSys_Identity = New Global.System.Data.DataColumn("Sys_Identity", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = false
            Me.dcSys_Identity.AutoIncrement = true
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New Global.System.Data.DataColumn("Sys_NumDic", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = false
            Me.Columns.Add(Me.dcSys_NumDic)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Uqc750_097", New Global.System.Data.DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcChiaveMov, Me.dcSys_NumArc}, true))
        End Sub
        
    End Class
    
End Class

Partial Public Class ds750_097
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_097Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_097 As _750_097DataTable

        Public Property FLAG() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.FLAGColumn), Me.dt750_097.FLAGColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.FLAGColumn), value, Me.dt750_097.FLAGColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property DatVar() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.DatVarColumn), Me.dt750_097.DatVarColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.DatVarColumn), value, Me.dt750_097.DatVarColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property OraVar() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.OraVarColumn), Me.dt750_097.OraVarColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.OraVarColumn), value, Me.dt750_097.OraVarColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.FlagEditColumn), Me.dt750_097.FlagEditColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.FlagEditColumn), value, Me.dt750_097.FlagEditColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property ChiavePadreDic() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.ChiavePadreDicColumn), Me.dt750_097.ChiavePadreDicColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.ChiavePadreDicColumn), value, Me.dt750_097.ChiavePadreDicColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.ChiavePadreCustomColumn), Me.dt750_097.ChiavePadreCustomColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.ChiavePadreCustomColumn), value, Me.dt750_097.ChiavePadreCustomColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.ChiaveCustomColumn), Me.dt750_097.ChiaveCustomColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.ChiaveCustomColumn), value, Me.dt750_097.ChiaveCustomColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.ChiaveMovColumn), Me.dt750_097.ChiaveMovColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.ChiaveMovColumn), value, Me.dt750_097.ChiaveMovColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property Tipo() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.TipoColumn), Me.dt750_097.TipoColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.TipoColumn), value, Me.dt750_097.TipoColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property KeyDescr() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.KeyDescrColumn), Me.dt750_097.KeyDescrColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.KeyDescrColumn), value, Me.dt750_097.KeyDescrColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property U1c2() As Short
            Get
                With Me
                    Return .GetFieldShort(.Item(Me.dt750_097.U1c2Column), Me.dt750_097.U1c2Column.ColumnName)
                End With
            End Get
            Set(ByVal value As Short)
                If Not "0|1|2".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna U1c2 della tabella 750_097", value.ToString))
                Else
                    With Me
                        .SetField(Of Short)(.Item(Me.dt750_097.U1c2Column), value, Me.dt750_097.U1c2Column.ColumnName)
                    End With
                End If
            End Set
        End Property

        Public Property Calcolo() As Short
            Get
                With Me
                    Return .GetFieldShort(.Item(Me.dt750_097.CalcoloColumn), Me.dt750_097.CalcoloColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As Short)
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_097", value.ToString))
                Else
                    With Me
                        .SetField(Of Short)(.Item(Me.dt750_097.CalcoloColumn), value, Me.dt750_097.CalcoloColumn.ColumnName)
                    End With
                End If
            End Set
        End Property

        Public Property U1Des() As String
            Get
                With Me
                    Return .GetFieldString(.Item(Me.dt750_097.U1DesColumn), Me.dt750_097.U1DesColumn.ColumnName)
                End With
            End Get
            Set(ByVal value As String)
                With Me
                    .SetField(Of String)(.Item(Me.dt750_097.U1DesColumn), value, Me.dt750_097.U1DesColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property U2() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U2Column), Me.dt750_097.U2Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U2Column), value, Me.dt750_097.U2Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U2(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U2Column), Me.dt750_097.U2Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U3() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U3Column), Me.dt750_097.U3Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U3Column), value, Me.dt750_097.U3Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U3(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U3Column), Me.dt750_097.U3Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U5DiCui() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiColumn), Me.dt750_097.U5DiCuiColumn.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U5DiCuiColumn), value, Me.dt750_097.U5DiCuiColumn.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U5DiCui(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiColumn), Me.dt750_097.U5DiCuiColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U5DiCui2() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCui2Column), Me.dt750_097.U5DiCui2Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U5DiCui2Column), value, Me.dt750_097.U5DiCui2Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U5DiCui2(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCui2Column), Me.dt750_097.U5DiCui2Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U5DiCuiB2() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiB2Column), Me.dt750_097.U5DiCuiB2Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U5DiCuiB2Column), value, Me.dt750_097.U5DiCuiB2Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U5DiCuiB2(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiB2Column), Me.dt750_097.U5DiCuiB2Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U5DiCuiC2() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiC2Column), Me.dt750_097.U5DiCuiC2Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U5DiCuiC2Column), value, Me.dt750_097.U5DiCuiC2Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U5DiCuiC2(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiC2Column), Me.dt750_097.U5DiCuiC2Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U5DiCuiD2() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiD2Column), Me.dt750_097.U5DiCuiD2Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U5DiCuiD2Column), value, Me.dt750_097.U5DiCuiD2Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U5DiCuiD2(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiD2Column), Me.dt750_097.U5DiCuiD2Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U5DiCuiE2() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiE2Column), Me.dt750_097.U5DiCuiE2Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U5DiCuiE2Column), value, Me.dt750_097.U5DiCuiE2Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U5DiCuiE2(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiE2Column), Me.dt750_097.U5DiCuiE2Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U5DiCuiF2() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiF2Column), Me.dt750_097.U5DiCuiF2Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U5DiCuiF2Column), value, Me.dt750_097.U5DiCuiF2Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U5DiCuiF2(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5DiCuiF2Column), Me.dt750_097.U5DiCuiF2Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U5() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5Column), Me.dt750_097.U5Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U5Column), value, Me.dt750_097.U5Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U5(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U5Column), Me.dt750_097.U5Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U6() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U6Column), Me.dt750_097.U6Column.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U6Column), value, Me.dt750_097.U6Column.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U6(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U6Column), Me.dt750_097.U6Column.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U6Prec() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U6PrecColumn), Me.dt750_097.U6PrecColumn.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U6PrecColumn), value, Me.dt750_097.U6PrecColumn.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U6Prec(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U6PrecColumn), Me.dt750_097.U6PrecColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U7Rit() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U7RitColumn), Me.dt750_097.U7RitColumn.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U7RitColumn), value, Me.dt750_097.U7RitColumn.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U7Rit(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U7RitColumn), Me.dt750_097.U7RitColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U7IvaPerAcc() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U7IvaPerAccColumn), Me.dt750_097.U7IvaPerAccColumn.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U7IvaPerAccColumn), value, Me.dt750_097.U7IvaPerAccColumn.ColumnName)
                End With
            End Set
        End Property

        Public ReadOnly Property U7IvaPerAcc(ByVal bolNegative As Boolean) As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U7IvaPerAccColumn), Me.dt750_097.U7IvaPerAccColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property

        Public Property U7IvaSal() As Long
            Get
                With Me
                    Return .GetFieldlong(.Item(Me.dt750_097.U7IvaSalColumn), Me.dt750_097.U7IvaSalColumn.ColumnName, False)
                End With
            End Get
            Set(ByVal value As Long)
                With Me
                    .SetField(Of Long)(.Item(Me.dt750_097.U7IvaSalColumn), value, Me.dt750_097.U7IvaSalColumn.ColumnName)
                End With
            End Set
        End Property
    End Class

End Class

Partial Public Class ds750_097
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_097Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property U7IvaSal(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7IvaSalColumn), Me.dt750_097.U7IvaSalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U7IresAcc() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7IresAccColumn), Me.dt750_097.U7IresAccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U7IresAccColumn), value, Me.dt750_097.U7IresAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U7IresAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7IresAccColumn), Me.dt750_097.U7IresAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U7IresSal() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7IresSalColumn), Me.dt750_097.U7IresSalColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U7IresSalColumn), value, Me.dt750_097.U7IresSalColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U7IresSal(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7IresSalColumn), Me.dt750_097.U7IresSalColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U7ImpSost() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7ImpSostColumn), Me.dt750_097.U7ImpSostColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U7ImpSostColumn), value, Me.dt750_097.U7ImpSostColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U7ImpSost(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7ImpSostColumn), Me.dt750_097.U7ImpSostColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U7Irap() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7IrapColumn), Me.dt750_097.U7IrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U7IrapColumn), value, Me.dt750_097.U7IrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U7Irap(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7IrapColumn), Me.dt750_097.U7IrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U7Prec() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7PrecColumn), Me.dt750_097.U7PrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U7PrecColumn), value, Me.dt750_097.U7PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U7Prec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U7PrecColumn), Me.dt750_097.U7PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U8() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U8Column), Me.dt750_097.U8Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U8Column), value, Me.dt750_097.U8Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U8(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U8Column), Me.dt750_097.U8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U8Prec() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U8PrecColumn), Me.dt750_097.U8PrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U8PrecColumn), value, Me.dt750_097.U8PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U8Prec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U8PrecColumn), Me.dt750_097.U8PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U9c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U9c1Column), Me.dt750_097.U9c1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U9c1Column), value, Me.dt750_097.U9c1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U9c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U9c1Column), Me.dt750_097.U9c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U9c3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U9c3Column), Me.dt750_097.U9c3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U9c3Column), value, Me.dt750_097.U9c3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U9c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U9c3Column), Me.dt750_097.U9c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U9Prec() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U9PrecColumn), Me.dt750_097.U9PrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U9PrecColumn), value, Me.dt750_097.U9PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U9Prec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U9PrecColumn), Me.dt750_097.U9PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U10() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U10Column), Me.dt750_097.U10Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U10Column), value, Me.dt750_097.U10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U10(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U10Column), Me.dt750_097.U10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U11() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U11Column), Me.dt750_097.U11Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U11Column), value, Me.dt750_097.U11Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U11(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U11Column), Me.dt750_097.U11Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U11Prec() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U11PrecColumn), Me.dt750_097.U11PrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U11PrecColumn), value, Me.dt750_097.U11PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U11Prec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U11PrecColumn), Me.dt750_097.U11PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U12() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U12Column), Me.dt750_097.U12Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U12Column), value, Me.dt750_097.U12Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U12(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U12Column), Me.dt750_097.U12Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U12daF24() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U12daF24Column), Me.dt750_097.U12daF24Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U12daF24Column), value, Me.dt750_097.U12daF24Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U12daF24(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U12daF24Column), Me.dt750_097.U12daF24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U17DiCuic1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic1Column), Me.dt750_097.U17DiCuic1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U17DiCuic1Column), value, Me.dt750_097.U17DiCuic1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U17DiCuic1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic1Column), Me.dt750_097.U17DiCuic1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U17DiCuic2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic2Column), Me.dt750_097.U17DiCuic2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U17DiCuic2Column), value, Me.dt750_097.U17DiCuic2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U17DiCuic2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic2Column), Me.dt750_097.U17DiCuic2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U17DiCuic3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic3Column), Me.dt750_097.U17DiCuic3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U17DiCuic3Column), value, Me.dt750_097.U17DiCuic3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U17DiCuic3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic3Column), Me.dt750_097.U17DiCuic3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U17DiCuic4() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic4Column), Me.dt750_097.U17DiCuic4Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U17DiCuic4Column), value, Me.dt750_097.U17DiCuic4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U17DiCuic4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic4Column), Me.dt750_097.U17DiCuic4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U17DiCuic5() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic5Column), Me.dt750_097.U17DiCuic5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U17DiCuic5Column), value, Me.dt750_097.U17DiCuic5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U17DiCuic5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic5Column), Me.dt750_097.U17DiCuic5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U17DiCuic6() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic6Column), Me.dt750_097.U17DiCuic6Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U17DiCuic6Column), value, Me.dt750_097.U17DiCuic6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U17DiCuic6(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic6Column), Me.dt750_097.U17DiCuic6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property U17DiCuic7() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic7Column), Me.dt750_097.U17DiCuic7Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U17DiCuic7Column), value, Me.dt750_097.U17DiCuic7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U17DiCuic7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic7Column), Me.dt750_097.U17DiCuic7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property U17DiCuic8() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_097.U17DiCuic8Column), Me.dt750_097.U17DiCuic8Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_097.U17DiCuic8Column), value, Me.dt750_097.U17DiCuic8Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_097
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_097Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Overloads ReadOnly Property TrasfF24_4([bolNegative] As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_4Column), Me.dt750_097.TrasfF24_4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoPresIst As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoPresIstColumn), Me.dt750_097.AnnoPresIstColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_097.AnnoPresIstColumn), value, Me.dt750_097.AnnoPresIstColumn.ColumnName)
            End Set
        End Property
        
        Public Property CreB4I As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreB4IColumn), Me.dt750_097.CreB4IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.CreB4IColumn), value, Me.dt750_097.CreB4IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreB4I([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreB4IColumn), Me.dt750_097.CreB4IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreB4II As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreB4IIColumn), Me.dt750_097.CreB4IIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.CreB4IIColumn), value, Me.dt750_097.CreB4IIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreB4II([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreB4IIColumn), Me.dt750_097.CreB4IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreB4III As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreB4IIIColumn), Me.dt750_097.CreB4IIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.CreB4IIIColumn), value, Me.dt750_097.CreB4IIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreB4III([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreB4IIIColumn), Me.dt750_097.CreB4IIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoInv As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoInvColumn), Me.dt750_097.AnnoInvColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_097.AnnoInvColumn), value, Me.dt750_097.AnnoInvColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalCreA9I As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalCreA9IColumn), Me.dt750_097.CalCreA9IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_097.CalCreA9IColumn), value, Me.dt750_097.CalCreA9IColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalCreA9II As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalCreA9IIColumn), Me.dt750_097.CalCreA9IIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_097.CalCreA9IIColumn), value, Me.dt750_097.CalCreA9IIColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalCreA9III As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalCreA9IIIColumn), Me.dt750_097.CalCreA9IIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_097.CalCreA9IIIColumn), value, Me.dt750_097.CalCreA9IIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalCreA3I As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalCreA3IColumn), Me.dt750_097.CalCreA3IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_097.CalCreA3IColumn), value, Me.dt750_097.CalCreA3IColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalCreA3II As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalCreA3IIColumn), Me.dt750_097.CalCreA3IIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_097.CalCreA3IIColumn), value, Me.dt750_097.CalCreA3IIColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalCreA3III As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalCreA3IIIColumn), Me.dt750_097.CalCreA3IIIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_097.CalCreA3IIIColumn), value, Me.dt750_097.CalCreA3IIIColumn.ColumnName)
            End Set
        End Property
        
        Public Property AnnoCompC2 As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoCompC2Column), Me.dt750_097.AnnoCompC2Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_097.AnnoCompC2Column), value, Me.dt750_097.AnnoCompC2Column.ColumnName)
            End Set
        End Property
        
        Public Property TotCreCorrA3 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TotCreCorrA3Column), Me.dt750_097.TotCreCorrA3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_097.TotCreCorrA3Column), value, Me.dt750_097.TotCreCorrA3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotCreCorrA3([bolNegative] As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TotCreCorrA3Column), Me.dt750_097.TotCreCorrA3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotCrePrec As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TotCrePrecColumn), Me.dt750_097.TotCrePrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_097.TotCrePrecColumn), value, Me.dt750_097.TotCrePrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotCrePrec([bolNegative] As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TotCrePrecColumn), Me.dt750_097.TotCrePrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TrasfF24_5 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_5Column), Me.dt750_097.TrasfF24_5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_097.TrasfF24_5Column), value, Me.dt750_097.TrasfF24_5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TrasfF24_5([bolNegative] As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_5Column), Me.dt750_097.TrasfF24_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IRataC As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.IRataCColumn), Me.dt750_097.IRataCColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.IRataCColumn), value, Me.dt750_097.IRataCColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IRataC([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.IRataCColumn), Me.dt750_097.IRataCColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IIRataC As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.IIRataCColumn), Me.dt750_097.IIRataCColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.IIRataCColumn), value, Me.dt750_097.IIRataCColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IIRataC([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.IIRataCColumn), Me.dt750_097.IIRataCColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IIIRataC As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.IIIRataCColumn), Me.dt750_097.IIIRataCColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.IIIRataCColumn), value, Me.dt750_097.IIIRataCColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IIIRataC([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.IIIRataCColumn), Me.dt750_097.IIIRataCColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoC As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoCColumn), Me.dt750_097.AnnoCColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_097.AnnoCColumn), value, Me.dt750_097.AnnoCColumn.ColumnName)
            End Set
        End Property
        
        Public Property TrasfF24_6 As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_6Column), Me.dt750_097.TrasfF24_6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_097.TrasfF24_6Column), value, Me.dt750_097.TrasfF24_6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TrasfF24_6([bolNegative] As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_6Column), Me.dt750_097.TrasfF24_6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D150Euro As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.D150EuroColumn), Me.dt750_097.D150EuroColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_097.D150EuroColumn), value, Me.dt750_097.D150EuroColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D150Euro([bolNegative] As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.D150EuroColumn), Me.dt750_097.D150EuroColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoCosD1 As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoCosD1Column), Me.dt750_097.AnnoCosD1Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dt750_097.AnnoCosD1Column), value, Me.dt750_097.AnnoCosD1Column.ColumnName)
            End Set
        End Property
        
        Public Property CreC7I As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreC7IColumn), Me.dt750_097.CreC7IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.CreC7IColumn), value, Me.dt750_097.CreC7IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreC7I([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreC7IColumn), Me.dt750_097.CreC7IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreC7II As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreC7IIColumn), Me.dt750_097.CreC7IIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.CreC7IIColumn), value, Me.dt750_097.CreC7IIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreC7II([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreC7IIColumn), Me.dt750_097.CreC7IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreC7III As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreC7IIIColumn), Me.dt750_097.CreC7IIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_097.CreC7IIIColumn), value, Me.dt750_097.CreC7IIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreC7III([bolNegative] As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreC7IIIColumn), Me.dt750_097.CreC7IIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CalCreC7I As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalCreC7IColumn), Me.dt750_097.CalCreC7IColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_097.CalCreC7IColumn), value, Me.dt750_097.CalCreC7IColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalCreC7II As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalCreC7IIColumn), Me.dt750_097.CalCreC7IIColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dt750_097.CalCreC7IIColumn), value, Me.dt750_097.CalCreC7IIColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_097
    Inherits DataSetBase

    Partial Public Class _750_097Row
        Inherits DataRowBase

#Region "Gestione Colonne"
        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Valore di competenza per l'anno 
        '''(H-4) 
        ''' MAX_LENGTH 4
        ''' FORMAT ####
        ''' </summary>
        Public Property AnnoH4() As String
            Get
                Return Me.GetFieldString(Me(dt750_097.AnnoH4Column), dt750_097.AnnoH4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_097.AnnoH4Column), Value, dt750_097.AnnoH4Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata I  (H-4) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIH4() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIH4Column), dt750_097.RataIH4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIH4Column), Value, dt750_097.RataIH4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIH4(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIH4Column), dt750_097.RataIH4Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata II  (H-4) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIIH4() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIIH4Column), dt750_097.RataIIH4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIIH4Column), Value, dt750_097.RataIIH4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIIH4(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIIH4Column), dt750_097.RataIIH4Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata III  (H-4) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIIIH4() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIIIH4Column), dt750_097.RataIIIH4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIIIH4Column), Value, dt750_097.RataIIIH4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIIIH4(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIIIH4Column), dt750_097.RataIIIH4Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata IV  (H-4) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIVH4() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIVH4Column), dt750_097.RataIVH4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIVH4Column), Value, dt750_097.RataIVH4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIVH4(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIVH4Column), dt750_097.RataIVH4Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata V  (H-4) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataVH4() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataVH4Column), dt750_097.RataVH4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataVH4Column), Value, dt750_097.RataVH4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataVH4(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataVH4Column), dt750_097.RataVH4Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Valore di competenza per l'anno 
        '''(H-3) 
        ''' MAX_LENGTH 4
        ''' FORMAT ####
        ''' </summary>
        Public Property Anno3H() As String
            Get
                Return Me.GetFieldString(Me(dt750_097.Anno3HColumn), dt750_097.Anno3HColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_097.Anno3HColumn), Value, dt750_097.Anno3HColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata I  (H-3) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataI3H() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataI3HColumn), dt750_097.RataI3HColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataI3HColumn), Value, dt750_097.RataI3HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataI3H(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataI3HColumn), dt750_097.RataI3HColumn.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata II  (H-3) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataII3H() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataII3HColumn), dt750_097.RataII3HColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataII3HColumn), Value, dt750_097.RataII3HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataII3H(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataII3HColumn), dt750_097.RataII3HColumn.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata III  (H-3) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIII3H() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIII3HColumn), dt750_097.RataIII3HColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIII3HColumn), Value, dt750_097.RataIII3HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIII3H(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIII3HColumn), dt750_097.RataIII3HColumn.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata IV  (H-3) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIV3H() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIV3HColumn), dt750_097.RataIV3HColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIV3HColumn), Value, dt750_097.RataIV3HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIV3H(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIV3HColumn), dt750_097.RataIV3HColumn.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata V  (H-3) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataV3H() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataV3HColumn), dt750_097.RataV3HColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataV3HColumn), Value, dt750_097.RataV3HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataV3H(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataV3HColumn), dt750_097.RataV3HColumn.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Valore di competenza per l'anno 
        '''(H-8) 
        ''' MAX_LENGTH 4
        ''' FORMAT ####
        ''' </summary>
        Public Property AnnoH8() As String
            Get
                Return Me.GetFieldString(Me(dt750_097.AnnoH8Column), dt750_097.AnnoH8Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_097.AnnoH8Column), Value, dt750_097.AnnoH8Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata III ex articolo 11 del decreto legge 16/2012 (H-8) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property DiCuiCredH8() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredH8Column), dt750_097.DiCuiCredH8Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.DiCuiCredH8Column), Value, dt750_097.DiCuiCredH8Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiCuiCredH8(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredH8Column), dt750_097.DiCuiCredH8Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata IV ex articolo 11 del decreto legge 16 del 2012 (H-9) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property DiCuiCredH9() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredH9Column), dt750_097.DiCuiCredH9Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.DiCuiCredH9Column), Value, dt750_097.DiCuiCredH9Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiCuiCredH9(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredH9Column), dt750_097.DiCuiCredH9Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Valore di competenza per l'anno 
        '''(I-1) 
        ''' MAX_LENGTH 4
        ''' FORMAT ####
        ''' </summary>
        Public Property AnnoI1() As String
            Get
                Return Me.GetFieldString(Me(dt750_097.AnnoI1Column), dt750_097.AnnoI1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_097.AnnoI1Column), Value, dt750_097.AnnoI1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata I ex articolo 11 del decreto legge 16/2012 (I-1) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property DiCuiCredI1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredI1Column), dt750_097.DiCuiCredI1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.DiCuiCredI1Column), Value, dt750_097.DiCuiCredI1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiCuiCredI1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredI1Column), dt750_097.DiCuiCredI1Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata VI ex articolo 11 del decreto legge 16/2012 (I-6) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property DiCuiCredI6() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredI6Column), dt750_097.DiCuiCredI6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.DiCuiCredI6Column), Value, dt750_097.DiCuiCredI6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiCuiCredI6(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredI6Column), dt750_097.DiCuiCredI6Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata VII ex articolo 11 del decreto legge 16/2012 (I-7) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property DiCuiCredI7() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredI7Column), dt750_097.DiCuiCredI7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.DiCuiCredI7Column), Value, dt750_097.DiCuiCredI7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiCuiCredI7(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredI7Column), dt750_097.DiCuiCredI7Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Valore di competenza per l'anno 
        '''(I-8) 
        ''' MAX_LENGTH 4
        ''' FORMAT ####
        ''' </summary>
        Public Property AnnoI8() As String
            Get
                Return Me.GetFieldString(Me(dt750_097.AnnoI8Column), dt750_097.AnnoI8Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(dt750_097.AnnoI8Column), Value, dt750_097.AnnoI8Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata I  - di cui credito da mezzanino ai sensi dell'art.1 del DL 16/2012 (L-1) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property DiCuiCredMezzL1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredMezzL1Column), dt750_097.DiCuiCredMezzL1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.DiCuiCredMezzL1Column), Value, dt750_097.DiCuiCredMezzL1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiCuiCredMezzL1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredMezzL1Column), dt750_097.DiCuiCredMezzL1Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata II  - di cui rata mezzanino ai sensi dell'art.1 del DL 16/2012 (L-1) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIMezzL1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIMezzL1Column), dt750_097.RataIMezzL1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIMezzL1Column), Value, dt750_097.RataIMezzL1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIMezzL1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIMezzL1Column), dt750_097.RataIMezzL1Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata III  - di cui rata mezzanino ai sensi dell'art.1 del DL 16/2012 (L-1) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIIMezzL1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIIMezzL1Column), dt750_097.RataIIMezzL1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIIMezzL1Column), Value, dt750_097.RataIIMezzL1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIIMezzL1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIIMezzL1Column), dt750_097.RataIIMezzL1Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata IV  - di cui rata mezzanino ai sensi dell'art.1 del DL 16/2012 (L-1) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property RataIIIMezzL1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIIIMezzL1Column), dt750_097.RataIIIMezzL1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.RataIIIMezzL1Column), Value, dt750_097.RataIIIMezzL1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RataIIIMezzL1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.RataIIIMezzL1Column), dt750_097.RataIIIMezzL1Column.ColumnName, bolNegative)
            End Get

        End Property

        ''' <summary>
        ''' PRIVACY Gestione Persistenza Dati (GPD)
        ''' PRIORITY Rata I  - di cui credito derivante da obbligazioni terremoto 2009 ai sensi dell'art.11 DL 59/2012
        '''  (L-1) 
        ''' MAX_LENGTH 15
        ''' FORMAT ###.###.###.###.###
        ''' </summary>
        Public Property DiCuiCredSismaL1() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_097.DiCuiCredSismaL1Column), dt750_097.DiCuiCredSismaL1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(dt750_097.DiCuiCredSismaL1Column), Value, dt750_097.DiCuiCredSismaL1Column.ColumnName)
            End Set
        End Property

#End Region
    End Class


End Class

Partial Public Class ds750_097
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_097Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property DiCuiCredSismaL1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.DiCuiCredSismaL1Column), Me.dt750_097.DiCuiCredSismaL1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataISismaL1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataISismaL1Column), Me.dt750_097.RataISismaL1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataISismaL1Column), value, Me.dt750_097.RataISismaL1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataISismaL1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataISismaL1Column), Me.dt750_097.RataISismaL1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIISismaL1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIISismaL1Column), Me.dt750_097.RataIISismaL1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataIISismaL1Column), value, Me.dt750_097.RataIISismaL1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIISismaL1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIISismaL1Column), Me.dt750_097.RataIISismaL1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIIISismaL1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIIISismaL1Column), Me.dt750_097.RataIIISismaL1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataIIISismaL1Column), value, Me.dt750_097.RataIIISismaL1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIIISismaL1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIIISismaL1Column), Me.dt750_097.RataIIISismaL1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CredInvetTecnL1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CredInvetTecnL1Column), Me.dt750_097.CredInvetTecnL1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CredInvetTecnL1Column), value, Me.dt750_097.CredInvetTecnL1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CredInvetTecnL1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CredInvetTecnL1Column), Me.dt750_097.CredInvetTecnL1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataITecnL1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataITecnL1Column), Me.dt750_097.RataITecnL1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataITecnL1Column), value, Me.dt750_097.RataITecnL1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataITecnL1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataITecnL1Column), Me.dt750_097.RataITecnL1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIITecnL1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIITecnL1Column), Me.dt750_097.RataIITecnL1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataIITecnL1Column), value, Me.dt750_097.RataIITecnL1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIITecnL1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIITecnL1Column), Me.dt750_097.RataIITecnL1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIIITecnL1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIIITecnL1Column), Me.dt750_097.RataIIITecnL1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataIIITecnL1Column), value, Me.dt750_097.RataIIITecnL1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIIITecnL1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIIITecnL1Column), Me.dt750_097.RataIIITecnL1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoL1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoL1Column), Me.dt750_097.AnnoL1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoL1Column), value, Me.dt750_097.AnnoL1Column.ColumnName)
            End Set
        End Property
        
        Public Property NumRateL3() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.NumRateL3Column), Me.dt750_097.NumRateL3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NumRateL3Column), value, Me.dt750_097.NumRateL3Column.ColumnName)
            End Set
        End Property
        
        Public Property RataIL3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIL3Column), Me.dt750_097.RataIL3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataIL3Column), value, Me.dt750_097.RataIL3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIL3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIL3Column), Me.dt750_097.RataIL3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIIL3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIIL3Column), Me.dt750_097.RataIIL3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataIIL3Column), value, Me.dt750_097.RataIIL3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIIL3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIIL3Column), Me.dt750_097.RataIIL3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RataIIIL3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIIIL3Column), Me.dt750_097.RataIIIL3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.RataIIIL3Column), value, Me.dt750_097.RataIIIL3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RataIIIL3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.RataIIIL3Column), Me.dt750_097.RataIIIL3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoL3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoL3Column), Me.dt750_097.AnnoL3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoL3Column), value, Me.dt750_097.AnnoL3Column.ColumnName)
            End Set
        End Property
        
        Public Property TrasfF24_9() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_9Column), Me.dt750_097.TrasfF24_9Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.TrasfF24_9Column), value, Me.dt750_097.TrasfF24_9Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TrasfF24_9(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_9Column), Me.dt750_097.TrasfF24_9Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NoTrasfF24H8() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24H8Column), Me.dt750_097.NoTrasfF24H8Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24H8Column), value, Me.dt750_097.NoTrasfF24H8Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF24H9() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24H9Column), Me.dt750_097.NoTrasfF24H9Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24H9Column), value, Me.dt750_097.NoTrasfF24H9Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF2481() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF2481Column), Me.dt750_097.NoTrasfF2481Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF2481Column), value, Me.dt750_097.NoTrasfF2481Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF24H4() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24H4Column), Me.dt750_097.NoTrasfF24H4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24H4Column), value, Me.dt750_097.NoTrasfF24H4Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF24H3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24H3Column), Me.dt750_097.NoTrasfF24H3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24H3Column), value, Me.dt750_097.NoTrasfF24H3Column.ColumnName)
            End Set
        End Property
        
        Public Property CalU5() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalU5Column), Me.dt750_097.CalU5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CalU5Column), value, Me.dt750_097.CalU5Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF24F9() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24F9Column), Me.dt750_097.NoTrasfF24F9Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24F9Column), value, Me.dt750_097.NoTrasfF24F9Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF24C4() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24C4Column), Me.dt750_097.NoTrasfF24C4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24C4Column), value, Me.dt750_097.NoTrasfF24C4Column.ColumnName)
            End Set
        End Property
        
        Public Property U12NoF24() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.U12NoF24Column), Me.dt750_097.U12NoF24Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.U12NoF24Column), value, Me.dt750_097.U12NoF24Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property U12NoF24(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.U12NoF24Column), Me.dt750_097.U12NoF24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TrasfF24_10() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_10Column), Me.dt750_097.TrasfF24_10Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.TrasfF24_10Column), value, Me.dt750_097.TrasfF24_10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TrasfF24_10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_10Column), Me.dt750_097.TrasfF24_10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoM4() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoM4Column), Me.dt750_097.AnnoM4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoM4Column), value, Me.dt750_097.AnnoM4Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoI2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoI2Column), Me.dt750_097.AnnoI2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoI2Column), value, Me.dt750_097.AnnoI2Column.ColumnName)
            End Set
        End Property
        
        Public Property DatPresDichI2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.DatPresDichI2Column), Me.dt750_097.DatPresDichI2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.DatPresDichI2Column), value, Me.dt750_097.DatPresDichI2Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF24L3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24L3Column), Me.dt750_097.NoTrasfF24L3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24L3Column), value, Me.dt750_097.NoTrasfF24L3Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_097
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_097Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property FlagRataI3L() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.FlagRataI3LColumn), Me.dt750_097.FlagRataI3LColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.FlagRataI3LColumn), value, Me.dt750_097.FlagRataI3LColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagRataII3L() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.FlagRataII3LColumn), Me.dt750_097.FlagRataII3LColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.FlagRataII3LColumn), value, Me.dt750_097.FlagRataII3LColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagRataIII3L() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.FlagRataIII3LColumn), Me.dt750_097.FlagRataIII3LColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.FlagRataIII3LColumn), value, Me.dt750_097.FlagRataIII3LColumn.ColumnName)
            End Set
        End Property
        
        Public Property TotCreCorr3L() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TotCreCorr3LColumn), Me.dt750_097.TotCreCorr3LColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.TotCreCorr3LColumn), value, Me.dt750_097.TotCreCorr3LColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotCreCorr3L(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TotCreCorr3LColumn), Me.dt750_097.TotCreCorr3LColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoH3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoH3Column), Me.dt750_097.AnnoH3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoH3Column), value, Me.dt750_097.AnnoH3Column.ColumnName)
            End Set
        End Property
        
        Public Property CreGenH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreGenH3Column), Me.dt750_097.CreGenH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreGenH3Column), value, Me.dt750_097.CreGenH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreGenH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreGenH3Column), Me.dt750_097.CreGenH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreFebH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreFebH3Column), Me.dt750_097.CreFebH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreFebH3Column), value, Me.dt750_097.CreFebH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreFebH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreFebH3Column), Me.dt750_097.CreFebH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreMarH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreMarH3Column), Me.dt750_097.CreMarH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreMarH3Column), value, Me.dt750_097.CreMarH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreMarH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreMarH3Column), Me.dt750_097.CreMarH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreAprH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreAprH3Column), Me.dt750_097.CreAprH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreAprH3Column), value, Me.dt750_097.CreAprH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreAprH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreAprH3Column), Me.dt750_097.CreAprH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreMagH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreMagH3Column), Me.dt750_097.CreMagH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreMagH3Column), value, Me.dt750_097.CreMagH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreMagH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreMagH3Column), Me.dt750_097.CreMagH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreGiuH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreGiuH3Column), Me.dt750_097.CreGiuH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreGiuH3Column), value, Me.dt750_097.CreGiuH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreGiuH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreGiuH3Column), Me.dt750_097.CreGiuH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreLugH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreLugH3Column), Me.dt750_097.CreLugH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreLugH3Column), value, Me.dt750_097.CreLugH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreLugH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreLugH3Column), Me.dt750_097.CreLugH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreAgoH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreAgoH3Column), Me.dt750_097.CreAgoH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreAgoH3Column), value, Me.dt750_097.CreAgoH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreAgoH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreAgoH3Column), Me.dt750_097.CreAgoH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreSetH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreSetH3Column), Me.dt750_097.CreSetH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreSetH3Column), value, Me.dt750_097.CreSetH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreSetH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreSetH3Column), Me.dt750_097.CreSetH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreOttH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreOttH3Column), Me.dt750_097.CreOttH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreOttH3Column), value, Me.dt750_097.CreOttH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreOttH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreOttH3Column), Me.dt750_097.CreOttH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreNovH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreNovH3Column), Me.dt750_097.CreNovH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreNovH3Column), value, Me.dt750_097.CreNovH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreNovH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreNovH3Column), Me.dt750_097.CreNovH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreDicH3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreDicH3Column), Me.dt750_097.CreDicH3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreDicH3Column), value, Me.dt750_097.CreDicH3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreDicH3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CreDicH3Column), Me.dt750_097.CreDicH3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpDaPDS() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.ImpDaPDSColumn), Me.dt750_097.ImpDaPDSColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.ImpDaPDSColumn), value, Me.dt750_097.ImpDaPDSColumn.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF24I2() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24I2Column), Me.dt750_097.NoTrasfF24I2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24I2Column), value, Me.dt750_097.NoTrasfF24I2Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoP8() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoP8Column), Me.dt750_097.AnnoP8Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoP8Column), value, Me.dt750_097.AnnoP8Column.ColumnName)
            End Set
        End Property
        
        Public Property CreP8I() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreP8IColumn), Me.dt750_097.CreP8IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreP8IColumn), value, Me.dt750_097.CreP8IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreP8I(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreP8IColumn), Me.dt750_097.CreP8IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreP8II() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreP8IIColumn), Me.dt750_097.CreP8IIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreP8IIColumn), value, Me.dt750_097.CreP8IIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreP8II(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreP8IIColumn), Me.dt750_097.CreP8IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreP8III() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreP8IIIColumn), Me.dt750_097.CreP8IIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CreP8IIIColumn), value, Me.dt750_097.CreP8IIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreP8III(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_097.CreP8IIIColumn), Me.dt750_097.CreP8IIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NoTrasfF24I9() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF24I9Column), Me.dt750_097.NoTrasfF24I9Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF24I9Column), value, Me.dt750_097.NoTrasfF24I9Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoI9() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoI9Column), Me.dt750_097.AnnoI9Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoI9Column), value, Me.dt750_097.AnnoI9Column.ColumnName)
            End Set
        End Property
        
        Public Property TrasfF24_11() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_11Column), Me.dt750_097.TrasfF24_11Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.TrasfF24_11Column), value, Me.dt750_097.TrasfF24_11Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TrasfF24_11(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.TrasfF24_11Column), Me.dt750_097.TrasfF24_11Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class

Partial Public Class ds750_097
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_097Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property AnnoL5() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoL5Column), Me.dt750_097.AnnoL5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoL5Column), [value], Me.dt750_097.AnnoL5Column.ColumnName)
            End Set
        End Property
        
        Public Property CredCedN2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CredCedN2Column), Me.dt750_097.CredCedN2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CredCedN2Column), [value], Me.dt750_097.CredCedN2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CredCedN2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CredCedN2Column), Me.dt750_097.CredCedN2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CredCedP3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CredCedP3Column), Me.dt750_097.CredCedP3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CredCedP3Column), [value], Me.dt750_097.CredCedP3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CredCedP3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_097.CredCedP3Column), Me.dt750_097.CredCedP3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AnnoP3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoP3Column), Me.dt750_097.AnnoP3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoP3Column), [value], Me.dt750_097.AnnoP3Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoS1() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoS1Column), Me.dt750_097.AnnoS1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoS1Column), [value], Me.dt750_097.AnnoS1Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoL7() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoL7Column), Me.dt750_097.AnnoL7Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoL7Column), [value], Me.dt750_097.AnnoL7Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoM8() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoM8Column), Me.dt750_097.AnnoM8Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoM8Column), [value], Me.dt750_097.AnnoM8Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoG8() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoG8Column), Me.dt750_097.AnnoG8Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoG8Column), [value], Me.dt750_097.AnnoG8Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoN3() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoN3Column), Me.dt750_097.AnnoN3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoN3Column), [value], Me.dt750_097.AnnoN3Column.ColumnName)
            End Set
        End Property
        
        Public Property TrimSolRif23() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.TrimSolRif23Column), Me.dt750_097.TrimSolRif23Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.TrimSolRif23Column), [value], Me.dt750_097.TrimSolRif23Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRicCre23() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.AnnoRicCre23Column), Me.dt750_097.AnnoRicCre23Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.AnnoRicCre23Column), [value], Me.dt750_097.AnnoRicCre23Column.ColumnName)
            End Set
        End Property
        
        Public Property CalU3() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_097.CalU3Column), Me.dt750_097.CalU3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.CalU3Column), [value], Me.dt750_097.CalU3Column.ColumnName)
            End Set
        End Property
        
        Public Property NoTrasfF2423() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.NoTrasfF2423Column), Me.dt750_097.NoTrasfF2423Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.NoTrasfF2423Column), [value], Me.dt750_097.NoTrasfF2423Column.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_097.Sys_NumArcColumn), Me.dt750_097.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.Sys_NumArcColumn), [value], Me.dt750_097.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_097.Sys_IdentityColumn), Me.dt750_097.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.Sys_IdentityColumn), [value], Me.dt750_097.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_097.Sys_NumDicColumn), Me.dt750_097.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_097.Sys_NumDicColumn), [value], Me.dt750_097.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
