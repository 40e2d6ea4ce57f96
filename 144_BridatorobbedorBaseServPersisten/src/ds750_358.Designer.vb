Option Explicit On
Option Strict Off
Imports System
Imports System.Data
Imports System.Collections
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_358
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_358DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Private dcFLAG As Global.System.Data.DataColumn
        
        Private dcChiavePadre As Global.System.Data.DataColumn
        
        Private dcChiaveCustom As Global.System.Data.DataColumn
        
        Private dcChiaveMov As Global.System.Data.DataColumn
        
        Private dcBarArt As Global.System.Data.DataColumn
        
        Private dcG1_Codif As Global.System.Data.DataColumn
        
        Private dcG1_CausaEsclStudi As Global.System.Data.DataColumn
        
        Private dcG2_RicArt85_c1 As Global.System.Data.DataColumn
        
        Private dcG2_RicArt85_Agrit As Global.System.Data.DataColumn
        
        Private dcG2_RicArt85_Enotu As Global.System.Data.DataColumn
        
        Private dcG2_RicaviRinno As Global.System.Data.DataColumn
        
        Private dcG2_RicArt85_c2 As Global.System.Data.DataColumn
        
        Private dcG3_AltriRicavi As Global.System.Data.DataColumn
        
        Private dcG5_AdegParStudi As Global.System.Data.DataColumn
        
        Private dcG5_RicNoAnnotati As Global.System.Data.DataColumn
        
        Private dcG6_PlusvAut_c1 As Global.System.Data.DataColumn
        
        Private dcG6_PlusvAut_c2 As Global.System.Data.DataColumn
        
        Private dcG7_ContrAut As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod01 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumVal01 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod02 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumVal02 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod03 As Global.System.Data.DataColumn
        
        Private dcG10_AlloggiSociali As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod04 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumVal04 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod06 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumVal06 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod08 As Global.System.Data.DataColumn
        
        Private dcG10_UtiliSoggEstero As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod09 As Global.System.Data.DataColumn
        
        Private dcG10_RedditoDaTrust As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod10 As Global.System.Data.DataColumn
        
        Private dcG10_RecRetiImprese As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod11 As Global.System.Data.DataColumn
        
        Private dcG10_PlusvResidenzaEs As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod12 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumVal12 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod13 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumVal13 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod14 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumVal14 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod15 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumVal15 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod16 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumVal16 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod20 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumVal20 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod21 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumVal21 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod22 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumVal22 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod24 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumVal24 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod25 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumVal25 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod26 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumVal26 As Global.System.Data.DataColumn
        
        Private dcG10_VarAumCod99 As Global.System.Data.DataColumn
        
        Private dcG10_AltriCompPosDivS As Global.System.Data.DataColumn
        
        Private dcG10_TotAltriCompPos As Global.System.Data.DataColumn
        
        Private dcG11_ReddArt32 As Global.System.Data.DataColumn
        
        Private dcG12_TotCompPos As Global.System.Data.DataColumn
        
        Private dcG13_EsistIniziaArt92 As Global.System.Data.DataColumn
        
        Private dcG13_EsistIniziaArt93 As Global.System.Data.DataColumn
        
        Private dcG13_EsistIniziaArt94 As Global.System.Data.DataColumn
        
        Private dcG13_TotEsistIniziali As Global.System.Data.DataColumn
        
        Private dcG15_CostiMatPrime As Global.System.Data.DataColumn
        
        Private dcG16_TotSpeseLavDip As Global.System.Data.DataColumn
        
        Private dcG17_UtiliAssociati As Global.System.Data.DataColumn
        
        Private dcG18_QuoteAmmortament As Global.System.Data.DataColumn
        
        Private dcG19_BeniNoSupEuro516 As Global.System.Data.DataColumn
        
        Private dcG20_CanoniLocFinanzi As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod01 As Global.System.Data.DataColumn
        
        Private dcG22_DedAttAgrit As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod02 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal02 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod03 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal03 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod04 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal04 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod05 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal05 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod06 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal06 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod07 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal07 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod08 As Global.System.Data.DataColumn
        
        Private dcG22_TotSpeRapp As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod09 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal09 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod10 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal10 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod11 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal11 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod12 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal12 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod13 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal13 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod14 As Global.System.Data.DataColumn
        
        Private dcG22_IrapVirtuale10 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod15 As Global.System.Data.DataColumn
        
        Private dcG22_IrapDipendente As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod16 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal16 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod17 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal17 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod19 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal19 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod20 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal20 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod21 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal21 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod22 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal22 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod23 As Global.System.Data.DataColumn
        
        Private dcG22_ImuDed As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod24 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal24 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod25 As Global.System.Data.DataColumn
        
        Private dcG22_DedRinno As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod26 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal26 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod27 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal27 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod28 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal28 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod29 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal29 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod34 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal34 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod35 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal35 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod36 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal36 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod37 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal37 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod38 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal38 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod40 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal40 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod41 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal41 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod42 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal42 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod43 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal43 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod44 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal44 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod45 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal45 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod46 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal46 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod47 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal47 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod99 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal99 As Global.System.Data.DataColumn
        
        Private dcG22_TotAltriCompNeg As Global.System.Data.DataColumn
        
        Private dcG23_BonusCap As Global.System.Data.DataColumn
        
        Private dcG23_PatentBox_c2 As Global.System.Data.DataColumn
        
        Private dcG23_EsenteDoc As Global.System.Data.DataColumn
        
        Private dcG23_EsenteImpSocC3 As Global.System.Data.DataColumn
        
        Private dcG23_EsenteNaviInt As Global.System.Data.DataColumn
        
        Private dcG23_EsNaviIntPlus As Global.System.Data.DataColumn
        
        Private dcG23_EsNaviPescaC3 As Global.System.Data.DataColumn
        
        Private dcG23_ReddDetTOT As Global.System.Data.DataColumn
        
        Private dcG24_TotCompNeg As Global.System.Data.DataColumn
        
        Private dcG25_Differenza As Global.System.Data.DataColumn
        
        Private dcG26_ReddPart_c3 As Global.System.Data.DataColumn
        
        Private dcG26_ReddPart_TOT As Global.System.Data.DataColumn
        
        Private dcG27_PerdPart_TOT As Global.System.Data.DataColumn
        
        Private dcG28_PerditeNoComp As Global.System.Data.DataColumn
        
        Private dcG28_ReddLordo_c2 As Global.System.Data.DataColumn
        
        Private dcG29_ErogLib_c2 As Global.System.Data.DataColumn
        
        Private dcG30_ProvEse_c2 As Global.System.Data.DataColumn
        
        Private dcG31_ReddPerd_EncSpPf As Global.System.Data.DataColumn
        
        Private dcG32_PerdPeriodoSP As Global.System.Data.DataColumn
        
        Private dcG32_PerdTrasfLim As Global.System.Data.DataColumn
        
        Private dcG32_PerdTrasfPiena As Global.System.Data.DataColumn
        
        Private dcG32_PerdTrasf_TOT As Global.System.Data.DataColumn
        
        Private dcG33_ACE_SP As Global.System.Data.DataColumn
        
        Private dcG34_Reddito_ENC_PF As Global.System.Data.DataColumn
        
        Private dcG38_InsusRimanenze As Global.System.Data.DataColumn
        
        Private dcG38_RimFinaliArt92 As Global.System.Data.DataColumn
        
        Private dcG38_RimFinaliArt93 As Global.System.Data.DataColumn
        
        Private dcG38_RimFinaliArt94 As Global.System.Data.DataColumn
        
        Private dcG41_Art167 As Global.System.Data.DataColumn
        
        Private dcG41_CodIdEst As Global.System.Data.DataColumn
        
        Private dcG41_CodEst As Global.System.Data.DataColumn
        
        Private dcG41_Periodo5 As Global.System.Data.DataColumn
        
        Private dcG41_Periodo4 As Global.System.Data.DataColumn
        
        Private dcG41_Periodo3 As Global.System.Data.DataColumn
        
        Private dcG41_Periodo2 As Global.System.Data.DataColumn
        
        Private dcG41_Periodo1 As Global.System.Data.DataColumn
        
        Private dcG41_PerdNetta As Global.System.Data.DataColumn
        
        Private dcG41_PerdNettaRic As Global.System.Data.DataColumn
        
        Private dcG41_ReddImp As Global.System.Data.DataColumn
        
        Private dcG41_PerdNettaRes As Global.System.Data.DataColumn
        
        Private dcG41_PerdNettaResTr As Global.System.Data.DataColumn
        
        Private dcG41_CodFis As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod49 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal49 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimCod50 As Global.System.Data.DataColumn
        
        Private dcG22_VarDimVal50 As Global.System.Data.DataColumn
        
        Private dcSys_Identity As Global.System.Data.DataColumn
        
        Private dcSys_ProcessId As Global.System.Data.DataColumn
        
        Private dcSys_UserNumber As Global.System.Data.DataColumn
        
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcChiaveMov = MyBase.Columns("ChiaveMov")
            Me.dcBarArt = MyBase.Columns("BarArt")
            Me.dcG1_Codif = MyBase.Columns("G1_Codif")
            Me.dcG1_CausaEsclStudi = MyBase.Columns("G1_CausaEsclStudi")
            Me.dcG2_RicArt85_c1 = MyBase.Columns("G2_RicArt85_c1")
            Me.dcG2_RicArt85_Agrit = MyBase.Columns("G2_RicArt85_Agrit")
            Me.dcG2_RicArt85_Enotu = MyBase.Columns("G2_RicArt85_Enotu")
            Me.dcG2_RicaviRinno = MyBase.Columns("G2_RicaviRinno")
            Me.dcG2_RicArt85_c2 = MyBase.Columns("G2_RicArt85_c2")
            Me.dcG3_AltriRicavi = MyBase.Columns("G3_AltriRicavi")
            Me.dcG5_AdegParStudi = MyBase.Columns("G5_AdegParStudi")
            Me.dcG5_RicNoAnnotati = MyBase.Columns("G5_RicNoAnnotati")
            Me.dcG6_PlusvAut_c1 = MyBase.Columns("G6_PlusvAut_c1")
            Me.dcG6_PlusvAut_c2 = MyBase.Columns("G6_PlusvAut_c2")
            Me.dcG7_ContrAut = MyBase.Columns("G7_ContrAut")
            Me.dcG10_VarAumCod01 = MyBase.Columns("G10_VarAumCod01")
            Me.dcG10_VarAumVal01 = MyBase.Columns("G10_VarAumVal01")
            Me.dcG10_VarAumCod02 = MyBase.Columns("G10_VarAumCod02")
            Me.dcG10_VarAumVal02 = MyBase.Columns("G10_VarAumVal02")
            Me.dcG10_VarAumCod03 = MyBase.Columns("G10_VarAumCod03")
            Me.dcG10_AlloggiSociali = MyBase.Columns("G10_AlloggiSociali")
            Me.dcG10_VarAumCod04 = MyBase.Columns("G10_VarAumCod04")
            Me.dcG10_VarAumVal04 = MyBase.Columns("G10_VarAumVal04")
            Me.dcG10_VarAumCod06 = MyBase.Columns("G10_VarAumCod06")
            Me.dcG10_VarAumVal06 = MyBase.Columns("G10_VarAumVal06")
            Me.dcG10_VarAumCod08 = MyBase.Columns("G10_VarAumCod08")
            Me.dcG10_UtiliSoggEstero = MyBase.Columns("G10_UtiliSoggEstero")
            Me.dcG10_VarAumCod09 = MyBase.Columns("G10_VarAumCod09")
            Me.dcG10_RedditoDaTrust = MyBase.Columns("G10_RedditoDaTrust")
            Me.dcG10_VarAumCod10 = MyBase.Columns("G10_VarAumCod10")
            Me.dcG10_RecRetiImprese = MyBase.Columns("G10_RecRetiImprese")
            Me.dcG10_VarAumCod11 = MyBase.Columns("G10_VarAumCod11")
            Me.dcG10_PlusvResidenzaEs = MyBase.Columns("G10_PlusvResidenzaEs")
            Me.dcG10_VarAumCod12 = MyBase.Columns("G10_VarAumCod12")
            Me.dcG10_VarAumVal12 = MyBase.Columns("G10_VarAumVal12")
            Me.dcG10_VarAumCod13 = MyBase.Columns("G10_VarAumCod13")
            Me.dcG10_VarAumVal13 = MyBase.Columns("G10_VarAumVal13")
            Me.dcG10_VarAumCod14 = MyBase.Columns("G10_VarAumCod14")
            Me.dcG10_VarAumVal14 = MyBase.Columns("G10_VarAumVal14")
            Me.dcG10_VarAumCod15 = MyBase.Columns("G10_VarAumCod15")
            Me.dcG10_VarAumVal15 = MyBase.Columns("G10_VarAumVal15")
            Me.dcG10_VarAumCod16 = MyBase.Columns("G10_VarAumCod16")
            Me.dcG10_VarAumVal16 = MyBase.Columns("G10_VarAumVal16")
            Me.dcG10_VarAumCod20 = MyBase.Columns("G10_VarAumCod20")
            Me.dcG10_VarAumVal20 = MyBase.Columns("G10_VarAumVal20")
            Me.dcG10_VarAumCod21 = MyBase.Columns("G10_VarAumCod21")
            Me.dcG10_VarAumVal21 = MyBase.Columns("G10_VarAumVal21")
            Me.dcG10_VarAumCod22 = MyBase.Columns("G10_VarAumCod22")
            Me.dcG10_VarAumVal22 = MyBase.Columns("G10_VarAumVal22")
            Me.dcG10_VarAumCod24 = MyBase.Columns("G10_VarAumCod24")
            Me.dcG10_VarAumVal24 = MyBase.Columns("G10_VarAumVal24")
            Me.dcG10_VarAumCod25 = MyBase.Columns("G10_VarAumCod25")
            Me.dcG10_VarAumVal25 = MyBase.Columns("G10_VarAumVal25")
            Me.dcG10_VarAumCod26 = MyBase.Columns("G10_VarAumCod26")
            Me.dcG10_VarAumVal26 = MyBase.Columns("G10_VarAumVal26")
            Me.dcG10_VarAumCod99 = MyBase.Columns("G10_VarAumCod99")
            Me.dcG10_AltriCompPosDivS = MyBase.Columns("G10_AltriCompPosDivS")
            Me.dcG10_TotAltriCompPos = MyBase.Columns("G10_TotAltriCompPos")
            Me.dcG11_ReddArt32 = MyBase.Columns("G11_ReddArt32")
            Me.dcG12_TotCompPos = MyBase.Columns("G12_TotCompPos")
            Me.dcG13_EsistIniziaArt92 = MyBase.Columns("G13_EsistIniziaArt92")
            Me.dcG13_EsistIniziaArt93 = MyBase.Columns("G13_EsistIniziaArt93")
            Me.dcG13_EsistIniziaArt94 = MyBase.Columns("G13_EsistIniziaArt94")
            Me.dcG13_TotEsistIniziali = MyBase.Columns("G13_TotEsistIniziali")
            Me.dcG15_CostiMatPrime = MyBase.Columns("G15_CostiMatPrime")
            Me.dcG16_TotSpeseLavDip = MyBase.Columns("G16_TotSpeseLavDip")
            Me.dcG17_UtiliAssociati = MyBase.Columns("G17_UtiliAssociati")
            Me.dcG18_QuoteAmmortament = MyBase.Columns("G18_QuoteAmmortament")
            Me.dcG19_BeniNoSupEuro516 = MyBase.Columns("G19_BeniNoSupEuro516")
            Me.dcG20_CanoniLocFinanzi = MyBase.Columns("G20_CanoniLocFinanzi")
            Me.dcG22_VarDimCod01 = MyBase.Columns("G22_VarDimCod01")
            Me.dcG22_DedAttAgrit = MyBase.Columns("G22_DedAttAgrit")
            Me.dcG22_VarDimCod02 = MyBase.Columns("G22_VarDimCod02")
            Me.dcG22_VarDimVal02 = MyBase.Columns("G22_VarDimVal02")
            Me.dcG22_VarDimCod03 = MyBase.Columns("G22_VarDimCod03")
            Me.dcG22_VarDimVal03 = MyBase.Columns("G22_VarDimVal03")
            Me.dcG22_VarDimCod04 = MyBase.Columns("G22_VarDimCod04")
            Me.dcG22_VarDimVal04 = MyBase.Columns("G22_VarDimVal04")
            Me.dcG22_VarDimCod05 = MyBase.Columns("G22_VarDimCod05")
            Me.dcG22_VarDimVal05 = MyBase.Columns("G22_VarDimVal05")
            Me.dcG22_VarDimCod06 = MyBase.Columns("G22_VarDimCod06")
            Me.dcG22_VarDimVal06 = MyBase.Columns("G22_VarDimVal06")
            Me.dcG22_VarDimCod07 = MyBase.Columns("G22_VarDimCod07")
            Me.dcG22_VarDimVal07 = MyBase.Columns("G22_VarDimVal07")
            Me.dcG22_VarDimCod08 = MyBase.Columns("G22_VarDimCod08")
            Me.dcG22_TotSpeRapp = MyBase.Columns("G22_TotSpeRapp")
            Me.dcG22_VarDimCod09 = MyBase.Columns("G22_VarDimCod09")
            Me.dcG22_VarDimVal09 = MyBase.Columns("G22_VarDimVal09")
            Me.dcG22_VarDimCod10 = MyBase.Columns("G22_VarDimCod10")
            Me.dcG22_VarDimVal10 = MyBase.Columns("G22_VarDimVal10")
            Me.dcG22_VarDimCod11 = MyBase.Columns("G22_VarDimCod11")
            Me.dcG22_VarDimVal11 = MyBase.Columns("G22_VarDimVal11")
            Me.dcG22_VarDimCod12 = MyBase.Columns("G22_VarDimCod12")
            Me.dcG22_VarDimVal12 = MyBase.Columns("G22_VarDimVal12")
            Me.dcG22_VarDimCod13 = MyBase.Columns("G22_VarDimCod13")
            Me.dcG22_VarDimVal13 = MyBase.Columns("G22_VarDimVal13")
            Me.dcG22_VarDimCod14 = MyBase.Columns("G22_VarDimCod14")
            Me.dcG22_IrapVirtuale10 = MyBase.Columns("G22_IrapVirtuale10")
            Me.dcG22_VarDimCod15 = MyBase.Columns("G22_VarDimCod15")
            Me.dcG22_IrapDipendente = MyBase.Columns("G22_IrapDipendente")
            Me.dcG22_VarDimCod16 = MyBase.Columns("G22_VarDimCod16")
            Me.dcG22_VarDimVal16 = MyBase.Columns("G22_VarDimVal16")
            Me.dcG22_VarDimCod17 = MyBase.Columns("G22_VarDimCod17")
            Me.dcG22_VarDimVal17 = MyBase.Columns("G22_VarDimVal17")
            Me.dcG22_VarDimCod19 = MyBase.Columns("G22_VarDimCod19")
            Me.dcG22_VarDimVal19 = MyBase.Columns("G22_VarDimVal19")
            Me.dcG22_VarDimCod20 = MyBase.Columns("G22_VarDimCod20")
            Me.dcG22_VarDimVal20 = MyBase.Columns("G22_VarDimVal20")
            Me.dcG22_VarDimCod21 = MyBase.Columns("G22_VarDimCod21")
            Me.dcG22_VarDimVal21 = MyBase.Columns("G22_VarDimVal21")
            Me.dcG22_VarDimCod22 = MyBase.Columns("G22_VarDimCod22")
            Me.dcG22_VarDimVal22 = MyBase.Columns("G22_VarDimVal22")
            Me.dcG22_VarDimCod23 = MyBase.Columns("G22_VarDimCod23")
            Me.dcG22_ImuDed = MyBase.Columns("G22_ImuDed")
            Me.dcG22_VarDimCod24 = MyBase.Columns("G22_VarDimCod24")
            Me.dcG22_VarDimVal24 = MyBase.Columns("G22_VarDimVal24")
            Me.dcG22_VarDimCod25 = MyBase.Columns("G22_VarDimCod25")
            Me.dcG22_DedRinno = MyBase.Columns("G22_DedRinno")
            Me.dcG22_VarDimCod26 = MyBase.Columns("G22_VarDimCod26")
            Me.dcG22_VarDimVal26 = MyBase.Columns("G22_VarDimVal26")
            Me.dcG22_VarDimCod27 = MyBase.Columns("G22_VarDimCod27")
            Me.dcG22_VarDimVal27 = MyBase.Columns("G22_VarDimVal27")
            Me.dcG22_VarDimCod28 = MyBase.Columns("G22_VarDimCod28")
            Me.dcG22_VarDimVal28 = MyBase.Columns("G22_VarDimVal28")
            Me.dcG22_VarDimCod29 = MyBase.Columns("G22_VarDimCod29")
            Me.dcG22_VarDimVal29 = MyBase.Columns("G22_VarDimVal29")
            Me.dcG22_VarDimCod34 = MyBase.Columns("G22_VarDimCod34")
            Me.dcG22_VarDimVal34 = MyBase.Columns("G22_VarDimVal34")
            Me.dcG22_VarDimCod35 = MyBase.Columns("G22_VarDimCod35")
            Me.dcG22_VarDimVal35 = MyBase.Columns("G22_VarDimVal35")
            Me.dcG22_VarDimCod36 = MyBase.Columns("G22_VarDimCod36")
            Me.dcG22_VarDimVal36 = MyBase.Columns("G22_VarDimVal36")
            Me.dcG22_VarDimCod37 = MyBase.Columns("G22_VarDimCod37")
            Me.dcG22_VarDimVal37 = MyBase.Columns("G22_VarDimVal37")
            Me.dcG22_VarDimCod38 = MyBase.Columns("G22_VarDimCod38")
            Me.dcG22_VarDimVal38 = MyBase.Columns("G22_VarDimVal38")
            Me.dcG22_VarDimCod40 = MyBase.Columns("G22_VarDimCod40")
            Me.dcG22_VarDimVal40 = MyBase.Columns("G22_VarDimVal40")
            Me.dcG22_VarDimCod41 = MyBase.Columns("G22_VarDimCod41")
            Me.dcG22_VarDimVal41 = MyBase.Columns("G22_VarDimVal41")
            Me.dcG22_VarDimCod42 = MyBase.Columns("G22_VarDimCod42")
            Me.dcG22_VarDimVal42 = MyBase.Columns("G22_VarDimVal42")
            Me.dcG22_VarDimCod43 = MyBase.Columns("G22_VarDimCod43")
            Me.dcG22_VarDimVal43 = MyBase.Columns("G22_VarDimVal43")
            Me.dcG22_VarDimCod44 = MyBase.Columns("G22_VarDimCod44")
            Me.dcG22_VarDimVal44 = MyBase.Columns("G22_VarDimVal44")
            Me.dcG22_VarDimCod45 = MyBase.Columns("G22_VarDimCod45")
            Me.dcG22_VarDimVal45 = MyBase.Columns("G22_VarDimVal45")
            Me.dcG22_VarDimCod46 = MyBase.Columns("G22_VarDimCod46")
            Me.dcG22_VarDimVal46 = MyBase.Columns("G22_VarDimVal46")
            Me.dcG22_VarDimCod47 = MyBase.Columns("G22_VarDimCod47")
            Me.dcG22_VarDimVal47 = MyBase.Columns("G22_VarDimVal47")
            Me.dcG22_VarDimCod99 = MyBase.Columns("G22_VarDimCod99")
            Me.dcG22_VarDimVal99 = MyBase.Columns("G22_VarDimVal99")
            Me.dcG22_TotAltriCompNeg = MyBase.Columns("G22_TotAltriCompNeg")
            Me.dcG23_BonusCap = MyBase.Columns("G23_BonusCap")
            Me.dcG23_PatentBox_c2 = MyBase.Columns("G23_PatentBox_c2")
            Me.dcG23_EsenteDoc = MyBase.Columns("G23_EsenteDoc")
            Me.dcG23_EsenteImpSocC3 = MyBase.Columns("G23_EsenteImpSocC3")
            Me.dcG23_EsenteNaviInt = MyBase.Columns("G23_EsenteNaviInt")
            Me.dcG23_EsNaviIntPlus = MyBase.Columns("G23_EsNaviIntPlus")
            Me.dcG23_EsNaviPescaC3 = MyBase.Columns("G23_EsNaviPescaC3")
            Me.dcG23_ReddDetTOT = MyBase.Columns("G23_ReddDetTOT")
            Me.dcG24_TotCompNeg = MyBase.Columns("G24_TotCompNeg")
            Me.dcG25_Differenza = MyBase.Columns("G25_Differenza")
            Me.dcG26_ReddPart_c3 = MyBase.Columns("G26_ReddPart_c3")
            Me.dcG26_ReddPart_TOT = MyBase.Columns("G26_ReddPart_TOT")
            Me.dcG27_PerdPart_TOT = MyBase.Columns("G27_PerdPart_TOT")
            Me.dcG28_PerditeNoComp = MyBase.Columns("G28_PerditeNoComp")
            Me.dcG28_ReddLordo_c2 = MyBase.Columns("G28_ReddLordo_c2")
            Me.dcG29_ErogLib_c2 = MyBase.Columns("G29_ErogLib_c2")
            Me.dcG30_ProvEse_c2 = MyBase.Columns("G30_ProvEse_c2")
            Me.dcG31_ReddPerd_EncSpPf = MyBase.Columns("G31_ReddPerd_EncSpPf")
            Me.dcG32_PerdPeriodoSP = MyBase.Columns("G32_PerdPeriodoSP")
            Me.dcG32_PerdTrasfLim = MyBase.Columns("G32_PerdTrasfLim")
            Me.dcG32_PerdTrasfPiena = MyBase.Columns("G32_PerdTrasfPiena")
            Me.dcG32_PerdTrasf_TOT = MyBase.Columns("G32_PerdTrasf_TOT")
            Me.dcG33_ACE_SP = MyBase.Columns("G33_ACE_SP")
            Me.dcG34_Reddito_ENC_PF = MyBase.Columns("G34_Reddito_ENC_PF")
            Me.dcG38_InsusRimanenze = MyBase.Columns("G38_InsusRimanenze")
            Me.dcG38_RimFinaliArt92 = MyBase.Columns("G38_RimFinaliArt92")
            Me.dcG38_RimFinaliArt93 = MyBase.Columns("G38_RimFinaliArt93")
            Me.dcG38_RimFinaliArt94 = MyBase.Columns("G38_RimFinaliArt94")
            Me.dcG41_Art167 = MyBase.Columns("G41_Art167")
            Me.dcG41_CodIdEst = MyBase.Columns("G41_CodIdEst")
            Me.dcG41_CodEst = MyBase.Columns("G41_CodEst")
            Me.dcG41_Periodo5 = MyBase.Columns("G41_Periodo5")
            Me.dcG41_Periodo4 = MyBase.Columns("G41_Periodo4")
            Me.dcG41_Periodo3 = MyBase.Columns("G41_Periodo3")
            Me.dcG41_Periodo2 = MyBase.Columns("G41_Periodo2")
            Me.dcG41_Periodo1 = MyBase.Columns("G41_Periodo1")
            Me.dcG41_PerdNetta = MyBase.Columns("G41_PerdNetta")
            Me.dcG41_PerdNettaRic = MyBase.Columns("G41_PerdNettaRic")
            Me.dcG41_ReddImp = MyBase.Columns("G41_ReddImp")
            Me.dcG41_PerdNettaRes = MyBase.Columns("G41_PerdNettaRes")
            Me.dcG41_PerdNettaResTr = MyBase.Columns("G41_PerdNettaResTr")
            Me.dcG41_CodFis = MyBase.Columns("G41_CodFis")
            Me.dcG22_VarDimCod49 = MyBase.Columns("G22_VarDimCod49")
            Me.dcG22_VarDimVal49 = MyBase.Columns("G22_VarDimVal49")
            Me.dcG22_VarDimCod50 = MyBase.Columns("G22_VarDimCod50")
            Me.dcG22_VarDimVal50 = MyBase.Columns("G22_VarDimVal50")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            Me.dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")
        End Sub
        
    End Class
    
