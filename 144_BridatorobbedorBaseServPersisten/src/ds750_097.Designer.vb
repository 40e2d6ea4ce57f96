Option Strict Off
Option Explicit On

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
