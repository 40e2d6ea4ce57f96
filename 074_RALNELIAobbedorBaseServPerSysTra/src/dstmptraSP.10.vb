Option Strict Off
Option Explicit On

Imports System
Imports System.Data

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTmpTraSP
    Inherits DataSetBase

    Partial Public Class X803RGDataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
        ''' <summary>
        ''' Each Column property below returns the instance's own DataColumn field directly instead
        ''' of looking the column up by name. A value is therefore always taken from this table
        ''' instance's fields, and a column renamed in the schema is still reached through the same
        ''' property. The returned column can index a row or be passed to the Ext* properties to
        ''' read bridator stored type, length, decimals, validity and description.
        ''' </summary>
        Public ReadOnly Property X803_DB7502024TCOColumn() As DataColumn
            Get
                ' The property has no setter, so callers cannot swap the column. They can still
                ' change the DataColumn object it returns, for example bridator ExtendedProperties, and
                ' the change affects every caller.
                Return Me.dcX803_DB7502024TCO
            End Get
        End Property
        Public ReadOnly Property X803_FLAGColumn() As DataColumn
            Get
                Return Me.dcX803_FLAG
            End Get
        End Property
        Public ReadOnly Property X803_ChiaveColumn() As DataColumn
            Get
                Return Me.dcX803_Chiave
            End Get
        End Property
        Public ReadOnly Property X803_CodFisColumn() As DataColumn
            Get
                Return Me.dcX803_CodFis
            End Get
        End Property
        Public ReadOnly Property X803_SubInsColumn() As DataColumn
            Get
                Return Me.dcX803_SubIns
            End Get
        End Property
        Public ReadOnly Property X803_IniPerColumn() As DataColumn
            Get
                Return Me.dcX803_IniPer
            End Get
        End Property
        Public ReadOnly Property X803_FinPerColumn() As DataColumn
            Get
                Return Me.dcX803_FinPer
            End Get
        End Property
        Public ReadOnly Property X803_SimulazioneColumn() As DataColumn
            Get
                Return Me.dcX803_Simulazione
            End Get
        End Property
        Public ReadOnly Property X803_TipoDichColumn() As DataColumn
            Get
                Return Me.dcX803_TipoDich
            End Get
        End Property
        Public ReadOnly Property X803_RipCodifColumn() As DataColumn
            Get
                Return Me.dcX803_RipCodif
            End Get
        End Property
        Public ReadOnly Property X803_G1DesAtColumn() As DataColumn
            Get
                Return Me.dcX803_G1DesAt
            End Get
        End Property
        Public ReadOnly Property X803_G1CodifColumn() As DataColumn
            Get
                Return Me.dcX803_G1Codif
            End Get
        End Property
        Public ReadOnly Property X803_TraStudiColumn() As DataColumn
            Get
                Return Me.dcX803_TraStudi
            End Get
        End Property
        Public ReadOnly Property X803_CausaEsclStudiColumn() As DataColumn
            Get
                Return Me.dcX803_CausaEsclStudi
            End Get
        End Property
        Public ReadOnly Property X803_VarAttGColumn() As DataColumn
            Get
                Return Me.dcX803_VarAttG
            End Get
        End Property
        Public ReadOnly Property X803_CodComColumn() As DataColumn
            Get
                Return Me.dcX803_CodCom
            End Get
        End Property
        Public ReadOnly Property X803_ComAtColumn() As DataColumn
            Get
                Return Me.dcX803_ComAt
            End Get
        End Property
        Public ReadOnly Property X803_ProAtColumn() As DataColumn
            Get
                Return Me.dcX803_ProAt
            End Get
        End Property
        Public ReadOnly Property X803_IndAtColumn() As DataColumn
            Get
                Return Me.dcX803_IndAt
            End Get
        End Property
        Public ReadOnly Property X803_CapAtColumn() As DataColumn
            Get
                Return Me.dcX803_CapAt
            End Get
        End Property
        Public ReadOnly Property X803_BarArtColumn() As DataColumn
            Get
                Return Me.dcX803_BarArt
            End Get
        End Property
        Public ReadOnly Property X803_RitPrecColumn() As DataColumn
            Get
                Return Me.dcX803_RitPrec
            End Get
        End Property
        Public ReadOnly Property X803_RitProvColumn() As DataColumn
            Get
                Return Me.dcX803_RitProv
            End Get
        End Property
        Public ReadOnly Property X803_RitAttColumn() As DataColumn
            Get
                Return Me.dcX803_RitAtt
            End Get
        End Property
        Public ReadOnly Property X803_RitBonificiColumn() As DataColumn
            Get
                Return Me.dcX803_RitBonifici
            End Get
        End Property
        Public ReadOnly Property X803_AV_CreFondC1Column() As DataColumn
            Get
                Return Me.dcX803_AV_CreFondC1
            End Get
        End Property
        Public ReadOnly Property X803_AV_CreAltriC1Column() As DataColumn
            Get
                Return Me.dcX803_AV_CreAltriC1
            End Get
        End Property
        Public ReadOnly Property X803_RicArt85_c2Column() As DataColumn
            Get
                Return Me.dcX803_RicArt85_c2
            End Get
        End Property
        Public ReadOnly Property X803_RicArt85_c1094Column() As DataColumn
            Get
                Return Me.dcX803_RicArt85_c1094
            End Get
        End Property
        Public ReadOnly Property X803_RicArt85_c1Column() As DataColumn
            Get
                Return Me.dcX803_RicArt85_c1
            End Get
        End Property
        Public ReadOnly Property X803_RicArt85_AgritColumn() As DataColumn
            Get
                Return Me.dcX803_RicArt85_Agrit
            End Get
        End Property
        Public ReadOnly Property X803_RicArt85_DedForfColumn() As DataColumn
            Get
                Return Me.dcX803_RicArt85_DedForf
            End Get
        End Property
        Public ReadOnly Property X803_RicaviRinnoColumn() As DataColumn
            Get
                Return Me.dcX803_RicaviRinno
            End Get
        End Property
        Public ReadOnly Property X803_RicArt85_FlagDedColumn() As DataColumn
            Get
                Return Me.dcX803_RicArt85_FlagDed
            End Get
        End Property
        Public ReadOnly Property X803_RicaviAggioColumn() As DataColumn
            Get
                Return Me.dcX803_RicaviAggio
            End Get
        End Property
        Public ReadOnly Property X803_AltriRicaviColumn() As DataColumn
            Get
                Return Me.dcX803_AltriRicavi
            End Get
        End Property
        Public ReadOnly Property X803_PlusvCessPartecipColumn() As DataColumn
            Get
                Return Me.dcX803_PlusvCessPartecip
            End Get
        End Property
        Public ReadOnly Property X803_AltriRicArt85c1Column() As DataColumn
            Get
                Return Me.dcX803_AltriRicArt85c1
            End Get
        End Property
        Public ReadOnly Property X803_RicAltroColumn() As DataColumn
            Get
                Return Me.dcX803_RicAltro
            End Get
        End Property
        Public ReadOnly Property X803_PlusvRamoAz_c1Column() As DataColumn
            Get
                Return Me.dcX803_PlusvRamoAz_c1
            End Get
        End Property
        Public ReadOnly Property X803_IncrLavInterniColumn() As DataColumn
            Get
                Return Me.dcX803_IncrLavInterni
            End Get
        End Property
        Public ReadOnly Property X803_UtPerdLeaseBackColumn() As DataColumn
            Get
                Return Me.dcX803_UtPerdLeaseBack
            End Get
        End Property
        Public ReadOnly Property X803_PlusvPartImpColumn() As DataColumn
            Get
                Return Me.dcX803_PlusvPartImp
            End Get
        End Property
        Public ReadOnly Property X803_AltriCompPosColumn() As DataColumn
            Get
                Return Me.dcX803_AltriCompPos
            End Get
        End Property
        Public ReadOnly Property X803_VarAumVal01Column() As DataColumn
            Get
                Return Me.dcX803_VarAumVal01
            End Get
        End Property
        Public ReadOnly Property X803_VarAumVal04Column() As DataColumn
            Get
                Return Me.dcX803_VarAumVal04
            End Get
        End Property
        Public ReadOnly Property X803_VarAumVal06Column() As DataColumn
            Get
                Return Me.dcX803_VarAumVal06
            End Get
        End Property
        Public ReadOnly Property X803_RedditoDaTrustColumn() As DataColumn
            Get
                Return Me.dcX803_RedditoDaTrust
            End Get
        End Property
        Public ReadOnly Property X803_RecRetiImpreseColumn() As DataColumn
            Get
                Return Me.dcX803_RecRetiImprese
            End Get
        End Property
        Public ReadOnly Property X803_TraPlusvColumn() As DataColumn
            Get
                Return Me.dcX803_TraPlusv
            End Get
        End Property
        Public ReadOnly Property X803_PlusvResidenzaEsteroColumn() As DataColumn
            Get
                Return Me.dcX803_PlusvResidenzaEstero
            End Get
        End Property
        Public ReadOnly Property X803_VarAumVal12Column() As DataColumn
            Get
                Return Me.dcX803_VarAumVal12
            End Get
        End Property
        Public ReadOnly Property X803_VarAumVal13Column() As DataColumn
            Get
                Return Me.dcX803_VarAumVal13
            End Get
        End Property
        Public ReadOnly Property X803_VarAumVal14Column() As DataColumn
            Get
                Return Me.dcX803_VarAumVal14
            End Get
        End Property
        Public ReadOnly Property X803_VarAumVal15Column() As DataColumn
            Get
                Return Me.dcX803_VarAumVal15
            End Get
        End Property
        ''' <summary>
        ''' Like every other column, this filler column is part of the table's schema, so it is
        ''' present in every row and can be read and written like any other column.
        ''' </summary>
        Public ReadOnly Property X803_Filler14Column() As DataColumn
            Get
                Return Me.dcX803_Filler14
            End Get
        End Property
        Public ReadOnly Property X803_Filler17Column() As DataColumn
            Get
                Return Me.dcX803_Filler17
            End Get
        End Property
        Public ReadOnly Property X803_VarAumVal21Column() As DataColumn
            Get
                Return Me.dcX803_VarAumVal21
            End Get
        End Property
        Public ReadOnly Property X803_EsistInizialiArt92Column() As DataColumn
            Get
                Return Me.dcX803_EsistInizialiArt92
            End Get
        End Property
        Public ReadOnly Property X803_EsistInizialiArt93Column() As DataColumn
            Get
                Return Me.dcX803_EsistInizialiArt93
            End Get
        End Property
        Public ReadOnly Property X803_EsistInizialiArt94Column() As DataColumn
            Get
                Return Me.dcX803_EsistInizialiArt94
            End Get
        End Property
        Public ReadOnly Property X803_CostiMatPrimeColumn() As DataColumn
            Get
                Return Me.dcX803_CostiMatPrime
            End Get
        End Property
        Public ReadOnly Property X803_CostiAggFissoColumn() As DataColumn
            Get
                Return Me.dcX803_CostiAggFisso
            End Get
        End Property
        Public ReadOnly Property X803_CostiAggDistrColumn() As DataColumn
            Get
                Return Me.dcX803_CostiAggDistr
            End Get
        End Property
        Public ReadOnly Property X803_CostiDistrColumn() As DataColumn
            Get
                Return Me.dcX803_CostiDistr
            End Get
        End Property
        Public ReadOnly Property X803_CompNoAffColumn() As DataColumn
            Get
                Return Me.dcX803_CompNoAff
            End Get
        End Property
        Public ReadOnly Property X803_CompNoAffNoAmmColumn() As DataColumn
            Get
                Return Me.dcX803_CompNoAffNoAmm
            End Get
        End Property
        Public ReadOnly Property X803_FondiPrevColumn() As DataColumn
            Get
                Return Me.dcX803_FondiPrev
            End Get
        End Property
        Public ReadOnly Property X803_CostiAmmSociSPColumn() As DataColumn
            Get
                Return Me.dcX803_CostiAmmSociSP
            End Get
        End Property
        Public ReadOnly Property X803_AltreSpLavDipColumn() As DataColumn
            Get
                Return Me.dcX803_AltreSpLavDip
            End Get
        End Property
        Public ReadOnly Property X803_SpeTrasCorrColumn() As DataColumn
            Get
                Return Me.dcX803_SpeTrasCorr
            End Get
        End Property
        Public ReadOnly Property X803_G15DiCuiProfColumn() As DataColumn
            Get
                Return Me.dcX803_G15DiCuiProf
            End Get
        End Property
        Public ReadOnly Property X803_Filler01Column() As DataColumn
            Get
                Return Me.dcX803_Filler01
            End Get
        End Property
        Public ReadOnly Property X803_G15CoCoCoColumn() As DataColumn
            Get
                Return Me.dcX803_G15CoCoCo
            End Get
        End Property
        Public ReadOnly Property X803_UtiliAssociatiColumn() As DataColumn
            Get
                Return Me.dcX803_UtiliAssociati
            End Get
        End Property
        Public ReadOnly Property X803_QuoteAmmortamentoColumn() As DataColumn
            Get
                Return Me.dcX803_QuoteAmmortamento
            End Get
        End Property
        Public ReadOnly Property X803_AmmBeniMobiliColumn() As DataColumn
            Get
                Return Me.dcX803_AmmBeniMobili
            End Get
        End Property
        Public ReadOnly Property X803_BeniNoSupEuro516Column() As DataColumn
            Get
                Return Me.dcX803_BeniNoSupEuro516
            End Get
        End Property
        Public ReadOnly Property X803_CanoniLocFinanziariaColumn() As DataColumn
            Get
                Return Me.dcX803_CanoniLocFinanziaria
            End Get
        End Property
        Public ReadOnly Property X803_NumAutoMotoColumn() As DataColumn
            Get
                Return Me.dcX803_NumAutoMoto
            End Get
        End Property
        Public ReadOnly Property X803_DedForfAutColumn() As DataColumn
            Get
                Return Me.dcX803_DedForfAut
            End Get
        End Property
        Public ReadOnly Property X803_DedAutoRegioneColumn() As DataColumn
            Get
                Return Me.dcX803_DedAutoRegione
            End Get
        End Property
        Public ReadOnly Property X803_CostiGodiTerziColumn() As DataColumn
            Get
                Return Me.dcX803_CostiGodiTerzi
            End Get
        End Property
        Public ReadOnly Property X803_CanoniImmobiliColumn() As DataColumn
            Get
                Return Me.dcX803_CanoniImmobili
            End Get
        End Property
        Public ReadOnly Property X803_BeniLocNoFinColumn() As DataColumn
            Get
                Return Me.dcX803_BeniLocNoFin
            End Get
        End Property
        Public ReadOnly Property X803_Filler02Column() As DataColumn
            Get
                Return Me.dcX803_Filler02
            End Get
        End Property
        Public ReadOnly Property X803_MinusvOrdColumn() As DataColumn
            Get
                Return Me.dcX803_MinusvOrd
            End Get
        End Property
        Public ReadOnly Property X803_MinusvCessPartColumn() As DataColumn
            Get
                Return Me.dcX803_MinusvCessPart
            End Get
        End Property
        Public ReadOnly Property X803_AltreSpPiuEsDedColumn() As DataColumn
            Get
                Return Me.dcX803_AltreSpPiuEsDed
            End Get
        End Property
        Public ReadOnly Property X803_SpeRappDed100Column() As DataColumn
            Get
                Return Me.dcX803_SpeRappDed100
            End Get
        End Property
        Public ReadOnly Property X803_SpeDedParzialeColumn() As DataColumn
            Get
                Return Me.dcX803_SpeDedParziale
            End Get
        End Property
        Public ReadOnly Property X803_Filler03Column() As DataColumn
            Get
                Return Me.dcX803_Filler03
            End Get
        End Property
        Public ReadOnly Property X803_SpeAlbColumn() As DataColumn
            Get
                Return Me.dcX803_SpeAlb
            End Get
        End Property
        Public ReadOnly Property X803_AltreSpDedRicaviColumn() As DataColumn
            Get
                Return Me.dcX803_AltreSpDedRicavi
            End Get
        End Property
        Public ReadOnly Property X803_SpManutDedEsColumn() As DataColumn
            Get
                Return Me.dcX803_SpManutDedEs
            End Get
        End Property
        Public ReadOnly Property X803_ManFabImmobColumn() As DataColumn
            Get
                Return Me.dcX803_ManFabImmob
            End Get
        End Property
        Public ReadOnly Property X803_SpAcqServiziColumn() As DataColumn
            Get
                Return Me.dcX803_SpAcqServizi
            End Get
        End Property
        Public ReadOnly Property X803_AltriCostiServColumn() As DataColumn
            Get
                Return Me.dcX803_AltriCostiServ
            End Get
        End Property
        Public ReadOnly Property X803_CostiGodBeniTerziColumn() As DataColumn
            Get
                Return Me.dcX803_CostiGodBeniTerzi
            End Get
        End Property
        Public ReadOnly Property X803_ContributiSoloLavColumn() As DataColumn
            Get
                Return Me.dcX803_ContributiSoloLav
            End Get
        End Property
        Public ReadOnly Property X803_RimbSpeseAmmColumn() As DataColumn
            Get
                Return Me.dcX803_RimbSpeseAmm
            End Get
        End Property
        Public ReadOnly Property X803_AmmCostiPlurColumn() As DataColumn
            Get
                Return Me.dcX803_AmmCostiPlur
            End Get
        End Property
        Public ReadOnly Property X803_AccOneriDivColumn() As DataColumn
            Get
                Return Me.dcX803_AccOneriDiv
            End Get
        End Property
        Public ReadOnly Property X803_UtiPerdCambiDedColumn() As DataColumn
            Get
                Return Me.dcX803_UtiPerdCambiDed
            End Get
        End Property
        Public ReadOnly Property X803_PerdCreditiDedColumn() As DataColumn
            Get
                Return Me.dcX803_PerdCreditiDed
            End Get
        End Property
        Public ReadOnly Property X803_RivGiornaliCancColumn() As DataColumn
            Get
                Return Me.dcX803_RivGiornaliCanc
            End Get
        End Property
        Public ReadOnly Property X803_SpPromozionaliColumn() As DataColumn
            Get
                Return Me.dcX803_SpPromozionali
            End Get
        End Property
        Public ReadOnly Property X803_CompNegTrasfColumn() As DataColumn
            Get
                Return Me.dcX803_CompNegTrasf
            End Get
        End Property
        Public ReadOnly Property X803_MinConvProdColumn() As DataColumn
            Get
                Return Me.dcX803_MinConvProd
            End Get
        End Property
        Public ReadOnly Property X803_ImposteTasseColumn() As DataColumn
            Get
                Return Me.dcX803_ImposteTasse
            End Get
        End Property
        Public ReadOnly Property X803_OneriDivGestColumn() As DataColumn
            Get
                Return Me.dcX803_OneriDivGest
            End Get
        End Property
        Public ReadOnly Property X803_AltriCompNegColumn() As DataColumn
            Get
                Return Me.dcX803_AltriCompNeg
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal02Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal02
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal04Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal04
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal06Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal06
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal12Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal12
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal20Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal20
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal22Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal22
            End Get
        End Property
        Public ReadOnly Property X803_ImuDedColumn() As DataColumn
            Get
                Return Me.dcX803_ImuDed
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal26Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal26
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal27Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal27
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal28Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal28
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal29Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal29
            End Get
        End Property
        Public ReadOnly Property X803_Filler15Column() As DataColumn
            Get
                Return Me.dcX803_Filler15
            End Get
        End Property
        Public ReadOnly Property X803_Filler16Column() As DataColumn
            Get
                Return Me.dcX803_Filler16
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal34Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal34
            End Get
        End Property
        Public ReadOnly Property X803_Filler18Column() As DataColumn
            Get
                Return Me.dcX803_Filler18
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal36Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal36
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal37Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal37
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal38Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal38
            End Get
        End Property
        Public ReadOnly Property X803_BonusCapColumn() As DataColumn
            Get
                Return Me.dcX803_BonusCap
            End Get
        End Property
        Public ReadOnly Property X803_PatentBox_c2Column() As DataColumn
            Get
                Return Me.dcX803_PatentBox_c2
            End Get
        End Property
        Public ReadOnly Property X803_Filler04Column() As DataColumn
            Get
                Return Me.dcX803_Filler04
            End Get
        End Property
        Public ReadOnly Property X803_Filler05Column() As DataColumn
            Get
                Return Me.dcX803_Filler05
            End Get
        End Property
        Public ReadOnly Property X803_EsNaviPescaC3Column() As DataColumn
            Get
                Return Me.dcX803_EsNaviPescaC3
            End Get
        End Property
        Public ReadOnly Property X803_ReddPart_TOTColumn() As DataColumn
            Get
                Return Me.dcX803_ReddPart_TOT
            End Get
        End Property
        Public ReadOnly Property X803_PerdPart_TOTColumn() As DataColumn
            Get
                Return Me.dcX803_PerdPart_TOT
            End Get
        End Property
        Public ReadOnly Property X803_ProvEse_c1Column() As DataColumn
            Get
                Return Me.dcX803_ProvEse_c1
            End Get
        End Property
        Public ReadOnly Property X803_InsusRimanenzeColumn() As DataColumn
            Get
                Return Me.dcX803_InsusRimanenze
            End Get
        End Property
        Public ReadOnly Property X803_RimFinaliArt92Column() As DataColumn
            Get
                Return Me.dcX803_RimFinaliArt92
            End Get
        End Property
        Public ReadOnly Property X803_RimFinaliArt93Column() As DataColumn
            Get
                Return Me.dcX803_RimFinaliArt93
            End Get
        End Property
        Public ReadOnly Property X803_RimFinaliArt94Column() As DataColumn
            Get
                Return Me.dcX803_RimFinaliArt94
            End Get
        End Property
        Public ReadOnly Property X803_RimFinAggiColumn() As DataColumn
            Get
                Return Me.dcX803_RimFinAggi
            End Get
        End Property
        Public ReadOnly Property X803_Filler06Column() As DataColumn
            Get
                Return Me.dcX803_Filler06
            End Get
        End Property
        Public ReadOnly Property X803_S24_c1NumColumn() As DataColumn
            Get
                Return Me.dcX803_S24_c1Num
            End Get
        End Property
        Public ReadOnly Property X803_S24_c2ImpColumn() As DataColumn
            Get
                Return Me.dcX803_S24_c2Imp
            End Get
        End Property
        Public ReadOnly Property X803_S24_c3NumColumn() As DataColumn
            Get
                Return Me.dcX803_S24_c3Num
            End Get
        End Property
        Public ReadOnly Property X803_S24_c4ImpColumn() As DataColumn
            Get
                Return Me.dcX803_S24_c4Imp
            End Get
        End Property
        Public ReadOnly Property X803_S25_c1NumColumn() As DataColumn
            Get
                Return Me.dcX803_S25_c1Num
            End Get
        End Property
        Public ReadOnly Property X803_S25_c2ImpColumn() As DataColumn
            Get
                Return Me.dcX803_S25_c2Imp
            End Get
        End Property
        Public ReadOnly Property X803_S25_c3NumColumn() As DataColumn
            Get
                Return Me.dcX803_S25_c3Num
            End Get
        End Property
        Public ReadOnly Property X803_S25_c4ImpColumn() As DataColumn
            Get
                Return Me.dcX803_S25_c4Imp
            End Get
        End Property
        Public ReadOnly Property X803_SpNewCostEsPrecColumn() As DataColumn
            Get
                Return Me.dcX803_SpNewCostEsPrec
            End Get
        End Property
        Public ReadOnly Property X803_SpNewCostEsCorrColumn() As DataColumn
            Get
                Return Me.dcX803_SpNewCostEsCorr
            End Get
        End Property
        Public ReadOnly Property X803_S118_c2MinusvColumn() As DataColumn
            Get
                Return Me.dcX803_S118_c2Minusv
            End Get
        End Property
        Public ReadOnly Property X803_S119_c2MinusvColumn() As DataColumn
            Get
                Return Me.dcX803_S119_c2Minusv
            End Get
        End Property
        Public ReadOnly Property X803_S119_c4MinusvColumn() As DataColumn
            Get
                Return Me.dcX803_S119_c4Minusv
            End Get
        End Property
        Public ReadOnly Property X803_S119_c5DividendiColumn() As DataColumn
            Get
                Return Me.dcX803_S119_c5Dividendi
            End Get
        End Property
        Public ReadOnly Property X803_TraVariazioneColumn() As DataColumn
            Get
                Return Me.dcX803_TraVariazione
            End Get
        End Property
        Public ReadOnly Property X803_S120VarCritValColumn() As DataColumn
            Get
                Return Me.dcX803_S120VarCritVal
            End Get
        End Property
        Public ReadOnly Property X803_TotaleErogColumn() As DataColumn
            Get
                Return Me.dcX803_TotaleErog
            End Get
        End Property
        Public ReadOnly Property X803_ErogLibLettAColumn() As DataColumn
            Get
                Return Me.dcX803_ErogLibLettA
            End Get
        End Property
        Public ReadOnly Property X803_ErogLibLettBColumn() As DataColumn
            Get
                Return Me.dcX803_ErogLibLettB
            End Get
        End Property
        Public ReadOnly Property X803_ErogLibLettDColumn() As DataColumn
            Get
                Return Me.dcX803_ErogLibLettD
            End Get
        End Property
        Public ReadOnly Property X803_ErogLibLettGColumn() As DataColumn
            Get
                Return Me.dcX803_ErogLibLettG
            End Get
        End Property
        Public ReadOnly Property X803_ErogLibLettHColumn() As DataColumn
            Get
                Return Me.dcX803_ErogLibLettH
            End Get
        End Property
        Public ReadOnly Property X803_ErogLibLettOColumn() As DataColumn
            Get
                Return Me.dcX803_ErogLibLettO
            End Get
        End Property
        Public ReadOnly Property X803_ErogLibLettO_terColumn() As DataColumn
            Get
                Return Me.dcX803_ErogLibLettO_ter
            End Get
        End Property
        Public ReadOnly Property X803_ErogLibLettDedColumn() As DataColumn
            Get
                Return Me.dcX803_ErogLibLettDed
            End Get
        End Property
        Public ReadOnly Property X803_Filler07Column() As DataColumn
            Get
                Return Me.dcX803_Filler07
            End Get
        End Property
        Public ReadOnly Property X803_Filler08Column() As DataColumn
            Get
                Return Me.dcX803_Filler08
            End Get
        End Property
        Public ReadOnly Property X803_EsIniOpereColumn() As DataColumn
            Get
                Return Me.dcX803_EsIniOpere
            End Get
        End Property
        Public ReadOnly Property X803_EsistenzeIniAggiColumn() As DataColumn
            Get
                Return Me.dcX803_EsistenzeIniAggi
            End Get
        End Property
        Public ReadOnly Property X803_EsIniMerci_TotColumn() As DataColumn
            Get
                Return Me.dcX803_EsIniMerci_Tot
            End Get
        End Property
        Public ReadOnly Property X803_Filler09Column() As DataColumn
            Get
                Return Me.dcX803_Filler09
            End Get
        End Property
        Public ReadOnly Property X803_BeniLocFinColumn() As DataColumn
            Get
                Return Me.dcX803_BeniLocFin
            End Get
        End Property
        Public ReadOnly Property X803_AltriBeniStrumColumn() As DataColumn
            Get
                Return Me.dcX803_AltriBeniStrum
            End Get
        End Property
        Public ReadOnly Property X803_EsenteIvaColumn() As DataColumn
            Get
                Return Me.dcX803_EsenteIva
            End Get
        End Property
        Public ReadOnly Property X803_VolAffColumn() As DataColumn
            Get
                Return Me.dcX803_VolAff
            End Get
        End Property
        Public ReadOnly Property X803_F32_StudiBColumn() As DataColumn
            Get
                Return Me.dcX803_F32_StudiB
            End Get
        End Property
        Public ReadOnly Property X803_AltreOpColumn() As DataColumn
            Get
                Return Me.dcX803_AltreOp
            End Get
        End Property
        Public ReadOnly Property X803_IvaColumn() As DataColumn
            Get
                Return Me.dcX803_Iva
            End Get
        End Property
        Public ReadOnly Property X803_SplitPaymentColumn() As DataColumn
            Get
                Return Me.dcX803_SplitPayment
            End Get
        End Property
        Public ReadOnly Property X803_IvaDiCuiAnniPrecColumn() As DataColumn
            Get
                Return Me.dcX803_IvaDiCuiAnniPrec
            End Get
        End Property
        Public ReadOnly Property X803_IvaDiCuiAnnoCorrColumn() As DataColumn
            Get
                Return Me.dcX803_IvaDiCuiAnnoCorr
            End Get
        End Property
        Public ReadOnly Property X803_IvaIntrattenimentoColumn() As DataColumn
            Get
                Return Me.dcX803_IvaIntrattenimento
            End Get
        End Property
        Public ReadOnly Property X803_F35_StudiCColumn() As DataColumn
            Get
                Return Me.dcX803_F35_StudiC
            End Get
        End Property
        Public ReadOnly Property X803_AltraIvaColumn() As DataColumn
            Get
                Return Me.dcX803_AltraIva
            End Get
        End Property
        Public ReadOnly Property X803_FlagCassaColumn() As DataColumn
            Get
                Return Me.dcX803_FlagCassa
            End Get
        End Property
        Public ReadOnly Property X803_FlagCompColumn() As DataColumn
            Get
                Return Me.dcX803_FlagComp
            End Get
        End Property
        Public ReadOnly Property X803_CompPosZ901Column() As DataColumn
            Get
                Return Me.dcX803_CompPosZ901
            End Get
        End Property
        Public ReadOnly Property X803_CompPosZ902Column() As DataColumn
            Get
                Return Me.dcX803_CompPosZ902
            End Get
        End Property
        Public ReadOnly Property X803_CompPosZ903Column() As DataColumn
            Get
                Return Me.dcX803_CompPosZ903
            End Get
        End Property
        Public ReadOnly Property X803_CompPosZ904Column() As DataColumn
            Get
                Return Me.dcX803_CompPosZ904
            End Get
        End Property
        Public ReadOnly Property X803_Filler10Column() As DataColumn
            Get
                Return Me.dcX803_Filler10
            End Get
        End Property
        Public ReadOnly Property X803_RicArt85_EnotuColumn() As DataColumn
            Get
                Return Me.dcX803_RicArt85_Enotu
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal42Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal42
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal43Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal43
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal44Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal44
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal45Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal45
            End Get
        End Property
        Public ReadOnly Property X803_EsenteDocColumn() As DataColumn
            Get
                Return Me.dcX803_EsenteDoc
            End Get
        End Property
        Public ReadOnly Property X803_EsenteNaviIntColumn() As DataColumn
            Get
                Return Me.dcX803_EsenteNaviInt
            End Get
        End Property
        Public ReadOnly Property X803_EsenteNaviIntPlusColumn() As DataColumn
            Get
                Return Me.dcX803_EsenteNaviIntPlus
            End Get
        End Property
        Public ReadOnly Property X803_RicVendPrestColumn() As DataColumn
            Get
                Return Me.dcX803_RicVendPrest
            End Get
        End Property
        Public ReadOnly Property X803_AltriRicProvColumn() As DataColumn
            Get
                Return Me.dcX803_AltriRicProv
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal47Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal47
            End Get
        End Property
        Public ReadOnly Property X803_Filler11Column() As DataColumn
            Get
                Return Me.dcX803_Filler11
            End Get
        End Property
        Public ReadOnly Property X803_Filler12Column() As DataColumn
            Get
                Return Me.dcX803_Filler12
            End Get
        End Property
        Public ReadOnly Property X803_Filler13Column() As DataColumn
            Get
                Return Me.dcX803_Filler13
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal49Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal49
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal50Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal50
            End Get
        End Property
        Public ReadOnly Property X803_VarDimVal51Column() As DataColumn
            Get
                Return Me.dcX803_VarDimVal51
            End Get
        End Property
        ''' <summary>
        ''' Count is a convenience over Rows.Count. Adding or removing rows through Rows directly
        ''' changes it just as the typed Add and Remove methods do.
        ''' </summary>
        ReadOnly Property Count() As Integer
            Get
                ' Rows includes rows in the Deleted state until AcceptChanges is called, so this
                ' count can be larger than the number of rows a caller can still read. Reading a
                ' field of a Deleted row throws DeletedRowInaccessibleException.
                Return MyBase.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' This is the default property, so table(i) returns the typed row at position i without an
        ''' explicit cast.
        ''' </summary>
        Default ReadOnly Property Item(ByVal index As Integer) As X803RGRow
            Get
                ' An index below 0 or not less than Count throws IndexOutOfRangeException from the
                ' row collection. The index is a position in Rows, so it shifts when earlier rows
                ' are removed.
                Return CType(Rows(index), X803RGRow)
            End Get
        End Property
        Public Overloads Overrides Function Clone() As DataTable
            ' The cast assumes the base Clone returns an X803RGDataTable instance. If it returns
            ' any other table type, CType throws InvalidCastException here rather than returning a
            ' copy whose typed members cannot work.
            Dim cln As X803RGDataTable = CType(MyBase.Clone(), X803RGDataTable)

            ' InitVars runs on the copy, not on Me, so bridator per-instance setup belongs to the
            ' clone. The Column properties read per-instance fields, so a copy returned without
            ' this step could not be used through them.
            cln.InitVars()

            ' The declared return type is DataTable, so callers must cast the result back to
            ' X803RGDataTable to use the typed members.
            Return cln
        End Function
        Public Function NewX803RGRow() As X803RGRow
            ' The new row is detached: it has this table's columns and defaults but is not in Rows
            ' and does not count in Count until AddX803RGRow is called. A detached row that is
            ' never added is simply dropped.
            Return CType(Me.NewRow(), X803RGRow)
        End Function
        Public Sub RemoveX803RGRow(ByVal row As X803RGRow)
            ' Rows.Remove takes the row out at once and leaves it Detached. Unlike Delete, it
            ' leaves no Deleted row behind, so change tracking sees nothing to delete. A row that
            ' is not in this table makes Remove throw.
            Me.Rows.Remove(row)
        End Sub
        Public Sub AddX803RGRow(ByVal row As X803RGRow)
            ' Adding a row that is already in this table or in another table throws
            ' ArgumentException. Values that break a column's AllowDBNull or a unique constraint
            ' also make the add throw, and the row stays detached.
            Me.Rows.Add(row)
        End Sub
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' The enumerator yields rows typed as Object, so For Each code must cast each one to
            ' X803RGRow. Adding or removing rows during the loop makes the next step throw
            ' InvalidOperationException. Rows in the Deleted state are yielded too.
            Return Me.Rows.GetEnumerator
        End Function
        ''' <summary>
        ''' DataTable calls this for every row it builds, through NewRow and through loading.
        ''' Because of that, every row in this table is an X803RGRow, and the casts in Item and
        ''' NewX803RGRow succeed. If this returned any other row type, those casts would throw.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New X803RGRow(builder)
        End Function
        ''' <summary>
        ''' This must name the same type that NewRowFromBuilder creates. DataTable uses it when it
        ''' builds typed row arrays, and a mismatch would make those arrays reject the rows.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(X803RGRow)
        End Function
        ''' <summary>
        ''' Each Ext* property reads a value stored under a fixed key in the column's
        ''' ExtendedProperties and converts it with CInt. A missing key gives Nothing, and
        ''' CInt(Nothing) is 0, so a column without the entry reads as 0, the same as a stored 0. A
        ''' non-numeric string throws InvalidCastException. A stored Double is rounded half to even,
        ''' so 2.5 gives 2 and 3.5 gives 4.
        ''' </summary>
        ReadOnly Property ExtTipoCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                ' The column is not checked to belong to this table, so a DataColumn from any
                ' table is accepted and bridator own ExtendedProperties are read. Passing Nothing
                ' throws NullReferenceException.
                Return CInt(dc.ExtendedProperties("ExtTipoCampoOrg"))
            End Get
        End Property
        ReadOnly Property ExtLenCampoOrg(ByVal dc As DataColumn) As Integer
            Get
                ' This reads ExtLenCampoOrg under the same conversion rules as ExtTipoCampoOrg
                ' above, so a missing value reads as 0 rather than failing.
                Return CInt(dc.ExtendedProperties("ExtLenCampoOrg"))
            End Get
        End Property
        ReadOnly Property ExtLenDec(ByVal dc As DataColumn) As Integer
            Get
                ' ExtLenDec follows the same rules, so a column with no decimal entry and a column
                ' stored with 0 decimals both return 0.
                Return CInt(dc.ExtendedProperties("ExtLenDec"))
            End Get
        End Property
        ' Proprietà Campi User
        ReadOnly Property ExtTipoValidita(ByVal dc As DataColumn) As Integer
            Get
                ' ExtTipoValidita follows the same CInt rules, and an absent entry reads as 0 like
                ' a stored 0.
                Return CInt(dc.ExtendedProperties("ExtTipoValidita"))
            End Get
        End Property
        ' Proprietà Tabella
        Public ReadOnly Property RetLenTab() As Integer
            Get
                ' This returns the same constant for every instance, whatever rows the table holds
                ' or however the column ExtendedProperties are set. Nothing here computes it from
                ' the columns.
                Return CInt(2098)
            End Get
        End Property
        ReadOnly Property ExtDescrizioneOrg(ByVal dc As DataColumn) As String
            Get
                ' CStr on a missing entry returns Nothing rather than an empty string, so callers
                ' must handle Nothing before calling string methods on the result.
                Return CStr(dc.ExtendedProperties("ExtDescrizioneOrg"))
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class X803RGRow
        Inherits DataRow
        ''' <summary>
        ''' The constructor is Friend, so code outside this assembly cannot call it. Such code gets
        ''' rows from NewX803RGRow or from the table's own loading, and both go through
        ''' NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Table is set by the DataRowBuilder and never changes for the life of a row, so this
            ' reference stays valid after the constructor. The cast throws InvalidCastException if
            ' a builder from any table other than an X803RGDataTable is passed in.
            dtX803RG = CType(Me.Table, X803RGDataTable)
        End Sub
    End Class

End Class