End Class

Partial Public Class ds750_358
	Inherits DataSetBase

    Partial Public Class _750_358DataTable
		Inherits DataTableBase
		Implements IEnumerable

        'INIZIO PARTE GENERATA / NON INSERIRE DOPO, PER NON ESSERE SOVRASCRITTI DURANTE GENERAZIONI
        Private Sub InitClass()

            dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, MappingType.Element)
            dcFLAG.MaxLength = 1
            Columns.Add(dcFLAG)

            dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, MappingType.Element)
            dcChiavePadre.MaxLength = 4
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadre)

            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveCustom)

            dcChiaveMov = New DataColumn("ChiaveMov", GetType(String), Nothing, MappingType.Element)
            dcChiaveMov.MaxLength = 4
            dcChiaveMov.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveMov)

            dcBarArt = New DataColumn("BarArt", GetType(String), Nothing, MappingType.Element)
            dcBarArt.MaxLength = 1
            Columns.Add(dcBarArt)

            dcG1_Codif = New DataColumn("G1_Codif", GetType(String), Nothing, MappingType.Element)
            dcG1_Codif.MaxLength = 6
            Columns.Add(dcG1_Codif)

            dcG1_CausaEsclStudi = New DataColumn("G1_CausaEsclStudi", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcG1_CausaEsclStudi)

            dcG2_RicArt85_c1 = New DataColumn("G2_RicArt85_c1", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG2_RicArt85_c1)

            dcG2_RicArt85_Agrit = New DataColumn("G2_RicArt85_Agrit", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG2_RicArt85_Agrit)

            dcG2_RicArt85_Enotu = New DataColumn("G2_RicArt85_Enotu", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG2_RicArt85_Enotu)

            dcG2_RicaviRinno = New DataColumn("G2_RicaviRinno", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG2_RicaviRinno)

            dcG2_RicArt85_c2 = New DataColumn("G2_RicArt85_c2", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG2_RicArt85_c2)

            dcG3_AltriRicavi = New DataColumn("G3_AltriRicavi", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG3_AltriRicavi)

            dcG5_AdegParStudi = New DataColumn("G5_AdegParStudi", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG5_AdegParStudi)

            dcG5_RicNoAnnotati = New DataColumn("G5_RicNoAnnotati", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG5_RicNoAnnotati)

            dcG6_PlusvAut_c1 = New DataColumn("G6_PlusvAut_c1", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG6_PlusvAut_c1)

            dcG6_PlusvAut_c2 = New DataColumn("G6_PlusvAut_c2", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG6_PlusvAut_c2)

            dcG7_ContrAut = New DataColumn("G7_ContrAut", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG7_ContrAut)

            dcG10_VarAumCod01 = New DataColumn("G10_VarAumCod01", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod01.MaxLength = 2
            Columns.Add(dcG10_VarAumCod01)

            dcG10_VarAumVal01 = New DataColumn("G10_VarAumVal01", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_VarAumVal01)

            dcG10_VarAumCod02 = New DataColumn("G10_VarAumCod02", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod02.MaxLength = 2
            Columns.Add(dcG10_VarAumCod02)

            dcG10_VarAumVal02 = New DataColumn("G10_VarAumVal02", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_VarAumVal02)

            dcG10_VarAumCod03 = New DataColumn("G10_VarAumCod03", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod03.MaxLength = 2
            Columns.Add(dcG10_VarAumCod03)

            dcG10_AlloggiSociali = New DataColumn("G10_AlloggiSociali", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_AlloggiSociali)

            dcG10_VarAumCod04 = New DataColumn("G10_VarAumCod04", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod04.MaxLength = 2
            Columns.Add(dcG10_VarAumCod04)

            dcG10_VarAumVal04 = New DataColumn("G10_VarAumVal04", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_VarAumVal04)

            dcG10_VarAumCod06 = New DataColumn("G10_VarAumCod06", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod06.MaxLength = 2
            Columns.Add(dcG10_VarAumCod06)

            dcG10_VarAumVal06 = New DataColumn("G10_VarAumVal06", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_VarAumVal06)

            dcG10_VarAumCod08 = New DataColumn("G10_VarAumCod08", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod08.MaxLength = 2
            Columns.Add(dcG10_VarAumCod08)

            dcG10_UtiliSoggEstero = New DataColumn("G10_UtiliSoggEstero", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_UtiliSoggEstero)

            dcG10_VarAumCod09 = New DataColumn("G10_VarAumCod09", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod09.MaxLength = 2
            Columns.Add(dcG10_VarAumCod09)

            dcG10_RedditoDaTrust = New DataColumn("G10_RedditoDaTrust", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_RedditoDaTrust)

            dcG10_VarAumCod10 = New DataColumn("G10_VarAumCod10", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod10.MaxLength = 2
            Columns.Add(dcG10_VarAumCod10)

            dcG10_RecRetiImprese = New DataColumn("G10_RecRetiImprese", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_RecRetiImprese)

            dcG10_VarAumCod11 = New DataColumn("G10_VarAumCod11", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod11.MaxLength = 2
            Columns.Add(dcG10_VarAumCod11)

            dcG10_PlusvResidenzaEs = New DataColumn("G10_PlusvResidenzaEs", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_PlusvResidenzaEs)

            dcG10_VarAumCod12 = New DataColumn("G10_VarAumCod12", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod12.MaxLength = 2
            Columns.Add(dcG10_VarAumCod12)

            dcG10_VarAumVal12 = New DataColumn("G10_VarAumVal12", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_VarAumVal12)

            dcG10_VarAumCod13 = New DataColumn("G10_VarAumCod13", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod13.MaxLength = 2
            Columns.Add(dcG10_VarAumCod13)

            dcG10_VarAumVal13 = New DataColumn("G10_VarAumVal13", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_VarAumVal13)

            dcG10_VarAumCod14 = New DataColumn("G10_VarAumCod14", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod14.MaxLength = 2
            Columns.Add(dcG10_VarAumCod14)

            dcG10_VarAumVal14 = New DataColumn("G10_VarAumVal14", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_VarAumVal14)

            dcG10_VarAumCod15 = New DataColumn("G10_VarAumCod15", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod15.MaxLength = 2
            Columns.Add(dcG10_VarAumCod15)

            dcG10_VarAumVal15 = New DataColumn("G10_VarAumVal15", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_VarAumVal15)

            dcG10_VarAumCod16 = New DataColumn("G10_VarAumCod16", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod16.MaxLength = 2
            Columns.Add(dcG10_VarAumCod16)

            dcG10_VarAumVal16 = New DataColumn("G10_VarAumVal16", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_VarAumVal16)

            dcG10_VarAumCod20 = New DataColumn("G10_VarAumCod20", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod20.MaxLength = 2
            Columns.Add(dcG10_VarAumCod20)

            dcG10_VarAumVal20 = New DataColumn("G10_VarAumVal20", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_VarAumVal20)

            dcG10_VarAumCod21 = New DataColumn("G10_VarAumCod21", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod21.MaxLength = 2
            Columns.Add(dcG10_VarAumCod21)

            dcG10_VarAumVal21 = New DataColumn("G10_VarAumVal21", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_VarAumVal21)

            dcG10_VarAumCod22 = New DataColumn("G10_VarAumCod22", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod22.MaxLength = 2
            Columns.Add(dcG10_VarAumCod22)

            dcG10_VarAumVal22 = New DataColumn("G10_VarAumVal22", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_VarAumVal22)

            dcG10_VarAumCod24 = New DataColumn("G10_VarAumCod24", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod24.MaxLength = 2
            Columns.Add(dcG10_VarAumCod24)

            dcG10_VarAumVal24 = New DataColumn("G10_VarAumVal24", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_VarAumVal24)

            dcG10_VarAumCod25 = New DataColumn("G10_VarAumCod25", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod25.MaxLength = 2
            Columns.Add(dcG10_VarAumCod25)

            dcG10_VarAumVal25 = New DataColumn("G10_VarAumVal25", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_VarAumVal25)

            dcG10_VarAumCod26 = New DataColumn("G10_VarAumCod26", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod26.MaxLength = 2
            Columns.Add(dcG10_VarAumCod26)

            dcG10_VarAumVal26 = New DataColumn("G10_VarAumVal26", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_VarAumVal26)

            dcG10_VarAumCod99 = New DataColumn("G10_VarAumCod99", GetType(String), Nothing, MappingType.Element)
            dcG10_VarAumCod99.MaxLength = 2
            Columns.Add(dcG10_VarAumCod99)

            dcG10_AltriCompPosDivS = New DataColumn("G10_AltriCompPosDivS", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_AltriCompPosDivS)

            dcG10_TotAltriCompPos = New DataColumn("G10_TotAltriCompPos", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG10_TotAltriCompPos)

            dcG11_ReddArt32 = New DataColumn("G11_ReddArt32", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG11_ReddArt32)

            dcG12_TotCompPos = New DataColumn("G12_TotCompPos", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG12_TotCompPos)

            dcG13_EsistIniziaArt92 = New DataColumn("G13_EsistIniziaArt92", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG13_EsistIniziaArt92)

            dcG13_EsistIniziaArt93 = New DataColumn("G13_EsistIniziaArt93", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG13_EsistIniziaArt93)

            dcG13_EsistIniziaArt94 = New DataColumn("G13_EsistIniziaArt94", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG13_EsistIniziaArt94)

            dcG13_TotEsistIniziali = New DataColumn("G13_TotEsistIniziali", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG13_TotEsistIniziali)

            dcG15_CostiMatPrime = New DataColumn("G15_CostiMatPrime", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG15_CostiMatPrime)

            dcG16_TotSpeseLavDip = New DataColumn("G16_TotSpeseLavDip", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG16_TotSpeseLavDip)

            dcG17_UtiliAssociati = New DataColumn("G17_UtiliAssociati", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG17_UtiliAssociati)

            dcG18_QuoteAmmortament = New DataColumn("G18_QuoteAmmortament", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG18_QuoteAmmortament)

            dcG19_BeniNoSupEuro516 = New DataColumn("G19_BeniNoSupEuro516", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG19_BeniNoSupEuro516)

            dcG20_CanoniLocFinanzi = New DataColumn("G20_CanoniLocFinanzi", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG20_CanoniLocFinanzi)

            dcG22_VarDimCod01 = New DataColumn("G22_VarDimCod01", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod01.MaxLength = 2
            Columns.Add(dcG22_VarDimCod01)

            dcG22_DedAttAgrit = New DataColumn("G22_DedAttAgrit", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_DedAttAgrit)

            dcG22_VarDimCod02 = New DataColumn("G22_VarDimCod02", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod02.MaxLength = 2
            Columns.Add(dcG22_VarDimCod02)

            dcG22_VarDimVal02 = New DataColumn("G22_VarDimVal02", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal02)

            dcG22_VarDimCod03 = New DataColumn("G22_VarDimCod03", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod03.MaxLength = 2
            Columns.Add(dcG22_VarDimCod03)

            dcG22_VarDimVal03 = New DataColumn("G22_VarDimVal03", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal03)

            dcG22_VarDimCod04 = New DataColumn("G22_VarDimCod04", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod04.MaxLength = 2
            Columns.Add(dcG22_VarDimCod04)

            dcG22_VarDimVal04 = New DataColumn("G22_VarDimVal04", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal04)

            dcG22_VarDimCod05 = New DataColumn("G22_VarDimCod05", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod05.MaxLength = 2
            Columns.Add(dcG22_VarDimCod05)

            dcG22_VarDimVal05 = New DataColumn("G22_VarDimVal05", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal05)

            dcG22_VarDimCod06 = New DataColumn("G22_VarDimCod06", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod06.MaxLength = 2
            Columns.Add(dcG22_VarDimCod06)

            dcG22_VarDimVal06 = New DataColumn("G22_VarDimVal06", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal06)

            dcG22_VarDimCod07 = New DataColumn("G22_VarDimCod07", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod07.MaxLength = 2
            Columns.Add(dcG22_VarDimCod07)

            dcG22_VarDimVal07 = New DataColumn("G22_VarDimVal07", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal07)

            dcG22_VarDimCod08 = New DataColumn("G22_VarDimCod08", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod08.MaxLength = 2
            Columns.Add(dcG22_VarDimCod08)

            dcG22_TotSpeRapp = New DataColumn("G22_TotSpeRapp", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_TotSpeRapp)

            dcG22_VarDimCod09 = New DataColumn("G22_VarDimCod09", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod09.MaxLength = 2
            Columns.Add(dcG22_VarDimCod09)

            dcG22_VarDimVal09 = New DataColumn("G22_VarDimVal09", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal09)

            dcG22_VarDimCod10 = New DataColumn("G22_VarDimCod10", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod10.MaxLength = 2
            Columns.Add(dcG22_VarDimCod10)

            dcG22_VarDimVal10 = New DataColumn("G22_VarDimVal10", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal10)

            dcG22_VarDimCod11 = New DataColumn("G22_VarDimCod11", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod11.MaxLength = 2
            Columns.Add(dcG22_VarDimCod11)

            dcG22_VarDimVal11 = New DataColumn("G22_VarDimVal11", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal11)

            dcG22_VarDimCod12 = New DataColumn("G22_VarDimCod12", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod12.MaxLength = 2
            Columns.Add(dcG22_VarDimCod12)

            dcG22_VarDimVal12 = New DataColumn("G22_VarDimVal12", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal12)

            dcG22_VarDimCod13 = New DataColumn("G22_VarDimCod13", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod13.MaxLength = 2
            Columns.Add(dcG22_VarDimCod13)

            dcG22_VarDimVal13 = New DataColumn("G22_VarDimVal13", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal13)

            dcG22_VarDimCod14 = New DataColumn("G22_VarDimCod14", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod14.MaxLength = 2
            Columns.Add(dcG22_VarDimCod14)

            dcG22_IrapVirtuale10 = New DataColumn("G22_IrapVirtuale10", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_IrapVirtuale10)

            dcG22_VarDimCod15 = New DataColumn("G22_VarDimCod15", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod15.MaxLength = 2
            Columns.Add(dcG22_VarDimCod15)

            dcG22_IrapDipendente = New DataColumn("G22_IrapDipendente", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_IrapDipendente)

            dcG22_VarDimCod16 = New DataColumn("G22_VarDimCod16", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod16.MaxLength = 2
            Columns.Add(dcG22_VarDimCod16)

            dcG22_VarDimVal16 = New DataColumn("G22_VarDimVal16", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal16)

            dcG22_VarDimCod17 = New DataColumn("G22_VarDimCod17", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod17.MaxLength = 2
            Columns.Add(dcG22_VarDimCod17)

            dcG22_VarDimVal17 = New DataColumn("G22_VarDimVal17", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal17)

            dcG22_VarDimCod19 = New DataColumn("G22_VarDimCod19", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod19.MaxLength = 2
            Columns.Add(dcG22_VarDimCod19)

            dcG22_VarDimVal19 = New DataColumn("G22_VarDimVal19", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal19)

            dcG22_VarDimCod20 = New DataColumn("G22_VarDimCod20", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod20.MaxLength = 2
            Columns.Add(dcG22_VarDimCod20)

            dcG22_VarDimVal20 = New DataColumn("G22_VarDimVal20", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal20)

            dcG22_VarDimCod21 = New DataColumn("G22_VarDimCod21", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod21.MaxLength = 2
            Columns.Add(dcG22_VarDimCod21)

            dcG22_VarDimVal21 = New DataColumn("G22_VarDimVal21", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal21)

            dcG22_VarDimCod22 = New DataColumn("G22_VarDimCod22", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod22.MaxLength = 2
            Columns.Add(dcG22_VarDimCod22)

            dcG22_VarDimVal22 = New DataColumn("G22_VarDimVal22", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal22)

            dcG22_VarDimCod23 = New DataColumn("G22_VarDimCod23", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod23.MaxLength = 2
            Columns.Add(dcG22_VarDimCod23)

            dcG22_ImuDed = New DataColumn("G22_ImuDed", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_ImuDed)

            dcG22_VarDimCod24 = New DataColumn("G22_VarDimCod24", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod24.MaxLength = 2
            Columns.Add(dcG22_VarDimCod24)

            dcG22_VarDimVal24 = New DataColumn("G22_VarDimVal24", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal24)

            dcG22_VarDimCod25 = New DataColumn("G22_VarDimCod25", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod25.MaxLength = 2
            Columns.Add(dcG22_VarDimCod25)

            dcG22_DedRinno = New DataColumn("G22_DedRinno", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_DedRinno)

            dcG22_VarDimCod26 = New DataColumn("G22_VarDimCod26", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod26.MaxLength = 2
            Columns.Add(dcG22_VarDimCod26)

            dcG22_VarDimVal26 = New DataColumn("G22_VarDimVal26", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal26)

            dcG22_VarDimCod27 = New DataColumn("G22_VarDimCod27", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod27.MaxLength = 2
            Columns.Add(dcG22_VarDimCod27)

            dcG22_VarDimVal27 = New DataColumn("G22_VarDimVal27", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal27)

            dcG22_VarDimCod28 = New DataColumn("G22_VarDimCod28", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod28.MaxLength = 2
            Columns.Add(dcG22_VarDimCod28)

            dcG22_VarDimVal28 = New DataColumn("G22_VarDimVal28", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal28)

            dcG22_VarDimCod29 = New DataColumn("G22_VarDimCod29", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod29.MaxLength = 2
            Columns.Add(dcG22_VarDimCod29)

            dcG22_VarDimVal29 = New DataColumn("G22_VarDimVal29", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal29)

            dcG22_VarDimCod34 = New DataColumn("G22_VarDimCod34", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod34.MaxLength = 2
            Columns.Add(dcG22_VarDimCod34)

            dcG22_VarDimVal34 = New DataColumn("G22_VarDimVal34", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal34)

            dcG22_VarDimCod35 = New DataColumn("G22_VarDimCod35", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod35.MaxLength = 2
            Columns.Add(dcG22_VarDimCod35)

            dcG22_VarDimVal35 = New DataColumn("G22_VarDimVal35", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal35)

            dcG22_VarDimCod36 = New DataColumn("G22_VarDimCod36", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod36.MaxLength = 2
            Columns.Add(dcG22_VarDimCod36)

            dcG22_VarDimVal36 = New DataColumn("G22_VarDimVal36", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal36)

            dcG22_VarDimCod37 = New DataColumn("G22_VarDimCod37", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod37.MaxLength = 2
            Columns.Add(dcG22_VarDimCod37)

            dcG22_VarDimVal37 = New DataColumn("G22_VarDimVal37", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal37)

            dcG22_VarDimCod38 = New DataColumn("G22_VarDimCod38", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod38.MaxLength = 2
            Columns.Add(dcG22_VarDimCod38)

            dcG22_VarDimVal38 = New DataColumn("G22_VarDimVal38", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal38)

            dcG22_VarDimCod40 = New DataColumn("G22_VarDimCod40", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod40.MaxLength = 2
            Columns.Add(dcG22_VarDimCod40)

            dcG22_VarDimVal40 = New DataColumn("G22_VarDimVal40", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal40)

            dcG22_VarDimCod41 = New DataColumn("G22_VarDimCod41", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod41.MaxLength = 2
            Columns.Add(dcG22_VarDimCod41)

            dcG22_VarDimVal41 = New DataColumn("G22_VarDimVal41", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal41)

            dcG22_VarDimCod42 = New DataColumn("G22_VarDimCod42", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod42.MaxLength = 2
            Columns.Add(dcG22_VarDimCod42)

            dcG22_VarDimVal42 = New DataColumn("G22_VarDimVal42", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal42)

            dcG22_VarDimCod43 = New DataColumn("G22_VarDimCod43", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod43.MaxLength = 2
            Columns.Add(dcG22_VarDimCod43)

            dcG22_VarDimVal43 = New DataColumn("G22_VarDimVal43", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal43)

            dcG22_VarDimCod44 = New DataColumn("G22_VarDimCod44", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod44.MaxLength = 2
            Columns.Add(dcG22_VarDimCod44)

            dcG22_VarDimVal44 = New DataColumn("G22_VarDimVal44", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal44)

            dcG22_VarDimCod45 = New DataColumn("G22_VarDimCod45", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod45.MaxLength = 2
            Columns.Add(dcG22_VarDimCod45)

            dcG22_VarDimVal45 = New DataColumn("G22_VarDimVal45", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal45)

            dcG22_VarDimCod46 = New DataColumn("G22_VarDimCod46", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod46.MaxLength = 2
            Columns.Add(dcG22_VarDimCod46)

            dcG22_VarDimVal46 = New DataColumn("G22_VarDimVal46", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal46)

            dcG22_VarDimCod47 = New DataColumn("G22_VarDimCod47", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod47.MaxLength = 2
            Columns.Add(dcG22_VarDimCod47)

            dcG22_VarDimVal47 = New DataColumn("G22_VarDimVal47", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal47)

            dcG22_VarDimCod99 = New DataColumn("G22_VarDimCod99", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod99.MaxLength = 2
            Columns.Add(dcG22_VarDimCod99)

            dcG22_VarDimVal99 = New DataColumn("G22_VarDimVal99", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal99)

            dcG22_TotAltriCompNeg = New DataColumn("G22_TotAltriCompNeg", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_TotAltriCompNeg)

            dcG23_BonusCap = New DataColumn("G23_BonusCap", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG23_BonusCap)

            dcG23_PatentBox_c2 = New DataColumn("G23_PatentBox_c2", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG23_PatentBox_c2)

            dcG23_EsenteDoc = New DataColumn("G23_EsenteDoc", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG23_EsenteDoc)

            dcG23_EsenteImpSocC3 = New DataColumn("G23_EsenteImpSocC3", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG23_EsenteImpSocC3)

            dcG23_EsenteNaviInt = New DataColumn("G23_EsenteNaviInt", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG23_EsenteNaviInt)

            dcG23_EsNaviIntPlus = New DataColumn("G23_EsNaviIntPlus", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG23_EsNaviIntPlus)

            dcG23_EsNaviPescaC3 = New DataColumn("G23_EsNaviPescaC3", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG23_EsNaviPescaC3)

            dcG23_ReddDetTOT = New DataColumn("G23_ReddDetTOT", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG23_ReddDetTOT)

            dcG24_TotCompNeg = New DataColumn("G24_TotCompNeg", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG24_TotCompNeg)

            dcG25_Differenza = New DataColumn("G25_Differenza", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG25_Differenza)

            dcG26_ReddPart_c3 = New DataColumn("G26_ReddPart_c3", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG26_ReddPart_c3)

            dcG26_ReddPart_TOT = New DataColumn("G26_ReddPart_TOT", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG26_ReddPart_TOT)

            dcG27_PerdPart_TOT = New DataColumn("G27_PerdPart_TOT", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG27_PerdPart_TOT)

            dcG28_PerditeNoComp = New DataColumn("G28_PerditeNoComp", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG28_PerditeNoComp)

            dcG28_ReddLordo_c2 = New DataColumn("G28_ReddLordo_c2", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG28_ReddLordo_c2)

            dcG29_ErogLib_c2 = New DataColumn("G29_ErogLib_c2", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG29_ErogLib_c2)

            dcG30_ProvEse_c2 = New DataColumn("G30_ProvEse_c2", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG30_ProvEse_c2)

            dcG31_ReddPerd_EncSpPf = New DataColumn("G31_ReddPerd_EncSpPf", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG31_ReddPerd_EncSpPf)

            dcG32_PerdPeriodoSP = New DataColumn("G32_PerdPeriodoSP", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG32_PerdPeriodoSP)

            dcG32_PerdTrasfLim = New DataColumn("G32_PerdTrasfLim", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG32_PerdTrasfLim)

            dcG32_PerdTrasfPiena = New DataColumn("G32_PerdTrasfPiena", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG32_PerdTrasfPiena)

            dcG32_PerdTrasf_TOT = New DataColumn("G32_PerdTrasf_TOT", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG32_PerdTrasf_TOT)

            dcG33_ACE_SP = New DataColumn("G33_ACE_SP", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG33_ACE_SP)

            dcG34_Reddito_ENC_PF = New DataColumn("G34_Reddito_ENC_PF", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG34_Reddito_ENC_PF)

            dcG38_InsusRimanenze = New DataColumn("G38_InsusRimanenze", GetType(String), Nothing, MappingType.Element)
            dcG38_InsusRimanenze.MaxLength = 1
            Columns.Add(dcG38_InsusRimanenze)

            dcG38_RimFinaliArt92 = New DataColumn("G38_RimFinaliArt92", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG38_RimFinaliArt92)

            dcG38_RimFinaliArt93 = New DataColumn("G38_RimFinaliArt93", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG38_RimFinaliArt93)

            dcG38_RimFinaliArt94 = New DataColumn("G38_RimFinaliArt94", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG38_RimFinaliArt94)

            dcG41_Art167 = New DataColumn("G41_Art167", GetType(Short), Nothing, MappingType.Element)
            Columns.Add(dcG41_Art167)

            dcG41_CodIdEst = New DataColumn("G41_CodIdEst", GetType(String), Nothing, MappingType.Element)
            dcG41_CodIdEst.MaxLength = 20
            Columns.Add(dcG41_CodIdEst)

            dcG41_CodEst = New DataColumn("G41_CodEst", GetType(String), Nothing, MappingType.Element)
            dcG41_CodEst.MaxLength = 3
            Columns.Add(dcG41_CodEst)

            dcG41_Periodo5 = New DataColumn("G41_Periodo5", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG41_Periodo5)

            dcG41_Periodo4 = New DataColumn("G41_Periodo4", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG41_Periodo4)

            dcG41_Periodo3 = New DataColumn("G41_Periodo3", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG41_Periodo3)

            dcG41_Periodo2 = New DataColumn("G41_Periodo2", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG41_Periodo2)

            dcG41_Periodo1 = New DataColumn("G41_Periodo1", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG41_Periodo1)

            dcG41_PerdNetta = New DataColumn("G41_PerdNetta", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG41_PerdNetta)

            dcG41_PerdNettaRic = New DataColumn("G41_PerdNettaRic", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG41_PerdNettaRic)

            dcG41_ReddImp = New DataColumn("G41_ReddImp", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG41_ReddImp)

            dcG41_PerdNettaRes = New DataColumn("G41_PerdNettaRes", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG41_PerdNettaRes)

            dcG41_PerdNettaResTr = New DataColumn("G41_PerdNettaResTr", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG41_PerdNettaResTr)

            dcG41_CodFis = New DataColumn("G41_CodFis", GetType(String), Nothing, MappingType.Element)
            dcG41_CodFis.MaxLength = 16
            Columns.Add(dcG41_CodFis)

            dcG22_VarDimCod49 = New DataColumn("G22_VarDimCod49", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod49.MaxLength = 2
            Columns.Add(dcG22_VarDimCod49)

            dcG22_VarDimVal49 = New DataColumn("G22_VarDimVal49", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal49)

            dcG22_VarDimCod50 = New DataColumn("G22_VarDimCod50", GetType(String), Nothing, MappingType.Element)
            dcG22_VarDimCod50.MaxLength = 2
            Columns.Add(dcG22_VarDimCod50)

            dcG22_VarDimVal50 = New DataColumn("G22_VarDimVal50", GetType(Long), Nothing, MappingType.Element)
            Columns.Add(dcG22_VarDimVal50)

            dcSys_Identity = New DataColumn("Sys_Identity", GetType(Int32), Nothing, MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Columns.Add(dcSys_Identity)

            dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(Int32), Nothing, MappingType.Element)
            Columns.Add(dcSys_ProcessId)

            dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(Int32), Nothing, MappingType.Element)
            Columns.Add(dcSys_UserNumber)

            Constraints.Add(New UniqueConstraint("Uqc750_358", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcChiaveMov, dcSys_ProcessId, dcSys_UserNumber}, True))


        End Sub
        'FINE PARTE GENERATA / NON INSERIRE PRIMA, PER NON ESSERE SOVRASCRITTI DURANTE GENERAZIONI

	End Class

End Class

Partial Public Class ds750_358
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_358Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_358 As _750_358DataTable

        Public Property G10_VarAumCod08() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod08Column), dt750_358.G10_VarAumCod08Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod08Column), value, dt750_358.G10_VarAumCod08Column.ColumnName)
            End Set
        End Property

        Public Property G10_UtiliSoggEstero() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_UtiliSoggEsteroColumn), dt750_358.G10_UtiliSoggEsteroColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_UtiliSoggEsteroColumn), value, dt750_358.G10_UtiliSoggEsteroColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_UtiliSoggEstero(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_UtiliSoggEsteroColumn), dt750_358.G10_UtiliSoggEsteroColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod09() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod09Column), dt750_358.G10_VarAumCod09Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod09Column), value, dt750_358.G10_VarAumCod09Column.ColumnName)
            End Set
        End Property

        Public Property G10_RedditoDaTrust() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_RedditoDaTrustColumn), dt750_358.G10_RedditoDaTrustColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_RedditoDaTrustColumn), value, dt750_358.G10_RedditoDaTrustColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_RedditoDaTrust(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_RedditoDaTrustColumn), dt750_358.G10_RedditoDaTrustColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod10() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod10Column), dt750_358.G10_VarAumCod10Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod10Column), value, dt750_358.G10_VarAumCod10Column.ColumnName)
            End Set
        End Property

        Public Property G10_RecRetiImprese() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_RecRetiImpreseColumn), dt750_358.G10_RecRetiImpreseColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_RecRetiImpreseColumn), value, dt750_358.G10_RecRetiImpreseColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_RecRetiImprese(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_RecRetiImpreseColumn), dt750_358.G10_RecRetiImpreseColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod11() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod11Column), dt750_358.G10_VarAumCod11Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod11Column), value, dt750_358.G10_VarAumCod11Column.ColumnName)
            End Set
        End Property

        Public Property G10_PlusvResidenzaEs() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_PlusvResidenzaEsColumn), dt750_358.G10_PlusvResidenzaEsColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_PlusvResidenzaEsColumn), value, dt750_358.G10_PlusvResidenzaEsColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_PlusvResidenzaEs(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_PlusvResidenzaEsColumn), dt750_358.G10_PlusvResidenzaEsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod12() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod12Column), dt750_358.G10_VarAumCod12Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod12Column), value, dt750_358.G10_VarAumCod12Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal12() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal12Column), dt750_358.G10_VarAumVal12Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal12Column), value, dt750_358.G10_VarAumVal12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal12(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal12Column), dt750_358.G10_VarAumVal12Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod13() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod13Column), dt750_358.G10_VarAumCod13Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod13Column), value, dt750_358.G10_VarAumCod13Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal13() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal13Column), dt750_358.G10_VarAumVal13Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal13Column), value, dt750_358.G10_VarAumVal13Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal13(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal13Column), dt750_358.G10_VarAumVal13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod14() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod14Column), dt750_358.G10_VarAumCod14Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod14Column), value, dt750_358.G10_VarAumCod14Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal14() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal14Column), dt750_358.G10_VarAumVal14Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal14Column), value, dt750_358.G10_VarAumVal14Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal14(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal14Column), dt750_358.G10_VarAumVal14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod15() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod15Column), dt750_358.G10_VarAumCod15Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod15Column), value, dt750_358.G10_VarAumCod15Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal15() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal15Column), dt750_358.G10_VarAumVal15Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal15Column), value, dt750_358.G10_VarAumVal15Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal15(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal15Column), dt750_358.G10_VarAumVal15Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod16() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod16Column), dt750_358.G10_VarAumCod16Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod16Column), value, dt750_358.G10_VarAumCod16Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal16() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal16Column), dt750_358.G10_VarAumVal16Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal16Column), value, dt750_358.G10_VarAumVal16Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal16(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal16Column), dt750_358.G10_VarAumVal16Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod20() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod20Column), dt750_358.G10_VarAumCod20Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod20Column), value, dt750_358.G10_VarAumCod20Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal20() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal20Column), dt750_358.G10_VarAumVal20Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal20Column), value, dt750_358.G10_VarAumVal20Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal20(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal20Column), dt750_358.G10_VarAumVal20Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod21() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod21Column), dt750_358.G10_VarAumCod21Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod21Column), value, dt750_358.G10_VarAumCod21Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal21() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal21Column), dt750_358.G10_VarAumVal21Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal21Column), value, dt750_358.G10_VarAumVal21Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal21(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal21Column), dt750_358.G10_VarAumVal21Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod22() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod22Column), dt750_358.G10_VarAumCod22Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod22Column), value, dt750_358.G10_VarAumCod22Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal22() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal22Column), dt750_358.G10_VarAumVal22Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal22Column), value, dt750_358.G10_VarAumVal22Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal22(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal22Column), dt750_358.G10_VarAumVal22Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod24() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod24Column), dt750_358.G10_VarAumCod24Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod24Column), value, dt750_358.G10_VarAumCod24Column.ColumnName)
            End Set
        End Property

        Public Property G10_VarAumVal24() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal24Column), dt750_358.G10_VarAumVal24Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_358.G10_VarAumVal24Column), value, dt750_358.G10_VarAumVal24Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G10_VarAumVal24(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_358.G10_VarAumVal24Column), dt750_358.G10_VarAumVal24Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property G10_VarAumCod25() As String
            Get
                Return Me.GetFieldString(Me(dt750_358.G10_VarAumCod25Column), dt750_358.G10_VarAumCod25Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_358.G10_VarAumCod25Column), value, dt750_358.G10_VarAumCod25Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_358
    Inherits DataSetBase
    
    Partial Public Class _750_358Row
        Inherits DataRowBase
        
        Public Overloads Property G10_VarAumVal25() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G10_VarAumVal25Column), Me.dt750_358.G10_VarAumVal25Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G10_VarAumVal25Column), value, Me.dt750_358.G10_VarAumVal25Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G10_VarAumVal25(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G10_VarAumVal25Column), Me.dt750_358.G10_VarAumVal25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property G10_VarAumCod26() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_358.G10_VarAumCod26Column), Me.dt750_358.G10_VarAumCod26Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G10_VarAumCod26Column), value, Me.dt750_358.G10_VarAumCod26Column.ColumnName)
            End Set
        End Property
        
        Public Overloads Property G10_VarAumVal26() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G10_VarAumVal26Column), Me.dt750_358.G10_VarAumVal26Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G10_VarAumVal26Column), value, Me.dt750_358.G10_VarAumVal26Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G10_VarAumVal26(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G10_VarAumVal26Column), Me.dt750_358.G10_VarAumVal26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property G10_VarAumCod99() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_358.G10_VarAumCod99Column), Me.dt750_358.G10_VarAumCod99Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G10_VarAumCod99Column), value, Me.dt750_358.G10_VarAumCod99Column.ColumnName)
            End Set
        End Property
        
        Public Overloads Property G10_AltriCompPosDivS() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G10_AltriCompPosDivSColumn), Me.dt750_358.G10_AltriCompPosDivSColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G10_AltriCompPosDivSColumn), value, Me.dt750_358.G10_AltriCompPosDivSColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G10_AltriCompPosDivS(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G10_AltriCompPosDivSColumn), Me.dt750_358.G10_AltriCompPosDivSColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G10_TotAltriCompPos() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G10_TotAltriCompPosColumn), Me.dt750_358.G10_TotAltriCompPosColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G10_TotAltriCompPosColumn), value, Me.dt750_358.G10_TotAltriCompPosColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G10_TotAltriCompPos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G10_TotAltriCompPosColumn), Me.dt750_358.G10_TotAltriCompPosColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G11_ReddArt32() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G11_ReddArt32Column), Me.dt750_358.G11_ReddArt32Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G11_ReddArt32Column), value, Me.dt750_358.G11_ReddArt32Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G11_ReddArt32(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G11_ReddArt32Column), Me.dt750_358.G11_ReddArt32Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G12_TotCompPos() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G12_TotCompPosColumn), Me.dt750_358.G12_TotCompPosColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G12_TotCompPosColumn), value, Me.dt750_358.G12_TotCompPosColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G12_TotCompPos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G12_TotCompPosColumn), Me.dt750_358.G12_TotCompPosColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G13_EsistIniziaArt92() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G13_EsistIniziaArt92Column), Me.dt750_358.G13_EsistIniziaArt92Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G13_EsistIniziaArt92Column), value, Me.dt750_358.G13_EsistIniziaArt92Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G13_EsistIniziaArt92(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G13_EsistIniziaArt92Column), Me.dt750_358.G13_EsistIniziaArt92Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G13_EsistIniziaArt93() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G13_EsistIniziaArt93Column), Me.dt750_358.G13_EsistIniziaArt93Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G13_EsistIniziaArt93Column), value, Me.dt750_358.G13_EsistIniziaArt93Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G13_EsistIniziaArt93(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G13_EsistIniziaArt93Column), Me.dt750_358.G13_EsistIniziaArt93Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G13_EsistIniziaArt94() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G13_EsistIniziaArt94Column), Me.dt750_358.G13_EsistIniziaArt94Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G13_EsistIniziaArt94Column), value, Me.dt750_358.G13_EsistIniziaArt94Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G13_EsistIniziaArt94(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G13_EsistIniziaArt94Column), Me.dt750_358.G13_EsistIniziaArt94Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G13_TotEsistIniziali() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G13_TotEsistInizialiColumn), Me.dt750_358.G13_TotEsistInizialiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G13_TotEsistInizialiColumn), value, Me.dt750_358.G13_TotEsistInizialiColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G13_TotEsistIniziali(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G13_TotEsistInizialiColumn), Me.dt750_358.G13_TotEsistInizialiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G15_CostiMatPrime() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G15_CostiMatPrimeColumn), Me.dt750_358.G15_CostiMatPrimeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G15_CostiMatPrimeColumn), value, Me.dt750_358.G15_CostiMatPrimeColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G15_CostiMatPrime(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G15_CostiMatPrimeColumn), Me.dt750_358.G15_CostiMatPrimeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G16_TotSpeseLavDip() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G16_TotSpeseLavDipColumn), Me.dt750_358.G16_TotSpeseLavDipColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G16_TotSpeseLavDipColumn), value, Me.dt750_358.G16_TotSpeseLavDipColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G16_TotSpeseLavDip(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G16_TotSpeseLavDipColumn), Me.dt750_358.G16_TotSpeseLavDipColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G17_UtiliAssociati() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G17_UtiliAssociatiColumn), Me.dt750_358.G17_UtiliAssociatiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G17_UtiliAssociatiColumn), value, Me.dt750_358.G17_UtiliAssociatiColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G17_UtiliAssociati(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G17_UtiliAssociatiColumn), Me.dt750_358.G17_UtiliAssociatiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G18_QuoteAmmortament() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G18_QuoteAmmortamentColumn), Me.dt750_358.G18_QuoteAmmortamentColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G18_QuoteAmmortamentColumn), value, Me.dt750_358.G18_QuoteAmmortamentColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G18_QuoteAmmortament(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G18_QuoteAmmortamentColumn), Me.dt750_358.G18_QuoteAmmortamentColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G19_BeniNoSupEuro516() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G19_BeniNoSupEuro516Column), Me.dt750_358.G19_BeniNoSupEuro516Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G19_BeniNoSupEuro516Column), value, Me.dt750_358.G19_BeniNoSupEuro516Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G19_BeniNoSupEuro516(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G19_BeniNoSupEuro516Column), Me.dt750_358.G19_BeniNoSupEuro516Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G20_CanoniLocFinanzi() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G20_CanoniLocFinanziColumn), Me.dt750_358.G20_CanoniLocFinanziColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G20_CanoniLocFinanziColumn), value, Me.dt750_358.G20_CanoniLocFinanziColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G20_CanoniLocFinanzi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G20_CanoniLocFinanziColumn), Me.dt750_358.G20_CanoniLocFinanziColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property G22_VarDimCod01() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_358.G22_VarDimCod01Column), Me.dt750_358.G22_VarDimCod01Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G22_VarDimCod01Column), value, Me.dt750_358.G22_VarDimCod01Column.ColumnName)
            End Set
        End Property
        
        Public Overloads Property G22_DedAttAgrit() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G22_DedAttAgritColumn), Me.dt750_358.G22_DedAttAgritColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G22_DedAttAgritColumn), value, Me.dt750_358.G22_DedAttAgritColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G22_DedAttAgrit(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G22_DedAttAgritColumn), Me.dt750_358.G22_DedAttAgritColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property G22_VarDimCod02() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_358.G22_VarDimCod02Column), Me.dt750_358.G22_VarDimCod02Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G22_VarDimCod02Column), value, Me.dt750_358.G22_VarDimCod02Column.ColumnName)
            End Set
        End Property
        
        Public Overloads Property G22_VarDimVal02() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G22_VarDimVal02Column), Me.dt750_358.G22_VarDimVal02Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G22_VarDimVal02Column), value, Me.dt750_358.G22_VarDimVal02Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G22_VarDimVal02(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G22_VarDimVal02Column), Me.dt750_358.G22_VarDimVal02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property G22_VarDimCod03() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_358.G22_VarDimCod03Column), Me.dt750_358.G22_VarDimCod03Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G22_VarDimCod03Column), value, Me.dt750_358.G22_VarDimCod03Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_358
    Inherits DataSetBase

    Partial Public Class _750_358Row
        Inherits DataRowBase

        Public ReadOnly Property G22_VarDimVal16(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal16Column), Me.dt750_358.G22_VarDimVal16Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod17() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod17Column), Me.dt750_358.G22_VarDimCod17Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod17Column), value, Me.dt750_358.G22_VarDimCod17Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal17() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal17Column), Me.dt750_358.G22_VarDimVal17Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal17Column), value, Me.dt750_358.G22_VarDimVal17Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal17(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal17Column), Me.dt750_358.G22_VarDimVal17Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod19() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod19Column), Me.dt750_358.G22_VarDimCod19Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod19Column), value, Me.dt750_358.G22_VarDimCod19Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal19() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal19Column), Me.dt750_358.G22_VarDimVal19Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal19Column), value, Me.dt750_358.G22_VarDimVal19Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal19(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal19Column), Me.dt750_358.G22_VarDimVal19Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod20() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod20Column), Me.dt750_358.G22_VarDimCod20Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod20Column), value, Me.dt750_358.G22_VarDimCod20Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal20() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal20Column), Me.dt750_358.G22_VarDimVal20Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal20Column), value, Me.dt750_358.G22_VarDimVal20Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal20(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal20Column), Me.dt750_358.G22_VarDimVal20Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod21() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod21Column), Me.dt750_358.G22_VarDimCod21Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod21Column), value, Me.dt750_358.G22_VarDimCod21Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal21() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal21Column), Me.dt750_358.G22_VarDimVal21Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal21Column), value, Me.dt750_358.G22_VarDimVal21Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal21(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal21Column), Me.dt750_358.G22_VarDimVal21Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod22() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod22Column), Me.dt750_358.G22_VarDimCod22Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod22Column), value, Me.dt750_358.G22_VarDimCod22Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal22() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal22Column), Me.dt750_358.G22_VarDimVal22Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal22Column), value, Me.dt750_358.G22_VarDimVal22Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal22(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal22Column), Me.dt750_358.G22_VarDimVal22Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod23() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod23Column), Me.dt750_358.G22_VarDimCod23Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod23Column), value, Me.dt750_358.G22_VarDimCod23Column.ColumnName)
            End Set
        End Property

        Public Property G22_ImuDed() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_ImuDedColumn), Me.dt750_358.G22_ImuDedColumn.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_ImuDedColumn), value, Me.dt750_358.G22_ImuDedColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_ImuDed(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_ImuDedColumn), Me.dt750_358.G22_ImuDedColumn.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod24() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod24Column), Me.dt750_358.G22_VarDimCod24Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod24Column), value, Me.dt750_358.G22_VarDimCod24Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal24() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal24Column), Me.dt750_358.G22_VarDimVal24Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal24Column), value, Me.dt750_358.G22_VarDimVal24Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal24(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal24Column), Me.dt750_358.G22_VarDimVal24Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod25() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod25Column), Me.dt750_358.G22_VarDimCod25Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod25Column), value, Me.dt750_358.G22_VarDimCod25Column.ColumnName)
            End Set
        End Property

        Public Property G22_DedRinno() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_DedRinnoColumn), Me.dt750_358.G22_DedRinnoColumn.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_DedRinnoColumn), value, Me.dt750_358.G22_DedRinnoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_DedRinno(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_DedRinnoColumn), Me.dt750_358.G22_DedRinnoColumn.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod26() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod26Column), Me.dt750_358.G22_VarDimCod26Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod26Column), value, Me.dt750_358.G22_VarDimCod26Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal26() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal26Column), Me.dt750_358.G22_VarDimVal26Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal26Column), value, Me.dt750_358.G22_VarDimVal26Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal26(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal26Column), Me.dt750_358.G22_VarDimVal26Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod27() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod27Column), Me.dt750_358.G22_VarDimCod27Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod27Column), value, Me.dt750_358.G22_VarDimCod27Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal27() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal27Column), Me.dt750_358.G22_VarDimVal27Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal27Column), value, Me.dt750_358.G22_VarDimVal27Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal27(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal27Column), Me.dt750_358.G22_VarDimVal27Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod28() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod28Column), Me.dt750_358.G22_VarDimCod28Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod28Column), value, Me.dt750_358.G22_VarDimCod28Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal28() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal28Column), Me.dt750_358.G22_VarDimVal28Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal28Column), value, Me.dt750_358.G22_VarDimVal28Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal28(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal28Column), Me.dt750_358.G22_VarDimVal28Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod29() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod29Column), Me.dt750_358.G22_VarDimCod29Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod29Column), value, Me.dt750_358.G22_VarDimCod29Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal29() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal29Column), Me.dt750_358.G22_VarDimVal29Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal29Column), value, Me.dt750_358.G22_VarDimVal29Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal29(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal29Column), Me.dt750_358.G22_VarDimVal29Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod34() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod34Column), Me.dt750_358.G22_VarDimCod34Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod34Column), value, Me.dt750_358.G22_VarDimCod34Column.ColumnName)
            End Set
        End Property

        Public Property G22_VarDimVal34() As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal34Column), Me.dt750_358.G22_VarDimVal34Column.ColumnName, False), Long)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimVal34Column), value, Me.dt750_358.G22_VarDimVal34Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property G22_VarDimVal34(ByVal bolNegative As Boolean) As Long
            Get
                Return CType(MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal34Column), Me.dt750_358.G22_VarDimVal34Column.ColumnName, bolNegative), Long)
            End Get
        End Property

        Public Property G22_VarDimCod35() As String
            Get
                Return CType(MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod35Column), Me.dt750_358.G22_VarDimCod35Column.ColumnName), String)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_358.G22_VarDimCod35Column), value, Me.dt750_358.G22_VarDimCod35Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_358
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_358Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal35.
        '''</summary>
        Public Property G22_VarDimVal35 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal35Column), Me.dt750_358.G22_VarDimVal35Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal35Column), value, Me.dt750_358.G22_VarDimVal35Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal35.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal35(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal35Column), Me.dt750_358.G22_VarDimVal35Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod36.
        '''</summary>
        Public Property G22_VarDimCod36 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod36Column), Me.dt750_358.G22_VarDimCod36Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod36Column), value, Me.dt750_358.G22_VarDimCod36Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal36.
        '''</summary>
        Public Property G22_VarDimVal36 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal36Column), Me.dt750_358.G22_VarDimVal36Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal36Column), value, Me.dt750_358.G22_VarDimVal36Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal36.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal36(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal36Column), Me.dt750_358.G22_VarDimVal36Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod37.
        '''</summary>
        Public Property G22_VarDimCod37 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod37Column), Me.dt750_358.G22_VarDimCod37Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod37Column), value, Me.dt750_358.G22_VarDimCod37Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal37.
        '''</summary>
        Public Property G22_VarDimVal37 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal37Column), Me.dt750_358.G22_VarDimVal37Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal37Column), value, Me.dt750_358.G22_VarDimVal37Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal37.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal37(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal37Column), Me.dt750_358.G22_VarDimVal37Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod38.
        '''</summary>
        Public Property G22_VarDimCod38 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod38Column), Me.dt750_358.G22_VarDimCod38Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod38Column), value, Me.dt750_358.G22_VarDimCod38Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal38.
        '''</summary>
        Public Property G22_VarDimVal38 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal38Column), Me.dt750_358.G22_VarDimVal38Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal38Column), value, Me.dt750_358.G22_VarDimVal38Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal38.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal38(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal38Column), Me.dt750_358.G22_VarDimVal38Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod40.
        '''</summary>
        Public Property G22_VarDimCod40 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod40Column), Me.dt750_358.G22_VarDimCod40Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod40Column), value, Me.dt750_358.G22_VarDimCod40Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal40.
        '''</summary>
        Public Property G22_VarDimVal40 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal40Column), Me.dt750_358.G22_VarDimVal40Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal40Column), value, Me.dt750_358.G22_VarDimVal40Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal40.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal40(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal40Column), Me.dt750_358.G22_VarDimVal40Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod41.
        '''</summary>
        Public Property G22_VarDimCod41 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod41Column), Me.dt750_358.G22_VarDimCod41Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod41Column), value, Me.dt750_358.G22_VarDimCod41Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal41.
        '''</summary>
        Public Property G22_VarDimVal41 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal41Column), Me.dt750_358.G22_VarDimVal41Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal41Column), value, Me.dt750_358.G22_VarDimVal41Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal41.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal41(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal41Column), Me.dt750_358.G22_VarDimVal41Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod42.
        '''</summary>
        Public Property G22_VarDimCod42 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod42Column), Me.dt750_358.G22_VarDimCod42Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod42Column), value, Me.dt750_358.G22_VarDimCod42Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal42.
        '''</summary>
        Public Property G22_VarDimVal42 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal42Column), Me.dt750_358.G22_VarDimVal42Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal42Column), value, Me.dt750_358.G22_VarDimVal42Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal42.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal42(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal42Column), Me.dt750_358.G22_VarDimVal42Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod43.
        '''</summary>
        Public Property G22_VarDimCod43 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod43Column), Me.dt750_358.G22_VarDimCod43Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod43Column), value, Me.dt750_358.G22_VarDimCod43Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal43.
        '''</summary>
        Public Property G22_VarDimVal43 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal43Column), Me.dt750_358.G22_VarDimVal43Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal43Column), value, Me.dt750_358.G22_VarDimVal43Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal43.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal43(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal43Column), Me.dt750_358.G22_VarDimVal43Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod44.
        '''</summary>
        Public Property G22_VarDimCod44 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod44Column), Me.dt750_358.G22_VarDimCod44Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod44Column), value, Me.dt750_358.G22_VarDimCod44Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal44.
        '''</summary>
        Public Property G22_VarDimVal44 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal44Column), Me.dt750_358.G22_VarDimVal44Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal44Column), value, Me.dt750_358.G22_VarDimVal44Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal44.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal44(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal44Column), Me.dt750_358.G22_VarDimVal44Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod45.
        '''</summary>
        Public Property G22_VarDimCod45 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod45Column), Me.dt750_358.G22_VarDimCod45Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod45Column), value, Me.dt750_358.G22_VarDimCod45Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal45.
        '''</summary>
        Public Property G22_VarDimVal45 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal45Column), Me.dt750_358.G22_VarDimVal45Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal45Column), value, Me.dt750_358.G22_VarDimVal45Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal45.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal45(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal45Column), Me.dt750_358.G22_VarDimVal45Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod46.
        '''</summary>
        Public Property G22_VarDimCod46 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod46Column), Me.dt750_358.G22_VarDimCod46Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod46Column), value, Me.dt750_358.G22_VarDimCod46Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal46.
        '''</summary>
        Public Property G22_VarDimVal46 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal46Column), Me.dt750_358.G22_VarDimVal46Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal46Column), value, Me.dt750_358.G22_VarDimVal46Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal46.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal46(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal46Column), Me.dt750_358.G22_VarDimVal46Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod47.
        '''</summary>
        Public Property G22_VarDimCod47 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod47Column), Me.dt750_358.G22_VarDimCod47Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod47Column), value, Me.dt750_358.G22_VarDimCod47Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal47.
        '''</summary>
        Public Property G22_VarDimVal47 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal47Column), Me.dt750_358.G22_VarDimVal47Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal47Column), value, Me.dt750_358.G22_VarDimVal47Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal47.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal47(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal47Column), Me.dt750_358.G22_VarDimVal47Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimCod99.
        '''</summary>
        Public Property G22_VarDimCod99 As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_358.G22_VarDimCod99Column), Me.dt750_358.G22_VarDimCod99Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_358.G22_VarDimCod99Column), value, Me.dt750_358.G22_VarDimCod99Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_VarDimVal99.
        '''</summary>
        Public Property G22_VarDimVal99 As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal99Column), Me.dt750_358.G22_VarDimVal99Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_VarDimVal99Column), value, Me.dt750_358.G22_VarDimVal99Column.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_VarDimVal99.
        '''</summary>
        Public ReadOnly Property G22_VarDimVal99(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_VarDimVal99Column), Me.dt750_358.G22_VarDimVal99Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G22_TotAltriCompNeg.
        '''</summary>
        Public Property G22_TotAltriCompNeg As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_TotAltriCompNegColumn), Me.dt750_358.G22_TotAltriCompNegColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G22_TotAltriCompNegColumn), value, Me.dt750_358.G22_TotAltriCompNegColumn.ColumnName)
            End Set
        End Property

        '''<summary>
        '''Gets the value of the row corresponding to column G22_TotAltriCompNeg.
        '''</summary>
        Public ReadOnly Property G22_TotAltriCompNeg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G22_TotAltriCompNegColumn), Me.dt750_358.G22_TotAltriCompNegColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Gets or sets the value of the row corresponding to column G23_BonusCap.
        '''</summary>
        Public Property G23_BonusCap As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_358.G23_BonusCapColumn), Me.dt750_358.G23_BonusCapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_358.G23_BonusCapColumn), value, Me.dt750_358.G23_BonusCapColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
