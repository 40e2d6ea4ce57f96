Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports System.Collections

Imports Bridator.Framework.Base.Serv_DefBase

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
