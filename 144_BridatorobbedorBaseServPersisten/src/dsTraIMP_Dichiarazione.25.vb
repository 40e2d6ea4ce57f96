Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Collections
Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

	

#Region "Contenitore per la tabella IMP_072"
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _IMP_072DataTable
        Inherits DataTableBase
        Implements IEnumerable

		#Region "Dichiarazione delle colonne della tabella IMP_072"

        ''' <summary>
        ''' Holds one private DataColumn field per column of the IMP_072 table. None of these fields
        ''' has an initializer, so each is Nothing until something assigns it, and any use of one
        ''' before then fails at run time. Private limits access to _IMP_072DataTable, including any
        ''' other Partial declaration of it. The class is Public and nested in
        ''' dsTraIMP_Dichiarazione, so code outside refers to it as
        ''' dsTraIMP_Dichiarazione._IMP_072DataTable.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcProvenienza As DataColumn
        Private dcForzaQuadro As DataColumn
        Private dcCalc_F As DataColumn
        Private dcF1Codif As DataColumn
        Private dcF1DesAt As DataColumn
        Private dcCausaEsclStudi As DataColumn
        Private dcSocAgricola As DataColumn
        Private dcIAS As DataColumn
        Private dcRim As DataColumn
        Private dcOpe As DataColumn
        Private dcUtileLordo As DataColumn
        ''' <summary>
        ''' Several values in this list are preceded by a column with the same stem and a _Flag or
        ''' _flag suffix. The case of the suffix is not consistent (CR_SvalC2_flag,
        ''' CR_PerditeC1_Flag), so a case-sensitive lookup by built name would miss some of them.
        ''' </summary>
        Private dcIrapLorda_Flag As DataColumn
        Private dcIrapLorda As DataColumn
        Private dcPerditaLordo As DataColumn
        Private dcCompPos_AmmortUnico As DataColumn
        Private dcCompPos_RettifUnico As DataColumn
        Private dcCompPos_AccantUnico As DataColumn
        Private dcCompPos_TotUnico As DataColumn
        Private dcPlusvAut_c1 As DataColumn
        Private dcPlusvAut As DataColumn
        Private dcContrAut As DataColumn
        Private dcRJ15_flag As DataColumn
        Private dcTonnageTax As DataColumn
        Private dcSocAgr1093 As DataColumn
        Private dcSocAgr1094 As DataColumn
        Private dcCorrIVA As DataColumn
        Private dcRedDetTOT As DataColumn
        Private dcReddTerreni As DataColumn
        Private dcReddFabb As DataColumn
        Private dcTerrFabbr_Flag As DataColumn
        Private dcReddImmobiliTOT As DataColumn
        Private dcSpeImmobili As DataColumn
        Private dcRicAltro As DataColumn
        Private dcAdegParStudi As DataColumn
        Private dcRicNoAnnotati As DataColumn
        Private dcRim92_92b_93_94 As DataColumn
        Private dcCompAmmNoCorr As DataColumn
        Private dcAltriInt As DataColumn
        Private dcFlagArt96 As DataColumn
        Private dcIntArt_96_61 As DataColumn
        Private dcIntTOT As DataColumn
        Private dcAltreImpInd As DataColumn
        Private dcOneriInded As DataColumn
        Private dcOneriDedRedd As DataColumn
        Private dcOneriAltro As DataColumn
        Private dcOneri_c1 As DataColumn
        Private dcOneriTOT As DataColumn
        Private dcDiCuiLeasing As DataColumn
        Private dcSpeseArt164 As DataColumn
        Private dcAltreMinusv As DataColumn
        Private dcDiCuiAreaFinanz As DataColumn
        Private dcMinusvNeg As DataColumn
        Private dcMinusvTOT As DataColumn
        Private dcMinusvEsenti As DataColumn
        Private dcAmmNoDed102bis As DataColumn
        Private dcAmmNoDed_c1 As DataColumn
        Private dcAmmNoDed104 As DataColumn
        Private dcAltriAmmoInded As DataColumn
        Private dcFlagAmmInded As DataColumn
        Private dcAmmNoDedTOT As DataColumn
        Private dcVariazExArt_c1 As DataColumn
        Private dcVariazExArt_c2 As DataColumn
        Private dcVariazExArt_c3 As DataColumn
        Private dcFlagExArt118e123 As DataColumn
        Private dcVariazExArt_TOT As DataColumn
        Private dcRapprLimDed As DataColumn
        Private dcSpesePiuEs As DataColumn
        Private dcAltreSpSost As DataColumn
        Private dcAltreSpese As DataColumn
        Private dcSpeseRapp_c1 As DataColumn
        Private dcSpeseRapp_c2 As DataColumn
        Private dcSpeseTOT As DataColumn
        Private dcSpManutenzione As DataColumn
        Private dcArt105_c1 As DataColumn
        Private dcArt106_c2 As DataColumn
        Private dcAltriAccSval As DataColumn
        Private dcAccSvalTOT As DataColumn
        Private dcSinistriAltro As DataColumn
        Private dcSinistriC3 As DataColumn
        Private dcSinistri_c2 As DataColumn
        Private dcSinistriTOT As DataColumn
        Private dcSpEccQuotaDed As DataColumn
        Private dcDiffCambiAum As DataColumn
        Private dcP_SedeMan As DataColumn
        Private dcP_Rimanenza As DataColumn
        Private dcP_Opere As DataColumn
        Private dcP_Sede As DataColumn
        Private dcVarDivAum As DataColumn
        Private dcNoROLFiscAum As DataColumn
        Private dcQuoLeaseBk_03 As DataColumn
        Private dcQuoPlusvCess As DataColumn
        Private dcAltriEsPrec As DataColumn
        Private dcSpeTrasfContab As DataColumn
        Private dcSpeTrasfArt95c4 As DataColumn
        Private dcAum_RidCoopFlag As DataColumn
        Private dcAum_RidSommaAlgCoop As DataColumn
        Private dcSterilCoopAum As DataColumn
        Private dcDaAltAProspettoL As DataColumn
        ''' <summary>
        ''' The VarAum code/value pairs start here. Each VarAumCodNN is declared next to the
        ''' VarAumValNN with the same number. The numbers skip values (there is no 02 or 09), so
        ''' they cannot stand in for contiguous indexes or a counted loop.
        ''' </summary>
        Private dcVarAumCod01 As DataColumn
        Private dcVarAumVal01 As DataColumn
        Private dcVarAumCod03 As DataColumn
        Private dcVarAumVal03 As DataColumn
        Private dcVarAumCod04 As DataColumn
        Private dcVarAumVal04 As DataColumn
        Private dcVarAumCod05 As DataColumn
        Private dcVarAumVal05 As DataColumn
        Private dcVarAumCod06 As DataColumn
        Private dcVarAumVal06 As DataColumn
        Private dcVarAumCod07 As DataColumn
        Private dcVarAumVal07 As DataColumn
        Private dcVarAumCod08 As DataColumn
        Private dcVarAumVal08 As DataColumn
        Private dcVarAumCod10 As DataColumn
        Private dcVarAumVal10 As DataColumn
        Private dcVarAumCod11 As DataColumn
        Private dcVarAumVal11 As DataColumn
        Private dcVarAumCod12 As DataColumn
        Private dcVarAumVal12 As DataColumn
        Private dcVarAumCod13 As DataColumn
        Private dcVarAumVal13 As DataColumn
        Private dcVarAumCod14 As DataColumn
        Private dcVarAumVal14 As DataColumn
        Private dcVarAumCod15 As DataColumn
        Private dcVarAumVal15 As DataColumn
        Private dcVarAumCod16 As DataColumn
        Private dcVarAumVal16 As DataColumn
        Private dcVarAumCod17 As DataColumn
        Private dcVarAumVal17 As DataColumn
        Private dcVarAumCod24 As DataColumn
        Private dcVarAumVal24 As DataColumn
        Private dcVarAumCod25 As DataColumn
        Private dcVarAumVal25 As DataColumn
        Private dcVarAumCod29 As DataColumn
        Private dcVarAumVal29 As DataColumn
        Private dcVarAumCod30 As DataColumn
        Private dcVarAumVal30 As DataColumn
        Private dcVarAumCod31 As DataColumn
        Private dcVarAumVal31 As DataColumn
        Private dcVarAumCod32 As DataColumn
        Private dcVarAumVal32 As DataColumn
        Private dcVarAumCod33 As DataColumn
        Private dcVarAumVal33 As DataColumn
        Private dcVarAumCod34 As DataColumn
        Private dcVarAumVal34 As DataColumn
        Private dcVarAumCod35 As DataColumn
        Private dcVarAumVal35 As DataColumn
        Private dcVarAumCod39 As DataColumn
        Private dcVarAumVal39 As DataColumn
        Private dcVarAumCod40 As DataColumn
        Private dcVarAumVal40 As DataColumn
        Private dcVarAumCod41 As DataColumn
        ''' <summary>
        ''' This flag sits between VarAumCod41 and VarAumVal41, but bridator name ties it to Art106_c2,
        ''' which is declared far above. Declaration position has no effect, so nothing here links
        ''' it to pair 41.
        ''' </summary>
        Private dcArt106_c2_Flag As DataColumn
        Private dcVarAumVal41 As DataColumn
        Private dcVarAumCod42 As DataColumn
        Private dcVarAumVal42 As DataColumn
        Private dcVarAumCod43 As DataColumn
        Private dcVarAumVal43 As DataColumn
        Private dcVarAumCod44 As DataColumn
        Private dcVarAumVal44 As DataColumn
        Private dcVarAumCod45 As DataColumn
        ''' <summary>
        ''' This flag and the value it names are both numbered 45 and are declared next to each
        ''' other. Like every field here, adjacency carries no meaning for the table.
        ''' </summary>
        Private dcFlagVarAumVal45 As DataColumn
        Private dcVarAumVal45 As DataColumn
        Private dcVarAumCod46 As DataColumn
        Private dcVarAumVal46 As DataColumn
        Private dcVarAumCod47 As DataColumn
        Private dcVarAumVal47 As DataColumn
        Private dcVarAumCod48 As DataColumn
        Private dcVarAumVal48 As DataColumn
        Private dcVarAumCod49 As DataColumn
        Private dcVarAumVal49 As DataColumn
        Private dcVarAumCod50 As DataColumn
        Private dcVarAumVal50 As DataColumn
        Private dcVarAumCod52 As DataColumn
        ''' <summary>
        ''' This flag sits between VarAumCod52 and VarAumVal52. Bridator name carries no pair number, and
        ''' position has no effect, so only the name can be read as linking it to anything.
        ''' </summary>
        Private dcVarAumDaRT_flag As DataColumn
        Private dcVarAumVal52 As DataColumn
        Private dcVarAumCod56 As DataColumn
        Private dcVarAumVal56 As DataColumn
        Private dcVarAumCod57 As DataColumn
        Private dcVarAumVal57 As DataColumn
        Private dcVarAumCod58 As DataColumn
        Private dcVarAumVal58 As DataColumn
        Private dcVarAumCod59 As DataColumn
        Private dcVarAumVal59 As DataColumn
        Private dcVarAumCod60 As DataColumn
        Private dcVarAumVal60 As DataColumn
        Private dcVarAumCod62 As DataColumn
        Private dcVarAumVal62 As DataColumn
        Private dcVarAumCod63 As DataColumn
        Private dcVarAumVal63 As DataColumn
        Private dcVarAumCod99 As DataColumn
        Private dcVarAumVal99 As DataColumn
        Private dcAltreVarAumTOT As DataColumn
        Private dcVarAumTOT As DataColumn
        Private dcPlusvDim_c1 As DataColumn
        Private dcPlusvDim As DataColumn
        Private dcContrDim As DataColumn
        Private dcUtiPar As DataColumn
        Private dcPMarittime_flag As DataColumn
        Private dcPerdMarittUnico As DataColumn
        Private dcUtiTraspUnico As DataColumn
        Private dcProvImmNoStrum As DataColumn
        Private dcUtil95c6 As DataColumn
        Private dcComp95c5 As DataColumn
        Private dcComp95c5_NoSoc As DataColumn
        Private dcComp95c5_Prof As DataColumn
        Private dcComp95c5_CoCoCo As DataColumn
        Private dcUtiCompTOT As DataColumn
        Private dcSval_106TOT As DataColumn
        Private dcRisSinistriAltro As DataColumn
        Private dcRisSinistriC3 As DataColumn
        Private dcRisSinistriPerPrec As DataColumn
        Private dcRisTecniche_c3 As DataColumn
        Private dcRisSinistriTOT As DataColumn
        Private dcSpeNewCostDed As DataColumn
        Private dcSpesePiuEsDim As DataColumn
        Private dcAltreSpeseDim As DataColumn
        Private dcSpRapprDedC1 As DataColumn
        Private dcSpRapprDedC2 As DataColumn
        Private dcSpRapprDedC4 As DataColumn
        Private dcProvNoCompAltro As DataColumn
        Private dcProvNoCompDaRQ As DataColumn
        Private dcProvNoCompUnico As DataColumn
        Private dcDiffCambiDim As DataColumn
        Private dcPlusvPartEs_DivSucc As DataColumn
        Private dcPlusvPartEs_BlackLis As DataColumn
        Private dcPlusvPartEs_Unico As DataColumn
        Private dcDivIncassati As DataColumn
        Private dcDivEsclusi_DivSucc As DataColumn
        Private dcDivInc_BlackList As DataColumn
        Private dcDivEscl_BlackList As DataColumn
        Private dcUtiliInt_BlackList As DataColumn
        Private dcEsclInt_BlackList As DataColumn
        Private dcDivEsclusi_BlackList As DataColumn
        Private dcIntEsclusi_BlackList As DataColumn
        Private dcDivEsclusi_Unico As DataColumn
        Private dcUtiPrivUnico As DataColumn
        Private dcReddAgevDaCTRLT As DataColumn
        Private dcReddEsenteAltro As DataColumn
        Private dcBonusCapEsente As DataColumn
        Private dcPatentBox_c2 As DataColumn
        Private dcEsenteImpSocC3 As DataColumn
        Private dcEsenteImpSocC4 As DataColumn
        Private dcEsNaviPescaC5 As DataColumn
        Private dcFinEticaDet As DataColumn
        Private dcReddEsenteTOT As DataColumn
        Private dcCompNegSC_SP As DataColumn
        Private dcRimanenzaSC_SP As DataColumn
        Private dcIFRS9 As DataColumn
        Private dcCompNegTOT As DataColumn
        Private dcRimanOp_SP_ENC As DataColumn
        Private dcNumGGIta As DataColumn
        Private dcNumGGEst As DataColumn
        Private dcC06SpeseMan As DataColumn
        Private dcC07AbPrinc As DataColumn
        Private dcC08C1093 As DataColumn
        Private dcC08C1094 As DataColumn
        Private dcBILANCI_Ric85 As DataColumn
        Private dcDedCarb As DataColumn
        Private dcVarDivSucc99 As DataColumn
        Private dcNoROLFiscDim As DataColumn
        Private dcImpIndirEsPrec As DataColumn
        Private dcCostiEsPrec As DataColumn
        Private dcQuoLeaseBk_04 As DataColumn
        Private dcEntiFin99 As DataColumn
        Private dcSterilCoopDim As DataColumn
        ''' <summary>
        ''' The VarDim code/value pairs start here and follow the same layout as the VarAum block.
        ''' Flag columns are mixed in between some codes and their values.
        ''' </summary>
        Private dcVarDimCod01 As DataColumn
        Private dcVarDimVal01 As DataColumn
        Private dcVarDimCod02 As DataColumn
        Private dcVarDimVal02 As DataColumn
        Private dcVarDimCod03 As DataColumn
        ''' <summary>
        ''' This flag sits inside VarDim pair 03. Unlike FlagVarDimVal41 below, bridator name does not
        ''' include the series prefix.
        ''' </summary>
        Private dcFlagCod03 As DataColumn
        Private dcVarDimVal03 As DataColumn
        Private dcVarDimCod04 As DataColumn
        Private dcVarDimVal04 As DataColumn
        Private dcVarDimCod05 As DataColumn
        Private dcVarDimVal05 As DataColumn
        Private dcVarDimCod06 As DataColumn
        Private dcVarDimVal06 As DataColumn
        Private dcVarDimCod07 As DataColumn
        Private dcVarDimVal07 As DataColumn
        Private dcVarDimCod08 As DataColumn
        Private dcVarDimVal08 As DataColumn
        Private dcVarDimCod11 As DataColumn
        Private dcVarDimVal11 As DataColumn
        Private dcVarDimCod12 As DataColumn
        ''' <summary>
        ''' The number in this flag's name is 10, yet it is declared inside VarDim pair 12. Position
        ''' has no effect on the table, so the two are not bound by where they sit.
        ''' </summary>
        Private dcFlagIrapVirtuale10 As DataColumn
        Private dcVarDimVal12 As DataColumn
        Private dcVarDimCod13 As DataColumn
        Private dcVarDimVal13 As DataColumn
        Private dcVarDimCod14 As DataColumn
        Private dcVarDimVal14 As DataColumn
        Private dcVarDimCod15 As DataColumn
        Private dcVarDimVal15 As DataColumn
        Private dcVarDimCod16 As DataColumn
        Private dcVarDimVal16 As DataColumn
        Private dcVarDimCod17 As DataColumn
        Private dcVarDimVal17 As DataColumn
        Private dcVarDimCod18 As DataColumn
        Private dcVarDimVal18 As DataColumn
        Private dcVarDimCod19 As DataColumn
        Private dcVarDimVal19 As DataColumn
        Private dcVarDimCod20 As DataColumn
        Private dcVarDimVal20 As DataColumn
        Private dcVarDimCod21 As DataColumn
        Private dcVarDimVal21 As DataColumn
        Private dcVarDimCod22 As DataColumn
        Private dcVarDimVal22 As DataColumn
        Private dcVarDimCod24 As DataColumn
        Private dcVarDimCod25 As DataColumn
        Private dcVarDimVal25 As DataColumn
        Private dcVarDimCod27 As DataColumn
        Private dcVarDimVal27 As DataColumn
        Private dcVarDimCod28 As DataColumn
        Private dcVarDimVal28 As DataColumn
        Private dcVarDimCod29 As DataColumn
        Private dcVarDimVal29 As DataColumn
        Private dcVarDimCod30 As DataColumn
        Private dcVarDimVal30 As DataColumn
        Private dcVarDimCod31 As DataColumn
        Private dcVarDimVal31 As DataColumn
        Private dcVarDimCod32 As DataColumn
        Private dcVarDimVal32 As DataColumn
        Private dcVarDimCod33 As DataColumn
        ''' <summary>
        ''' This flag sits inside VarDim pair 33 and carries the same number in bridator name.
        ''' </summary>
        Private dcFlagIrapCod33 As DataColumn
        Private dcVarDimVal33 As DataColumn
        Private dcVarDimCod34 As DataColumn
        Private dcVarDimVal34 As DataColumn
        Private dcVarDimCod37 As DataColumn
        Private dcVarDimVal37 As DataColumn
        Private dcVarDimCod40 As DataColumn
        Private dcVarDimVal40 As DataColumn
        Private dcVarDimCod41 As DataColumn
        ''' <summary>
        ''' This flag and the value it names are both numbered 41 in the VarDim series, declared
        ''' side by side.
        ''' </summary>
        Private dcFlagVarDimVal41 As DataColumn
        Private dcVarDimVal41 As DataColumn
        Private dcVarDimCod42 As DataColumn
        Private dcVarDimVal42 As DataColumn
        Private dcVarDimCod46 As DataColumn
        Private dcVarDimVal46 As DataColumn
        Private dcVarDimCod47 As DataColumn
        Private dcVarDimVal47 As DataColumn
        Private dcVarDimCod48 As DataColumn
        Private dcVarDimVal48 As DataColumn
        Private dcVarDimCod49 As DataColumn
        Private dcVarDimVal49 As DataColumn
        Private dcVarDimCod50 As DataColumn
        Private dcVarDimVal50 As DataColumn
        Private dcVarDimCod52 As DataColumn
        Private dcVarDimVal52 As DataColumn
        Private dcVarDimCod53 As DataColumn
        Private dcVarDimVal53 As DataColumn
        Private dcVarDimCod55 As DataColumn
        Private dcVarDimVal55 As DataColumn
        Private dcVarDimCod56 As DataColumn
        Private dcVarDimVal56 As DataColumn
        Private dcVarDimCod57 As DataColumn
        Private dcVarDimVal57 As DataColumn
        Private dcVarDimCod58 As DataColumn
        Private dcVarDimVal58 As DataColumn
        Private dcVarDimCod59 As DataColumn
        Private dcVarDimVal59 As DataColumn
        Private dcVarDimCod60 As DataColumn
        Private dcVarDimVal60 As DataColumn
        Private dcVarDimCod61 As DataColumn
        Private dcVarDimVal61 As DataColumn
        Private dcVarDimCod62 As DataColumn
        Private dcVarDimVal62 As DataColumn
        Private dcVarDimCod63 As DataColumn
        Private dcVarDimVal63 As DataColumn
        Private dcVarDimCod64 As DataColumn
        Private dcVarDimVal64 As DataColumn
        Private dcVarDimCod65 As DataColumn
        Private dcVarDimVal65 As DataColumn
        Private dcFiller01 As DataColumn
        Private dcFiller02 As DataColumn
        Private dcVarDimCod70 As DataColumn
        Private dcVarDimVal70 As DataColumn
        Private dcVarDimCod71 As DataColumn
        Private dcVarDimVal71 As DataColumn
        Private dcVarDimCod73 As DataColumn
        Private dcVarDimVal73 As DataColumn
        Private dcVarDimCod75 As DataColumn
        Private dcVarDimVal75 As DataColumn
        Private dcVarDimCod76 As DataColumn
        Private dcVarDimVal76 As DataColumn
        Private dcVarDimCod77 As DataColumn
        Private dcVarDimVal77 As DataColumn
        Private dcVarDimCod78 As DataColumn
        Private dcVarDimVal78 As DataColumn
        Private dcVarDimCod99 As DataColumn
        Private dcVarDimVal99 As DataColumn
        Private dcAltreVarDimTOT As DataColumn
        Private dcVarDimTOT As DataColumn
        Private dcSommaAlg As DataColumn
        Private dcS100_c2 As DataColumn
        Private dcS100_c1 As DataColumn
        Private dcReddPartAltro As DataColumn
        Private dcRedPartAltroMin As DataColumn
        Private dcReddPart_c1 As DataColumn
        Private dcReddPart_c2 As DataColumn
        Private dcReddPart_c3 As DataColumn
        Private dcReddPart_TOT As DataColumn
        Private dcPerdPart_c1 As DataColumn
        Private dcPerdPart_c2 As DataColumn
        Private dcPerdPart_TOT As DataColumn
        Private dcPerditeNoComp As DataColumn
        Private dcReddLordo_c2 As DataColumn
        Private dcErogLib_c1 As DataColumn
        Private dcErogLib_c2 As DataColumn
        Private dcReddito As DataColumn
        Private dcRitPrecC1 As DataColumn
        Private dcRitProvC1 As DataColumn
        Private dcRitAttC1 As DataColumn
        Private dcRitBonifici As DataColumn
        Private dcTotRitenuteC1 As DataColumn
        Private dcReddTrust_c1 As DataColumn
        Private dcReddTrust_c2 As DataColumn
        Private dcReddTrust_c3 As DataColumn
        Private dcSituazione As DataColumn
        Private dcAV_CreFondC1 As DataColumn
        Private dcAV_CreFondTrust As DataColumn
        Private dcAV_CreEsteroC1 As DataColumn
        Private dcAV_CreEsteroTrust As DataColumn
        Private dcAV_CreAltriC1 As DataColumn
        Private dcAV_CreAltriTrust As DataColumn
        Private dcAV_RitC1 As DataColumn
        Private dcAV_RitTrust As DataColumn
        Private dcAV_EccTrasC1 As DataColumn
        Private dcAV_AccTrasC1 As DataColumn
        Private dcAV_AccTrasTrust As DataColumn
        Private dcAV_ImpEstereC1 As DataColumn
        Private dcAV_ImpEstereTrust As DataColumn
        Private dcProventiC1 As DataColumn
        Private dcProventiC2 As DataColumn
        Private dcPlusvNoIrap As DataColumn
        Private dcPlusvPatr As DataColumn
        Private dcPerdScomC2 As DataColumn
        Private dcReddImpC1 As DataColumn
        Private dcReddImpC2 As DataColumn
        Private dcF96 As DataColumn
        Private dcF97 As DataColumn
        Private dcF98_c1 As DataColumn
        Private dcF98_c2 As DataColumn
        Private dcF98_c3 As DataColumn
        Private dcF98_c4 As DataColumn
        ''' <summary>
        ''' F99 has four lettered code/amount pairs, A to D, followed by the column named F99 alone.
        ''' F100, F102 and F103 repeat this layout, and F101 has no lettered pairs. The letters are
        ''' separate from the numbered VarAum and VarDim series.
        ''' </summary>
        Private dcF99CodA As DataColumn
        Private dcF99ImpA As DataColumn
        Private dcF99CodB As DataColumn
        Private dcF99ImpB As DataColumn
        Private dcF99CodC As DataColumn
        Private dcF99ImpC As DataColumn
        Private dcF99CodD As DataColumn
        Private dcF99ImpD As DataColumn
        Private dcF99 As DataColumn
        Private dcF100CodA As DataColumn
        Private dcF100ImpA As DataColumn
        Private dcF100CodB As DataColumn
        Private dcF100ImpB As DataColumn
        Private dcF100CodC As DataColumn
        Private dcF100ImpC As DataColumn
        Private dcF100CodD As DataColumn
        Private dcF100ImpD As DataColumn
        Private dcF100 As DataColumn
        Private dcF101 As DataColumn
        Private dcF102CodA As DataColumn
        Private dcF102ImpA As DataColumn
        Private dcF102CodB As DataColumn
        Private dcF102ImpB As DataColumn
        Private dcF102CodC As DataColumn
        Private dcF102ImpC As DataColumn
        Private dcF102CodD As DataColumn
        Private dcF102ImpD As DataColumn
        Private dcF102 As DataColumn
        Private dcF103CodA As DataColumn
        Private dcF103ImpA As DataColumn
        Private dcF103CodB As DataColumn
        Private dcF103ImpB As DataColumn
        Private dcF103CodC As DataColumn
        Private dcF103ImpC As DataColumn
        Private dcF103CodD As DataColumn
        Private dcF103ImpD As DataColumn
        Private dcF103 As DataColumn
        Private dcF104 As DataColumn
        Private dcF105 As DataColumn
        Private dcF118_c1_Tot As DataColumn
        Private dcF118_c2_Tot As DataColumn
        Private dcF118_c3 As DataColumn
        Private dcF118_c4 As DataColumn
        Private dcF118_c5 As DataColumn
        Private dcF118_c6 As DataColumn
        Private dcF119_c5 As DataColumn
        Private dcF119_c6 As DataColumn
        Private dcF119_c7 As DataColumn
        Private dcF120_c1 As DataColumn
        Private dcF120_c2 As DataColumn
        Private dcF120_c3 As DataColumn
        Private dcF121Att As DataColumn
        Private dcF121_NoTras As DataColumn
        Private dcF121 As DataColumn
        Private dcNumModECred As DataColumn
        Private dcCR_AmmCompC1 As DataColumn
        Private dcCR_AmmCompC2 As DataColumn
        ''' <summary>
        ''' These CR_ columns come in C1 and C2 variants. Several C2 columns have a flag declared
        ''' just before them, while no C1 column has one except CR_PerditeC1.
        ''' </summary>
        Private dcCR_PerditeC1_Flag As DataColumn
        Private dcCR_PerditeC1 As DataColumn
        Private dcCR_PerditeC2_Flag As DataColumn
        Private dcCR_PerditeC2 As DataColumn
        Private dcCR_DifferC2 As DataColumn
        Private dcCR_RivCreC1 As DataColumn
        Private dcCR_SvalC1 As DataColumn
        Private dcCR_SvalC2_flag As DataColumn
        Private dcCR_SvalC2 As DataColumn
        Private dcCR_RisFinC1 As DataColumn
        Private dcCR_RisFinC2_flag As DataColumn
        Private dcCR_RisFinC2 As DataColumn
        Private dcCR_ValoreC1 As DataColumn
        Private dcCR_ValoreC2_Flag As DataColumn
        Private dcCR_ValoreC2 As DataColumn
        Private dcPerditaCrediti_Bil As DataColumn
        Private dcPerditaCrediti_Fis As DataColumn
        Private dcUtilFondo_Bil As DataColumn
        Private dcPerdNoRil_Bil As DataColumn
        Private dcPerdNoRil_Fis As DataColumn
        ''' <summary>
        ''' These columns come in _Bil, _Fis and _Diff groups. PerditaCrediti has no _Diff column,
        ''' and SvalCredPrec below uses _Fisc instead of _Fis, so the suffix is not uniform across
        ''' groups.
        ''' </summary>
        Private dcPerditaDed_Bil As DataColumn
        Private dcPerditaDed_Fis As DataColumn
        Private dcPerditaDed_Diff As DataColumn
        Private dcSvalCred_Bil As DataColumn
        Private dcSvalCred_Fis As DataColumn
        Private dcSvalCred_Diff As DataColumn
        Private dcSvalCredFin_Bil As DataColumn
        Private dcSvalCredFin_Fis As DataColumn
        Private dcSvalCredFin_Diff As DataColumn
        Private dcTotale_Diff As DataColumn
        Private dcPlusvRat_c1 As DataColumn
        Private dcPlusvRat_c2 As DataColumn
        Private dcPlusvRat_c3 As DataColumn
        Private dcQuotaPlusv_c1 As DataColumn
        Private dcQuotaPlusv_c2 As DataColumn
        Private dcQuotaPlusv_c3 As DataColumn
        Private dcContrRat_c1 As DataColumn
        Private dcQuotaContr_c2 As DataColumn
        Private dcAmmNoDedBeniMat As DataColumn
        Private dcAmmNoDedBeniNoMat As DataColumn
        Private dcBeniInf516Euro As DataColumn
        Private dcSpeRappInded As DataColumn
        Private dcSpeRappDed100 As DataColumn
        Private dcSpeDedParziale As DataColumn
        Private dcSpeDedParziale75 As DataColumn
        Private dcRicGestCaratt As DataColumn
        Private dcQuoDedSpRappr As DataColumn
        Private dcSpeAlb As DataColumn
        Private dcSpeAlbDed75 As DataColumn
        Private dcSpeseNewCost As DataColumn
        Private dcCostiInd As DataColumn
        Private dcRegForfSucc As DataColumn
        ''' <summary>
        ''' Pairs 65 and 66 of the VarAum series and 79 and 80 of the VarDim series are declared
        ''' here, far from the blocks above. A search that stops at the end of those blocks misses
        ''' these and the later additions.
        ''' </summary>
        Private dcVarAumCod65 As DataColumn
        Private dcVarAumVal65 As DataColumn
        Private dcVarAumCod66 As DataColumn
        Private dcVarAumVal66 As DataColumn
        Private dcVarDimCod79 As DataColumn
        Private dcVarDimVal79 As DataColumn
        Private dcVarDimCod80 As DataColumn
        Private dcVarDimVal80 As DataColumn
        Private dcEsenteDoc As DataColumn
        'MODIFICA NAVI INT
        Private dcEsenteNaviInt As DataColumn
        Private dcEsenteNaviIntPlus As DataColumn
        Private dcF119_c1 As DataColumn
        Private dcF119_c2 As DataColumn
        Private dcF119_c3 As DataColumn
        Private dcF119_c4 As DataColumn
        Private dcF120_c4 As DataColumn
        Private dcF120_c5 As DataColumn
        Private dcF120_c6 As DataColumn
        Private dcF120_c7 As DataColumn
        Private dcF121_NoTrasAtt As DataColumn
        Private dcF121_TrasAtt As DataColumn
        ''' <summary>
        ''' Pair 18 of the VarAum series is declared here, apart from 17 and 24 in the main block.
        ''' </summary>
        Private dcVarAumCod18 As DataColumn
        Private dcVarAumVal18 As DataColumn
        Private dcCompPosDivALTA As DataColumn
        Private dcC10CompNeg_PF As DataColumn
        Private dcSpeNewCostDedFlag As DataColumn
        Private dcVarDimVal13_Flag As DataColumn
        '#4111 - NuovoTracciato
        Private dcVarDimCod81 As DataColumn
        Private dcVarDimVal81 As DataColumn
        Private dcCalcolo As DataColumn
        Private dcCalcoloImpAntIRES As DataColumn
        Private dcIntPassFin As DataColumn
        Private dcIntPassFinCont As DataColumn
        Private dcIntPassFinColl As DataColumn
        Private dcIntPassFinControl As DataColumn
        Private dcIntPassFinSott As DataColumn
        Private dcIntPassCanLeasing As DataColumn
        Private dcIntPassImm As DataColumn
        Private dcIntMoraPassSocBen As DataColumn
        Private dcIntMoraPassSocSci As DataColumn
        Private dcTotaleDetFinPass As DataColumn
        Private dcTotOneriPass As DataColumn
        Private dcCreIscrImm As DataColumn
        Private dcCreIscrImpCont As DataColumn
        Private dcCreIscrImpColl As DataColumn
        Private dcCreIscrImpControl As DataColumn
        Private dcCreIscrImpSott As DataColumn
        Private dcCreIscrAltri As DataColumn
        Private dcTitIscrImp As DataColumn
        Private dcTitIscrAttCirc As DataColumn
        Private dcProvDiv As DataColumn
        Private dcProvDivImpCont As DataColumn
        Private dcProvDivImpColl As DataColumn
        Private dcProvDivImpControl As DataColumn
        Private dcProvDivImpSott As DataColumn
        Private dcProvDivImpAltri As DataColumn
        Private dcTotaleDetIntAtt As DataColumn
        Private dcOneriAttivi As DataColumn
        Private dcProvAttiviPrec As DataColumn
        Private dcIntDed As DataColumn
        Private dcEccIndedPrec As DataColumn
        Private dcIntOnePassSocBen As DataColumn
        Private dcIntOnePassSocSci As DataColumn
        Private dcAltriIntPassivi As DataColumn
        Private dcOneri As DataColumn
        Private dcEccRolEsPrec As DataColumn
        Private dcDiffValCostProd As DataColumn
        Private dcAmmImmobImm As DataColumn
        Private dcAmmImmobMat As DataColumn
        Private dcCanoniLeasing As DataColumn
        Private dcFlagRettFiscRF As DataColumn
        Private dcRettFiscRF As DataColumn
        Private dcPlusvSoprAtt As DataColumn
        Private dcProvSpeImm As DataColumn
        Private dcCompAmm As DataColumn
        Private dcOnFiscContr As DataColumn
        Private dcOnUtSoc As DataColumn
        Private dcSpeseUltPer As DataColumn
        Private dcVarRim As DataColumn
        Private dcSpeMan As DataColumn
        Private dcSvalAccMin As DataColumn
        Private dcRegForfSocAgr As DataColumn
        Private dcSpeseMezziTrasp As DataColumn
        Private dcSpeCompNegQuoDed As DataColumn
        Private dcSpeCompNegLim As DataColumn
        Private dcRegForfAutotrasp As DataColumn
        Private dcNolOccNaviTrasp As DataColumn
        Private dcRegForfAttProd As DataColumn
        Private dcImpMarTonnage As DataColumn
        Private dcPlusvCessAz As DataColumn
        Private dcAltriProvNoCompRedd As DataColumn
        Private dcDedForfImpCarb As DataColumn
        Private dcContrViadottoGenova As DataColumn
        Private dcContrAltriCompNeg As DataColumn
        Private dcAltreRettFisc As DataColumn
        Private dcDivSocEstCont As DataColumn
        Private dcTrasfAz As DataColumn
        Private dcTotaleProspRol As DataColumn
        Private dcRol As DataColumn
        Private dcRolDed As DataColumn
        Private dcEccROL As DataColumn
        Private dcRolEcc As DataColumn
        Private dcIntPass As DataColumn
        Private dcEccIndedChiusura As DataColumn
        Private dcEccIndedCorr As DataColumn
        Private dcIntAttSucc As DataColumn
        Private dcAccIres As DataColumn
        Private dcFlagCreIres As DataColumn
        Private dcCreIres As DataColumn
        Private dcCreIresPrec As DataColumn
        Private dcRivIres As DataColumn
        Private dcEccRivIres As DataColumn
        Private dcEccCreIres As DataColumn
        Private dcCredCessAtt As DataColumn
        Private dcEccROLNoTras As DataColumn
        Private dcChkDiffArr As DataColumn
        Private dcImpDiffArr As DataColumn
        Private dcIntPassFinAltri As DataColumn
        Private dcRisOp5Per As DataColumn
        Private dcRisOp4Per As DataColumn
        Private dcRisOp3Per As DataColumn
        Private dcRisOp2Per As DataColumn
        Private dcEccRol4Per As DataColumn
        Private dcEccRol3Per As DataColumn
        Private dcEccRol2Per As DataColumn
        Private dcEccRolPrecPEr As DataColumn
        Private dcIntAttNoTrasCons As DataColumn
        Private dcIntAttTrasCons As DataColumn
        Private dcInt17062016_FlagCorr As DataColumn
        Private dcInt17062016_Corr As DataColumn
        '--- f122
        Private dcF122_ROLRes As DataColumn
        Private dcF122_IntPass As DataColumn
        Private dcF122_IntPassDed As DataColumn
        Private dcF122_Ecc As DataColumn
        Private dcF122_IntPassDed_Flag As DataColumn
        Private dcFlagVarDimVal81 As DataColumn
        ''' <summary>
        ''' VarAum pairs 67 and 68 and VarDim pair 85 continue the numbered series declared near the
        ''' top.
        ''' </summary>
        Private dcVarAumCod67 As DataColumn
        Private dcVarAumVal67 As DataColumn
        Private dcVarAumCod68 As DataColumn
        Private dcVarAumVal68 As DataColumn
        Private dcVarDimCod85 As DataColumn
        Private dcVarDimVal85 As DataColumn
        Private dcAV_ImpSostC1 As DataColumn
        Private dcAV_ImpSostTrust As DataColumn
        'NUOVO
        Private dcSvalCredPrec_Bil As DataColumn
        Private dcSvalCredPrec_Fisc As DataColumn
        Private dcSvalCredPrec_Diff As DataColumn
        Private dcAccInd_VarCrediti As DataColumn
        Private dcPlusvDedCessAz As DataColumn
        ''' <summary>
        ''' VarAum pair 69 belongs to the same numbered series as the block beginning at
        ''' VarAumCod01.
        ''' </summary>
        Private dcVarAumCod69 As DataColumn
        Private dcVarAumVal69 As DataColumn
        ''' <summary>
        ''' VarDim pairs 86 to 94 continue the series begun at VarDimCod01. Pairs 95, 96 and 97 are
        ''' declared further down.
        ''' </summary>
        Private dcVarDimCod86 As DataColumn
        Private dcVarDimVal86 As DataColumn
        Private dcVarDimCod88 As DataColumn
        Private dcVarDimVal88 As DataColumn
        Private dcVarDimCod89 As DataColumn
        Private dcVarDimVal89 As DataColumn
        Private dcS113_RecACEInnTot As DataColumn
        Private dcVarDimCod91 As DataColumn
        Private dcVarDimVal91 As DataColumn
        Private dcVarDimCod92 As DataColumn
        Private dcVarDimVal92 As DataColumn
        Private dcVarDimCod93 As DataColumn
        Private dcVarDimVal93 As DataColumn
        Private dcVarDimCod94 As DataColumn
        Private dcVarDimVal94 As DataColumn
        ''' <summary>
        ''' VarAum pairs 51, 70, 71 and 72, and VarDim pairs 51 and 74, belong to the numbered
        ''' series above even though they are declared out of numeric order. Pair 51 appears in
        ''' neither main block.
        ''' </summary>
        Private dcVarAumCod51 As DataColumn
        Private dcVarAumVal51 As DataColumn
        Private dcVarAumCod70 As DataColumn
        Private dcVarAumVal70 As DataColumn
        Private dcVarAumCod71 As DataColumn
        Private dcVarAumVal71 As DataColumn
        Private dcVarDimCod51 As DataColumn
        Private dcVarDimVal51 As DataColumn
        Private dcImpInd_EsPrec As DataColumn
        Private dcVarAumCod72 As DataColumn
        Private dcVarAumVal72 As DataColumn
        Private dcVarDimCod74 As DataColumn
        Private dcVarDimVal74 As DataColumn
        Private dcVarDimCod95 As DataColumn
        Private dcVarDimVal95 As DataColumn
    ''' <summary>
    ''' This line is indented differently from bridator neighbours. Visual Basic ignores leading
    ''' whitespace, so it is an ordinary field of the same class.
    ''' </summary>
    Private dcVarDimCod96 As DataColumn
        Private dcVarDimVal96 As DataColumn
        Private dcIntRipDal As DataColumn
        ''' <summary>
        ''' F122 and F121 each get an Ante/ante and Dal/dal pair of columns here. The case of the
        ''' suffix differs between the two families.
        ''' </summary>
        Private dcF122_ROLCONTante As DataColumn
        Private dcF122_ROLCONTdal As DataColumn
        Private dcF121_Tras_Ante As DataColumn
        Private dcF121_Tras_Dal As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn
        Private dcReddAttTrasfTerr As DataColumn
        Private dcVarDimCod97 As DataColumn
        Private dcVarDimVal97 As DataColumn
        Private dcIMU_IMI_IMIS_Ded As DataColumn

#End Region

    End Class

#End Region


End Class
