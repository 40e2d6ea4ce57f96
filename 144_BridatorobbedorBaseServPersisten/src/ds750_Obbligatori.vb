Option Explicit On
Option Strict Off

Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Collections
Imports System.Xml.Serialization
Imports Bridator.Framework.Base
Imports Microsoft.VisualBasic

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    <System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class _750_027DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each field only holds a reference and stays Nothing until code in this class assigns
        ''' it, so declaring one adds no column to the table. Column ordinals follow the order
        ''' of Columns.Add, not the order of these declarations, so reordering lines here
        ''' changes nothing at run time.
        ''' </summary>
        Private dcFLAG As DataColumn
        ''' <summary>
        ''' A DataColumn can belong to only one DataTable, so each field must point at bridator own
        ''' instance. DataTable.Clone builds new column objects, and in the clone these fields
        ''' are set only if this class points them at the cloned columns.
        ''' </summary>
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcCalc_N As DataColumn
        Private dcForzaQuadro As DataColumn
        Private dcN1DaRJ As DataColumn
        Private dcN1DaRJ_Ires As DataColumn
        Private dcN1Perd As DataColumn
        Private dcN1ReddPerd As DataColumn
        Private dcN1RitAcc As DataColumn
        Private dcN1ImpEst As DataColumn
        Private dcN1Altri As DataColumn
        Private dcN2ReddPerd As DataColumn
        Private dcN2RitAcc As DataColumn
        Private dcN2ImpEst As DataColumn
        Private dcN2Altri As DataColumn
        Private dcN2Perd As DataColumn
        Private dcN3ReddPerd As DataColumn
        Private dcN3RitAcc As DataColumn
        Private dcN3ImpEst As DataColumn
        Private dcTerDom As DataColumn
        Private dcTerDomBis As DataColumn
        Private dcTerAgr As DataColumn
        Private dcTerAgrBis As DataColumn
        Private dcN4RitAcc As DataColumn
        Private dcN4Altri As DataColumn
        Private dcN5ReddPerd As DataColumn
        Private dcN5RitAcc As DataColumn
        Private dcN6ReddPerd As DataColumn
        Private dcN6ReddPerdBis As DataColumn
        Private dcN7ReddPerd As DataColumn
        Private dcN7RitAcc As DataColumn
        Private dcN7ImpEst As DataColumn
        Private dcN8ReddPerd As DataColumn
        Private dcN8RitAcc As DataColumn
        Private dcN8ImpEst As DataColumn
        Private dcN8Altri As DataColumn
        Private dcN8ReddPerdA As DataColumn
        Private dcN8RitAccA As DataColumn
        Private dcN8ImpEstA As DataColumn
        Private dcN8AltriA As DataColumn
        Private dcN8ReddPerdB As DataColumn
        Private dcN8RitAccB As DataColumn
        Private dcN8ImpEstB As DataColumn
        Private dcN8AltriB As DataColumn
        Private dcN9ReddPerd As DataColumn
        Private dcN9RitAcc As DataColumn
        Private dcN9ImpEst As DataColumn
        Private dcN10ReddPerd As DataColumn
        Private dcTotReddPer As DataColumn
        Private dcTotRitAcc As DataColumn
        Private dcTotImpPag As DataColumn
        Private dcTotAltri As DataColumn
        Private dcN11ReddPerd As DataColumn
        Private dcN11RitAcc As DataColumn
        Private dcSezM As DataColumn
        Private dcTassSepAcc As DataColumn
        Private dcN12 As DataColumn
        Private dcN13daRF As DataColumn
        Private dcN13daRG As DataColumn
        Private dcN13daRH As DataColumn
        Private dcN13 As DataColumn
        Private dcN14DaRGPerd As DataColumn
        Private dcN14DaRFPerd As DataColumn
        Private dcN14DaRFPerdIll As DataColumn
        Private dcN14DaRD15Perd As DataColumn
        Private dcN14DaRF64Perd As DataColumn
        Private dcN14DaRG32Perd As DataColumn
        Private dcN14DaRH10Perd As DataColumn
        Private dcN14DiPeriodo As DataColumn
        Private dcN14Piena As DataColumn
        Private dcN14LavAut As DataColumn
        Private dcN15RipCFC As DataColumn
        Private dcN15c1 As DataColumn
        Private dcN15c2 As DataColumn
        Private dcN15c3 As DataColumn
        Private dcN15UtiDistr_Ires As DataColumn
        Private dcN15c4 As DataColumn
        Private dcN18c1 As DataColumn
        Private dcN18c2 As DataColumn
        Private dcN18c3 As DataColumn
        Private dcN18c4 As DataColumn
        Private dcN18c5 As DataColumn
        Private dcN18c6 As DataColumn
        Private dcN18c7 As DataColumn
        Private dcN22c1 As DataColumn
        Private dcN22c2 As DataColumn
        Private dcCreImp_RF As DataColumn
        Private dcCreImp_RG As DataColumn
        Private dcCreImp_RH As DataColumn
        Private dcCreImp_Altro As DataColumn
        Private dcCreImp_Tot As DataColumn
        Private dcAltriCre_RF As DataColumn
        Private dcAltriCre_RG As DataColumn
        Private dcAltriCre_RH As DataColumn
        Private dcAltriCre_Altro As DataColumn
        Private dcAltriCre_Tot As DataColumn
        Private dcRiten70 As DataColumn
        Private dcCreImpAreeSva As DataColumn
        Private dcRappAgenzia As DataColumn
        Private dcRappAgenziaRit As DataColumn
        Private dcReddRic As DataColumn
        Private dcImpSosDedEx As DataColumn
        Private dcRitAcc As DataColumn
        Private dcTotReddEsZFU As DataColumn
        Private dcTotReddZES As DataColumn
        Private dcProvNolImbar As DataColumn
        Private dcUtiliSocSem As DataColumn
        Private dcUtiliSocSemDiCuiDed As DataColumn
        Private dcReddDom As DataColumn
        Private dcReddAgr As DataColumn
        Private dcMaggReddDom As DataColumn
        Private dcMaggReddAgr As DataColumn
        Private dcCapitSoc As DataColumn
        ''' <summary>
        ''' dcCalcPerd and dcCalc_Perd, declared below, are two separate fields that differ only
        ''' by the underscore. Adding a column whose name is already in the table throws
        ''' DuplicateNameException, so near-identical names must still map to distinct column
        ''' names.
        ''' </summary>
        Private dcCalcPerd As DataColumn
        Private dcReddPerdOrd As DataColumn
        Private dcReddPerdSempl As DataColumn
        Private dcLavAut As DataColumn
        Private dcAllev As DataColumn
        Private dcPartImpresa As DataColumn
        Private dcPartAssPro As DataColumn
        Private dcPartSocSempl As DataColumn
        Private dcTotaleRid As DataColumn
        Private dcCalc_Perd As DataColumn
        Private dcPerd_RedditiD As DataColumn
        Private dcPerd_RedditiH As DataColumn
        Private dcPerd_RedditiJ As DataColumn
        Private dcPerd_RedditiF As DataColumn
        Private dcPerd_RedditiG As DataColumn
        Private dcPerd_ZFU_F As DataColumn
        Private dcPerd_ZFU_G As DataColumn
        Private dcPerd_ZFU_H As DataColumn
        Private dcPerd_NoLimitF As DataColumn
        Private dcPerd_NoLimitG As DataColumn
        Private dcPerd_NoLimitH As DataColumn
        Private dcPerdPrecLim As DataColumn
        Private dcPerdPrecPiena As DataColumn
        Private dcPerdQuaRVLim As DataColumn
        Private dcPerdQuaRVPiena As DataColumn
        Private dcPerd_RH_Prov As DataColumn
        Private dcPerd_RH_F As DataColumn
        Private dcPerd_RH_G As DataColumn
        Private dcPerd_RH_D As DataColumn
        Private dcPerd_RH_Res As DataColumn
        Private dcPerd_RF_Prov As DataColumn
        Private dcPerd_RF_D As DataColumn
        Private dcPerd_RF_H As DataColumn
        Private dcPerd_RF_Res As DataColumn
        Private dcPerd_RG_Prov As DataColumn
        Private dcPerd_RG_D As DataColumn
        Private dcPerd_RG_H As DataColumn
        Private dcPerd_RG_Res As DataColumn
        Private dcPerd_RS134c5_Prov As DataColumn
        Private dcPerd_RS134c5_H As DataColumn
        Private dcPerd_RS134c5_Res As DataColumn
        Private dcPerd_RS134c6_Prov As DataColumn
        Private dcPerd_RS134c6_H As DataColumn
        Private dcPerd_RS134c6_Res As DataColumn
        Private dcPerd_RS134c7_Prov As DataColumn
        Private dcPerd_RS134c7_F As DataColumn
        Private dcPerd_RS134c7_G As DataColumn
        Private dcPerd_RS134c7_Res As DataColumn
        Private dcPerd_Lim_Prov As DataColumn
        Private dcPerd_Lim_J As DataColumn
        Private dcPerd_Lim_F As DataColumn
        Private dcPerd_Lim_G As DataColumn
        Private dcPerd_Lim_D As DataColumn
        Private dcPerd_Lim_H As DataColumn
        Private dcPerd_Lim_Res As DataColumn
        Private dcPerd_Piena_Prov As DataColumn
        Private dcPerd_Piena_J As DataColumn
        Private dcPerd_Piena_F As DataColumn
        Private dcPerd_Piena_G As DataColumn
        Private dcPerd_Piena_D As DataColumn
        Private dcPerd_Piena_H As DataColumn
        Private dcPerd_Piena_Res As DataColumn
        Private dcTotPerdite1 As DataColumn
        Private dcTotPerdite2 As DataColumn
        Private dcTotPerdite3 As DataColumn
        Private dcTotPerdite4 As DataColumn
        Private dcTotPerdite5 As DataColumn
        Private dcTotPerdite6 As DataColumn
        Private dcTotPerdite7 As DataColumn
        Private dcCalcS5PerdLim As DataColumn
        Private dcS5PerdLim As DataColumn
        Private dcCalcS6PerdPiena As DataColumn
        Private dcS6PerdPiena As DataColumn
        Private dcRS_MaggCorrRF As DataColumn
        Private dcRS_ImpostaRF As DataColumn
        Private dcRS_MaggCorrRG As DataColumn
        Private dcRS_ImpostaRG As DataColumn
        Private dcRS_MaggCorrRE As DataColumn
        Private dcRS_ImpostaRE As DataColumn
        Private dcRS_MaggCorrRQ80 As DataColumn
        Private dcRS_ImpostaRQ80 As DataColumn
        ''' <summary>
        ''' From here to dcTotPerdite7_Ires, most names from the block running dcCalc_Perd to
        ''' dcTotPerdite7 repeat with _Ires appended. The ZFU, PerdPrec and PerdQuaRV fields
        ''' have no twin in this block.
        ''' </summary>
        Private dcCalc_Perd_Ires As DataColumn
        Private dcPerd_RedditiD_Ires As DataColumn
        Private dcPerd_RedditiH_Ires As DataColumn
        Private dcPerd_RedditiJ_Ires As DataColumn
        Private dcPerd_RedditiF_Ires As DataColumn
        Private dcPerd_RedditiG_Ires As DataColumn
        Private dcPerd_NoLimitF_Ires As DataColumn
        Private dcPerd_NoLimitG_Ires As DataColumn
        Private dcPerd_NoLimitH_Ires As DataColumn
        Private dcPerd_RH_Prov_Ires As DataColumn
        Private dcPerd_RH_F_Ires As DataColumn
        Private dcPerd_RH_G_Ires As DataColumn
        Private dcPerd_RH_D_Ires As DataColumn
        Private dcPerd_RH_Res_Ires As DataColumn
        Private dcPerd_RF_Prov_Ires As DataColumn
        Private dcPerd_RF_D_Ires As DataColumn
        Private dcPerd_RF_H_Ires As DataColumn
        Private dcPerd_RF_Res_Ires As DataColumn
        Private dcPerd_RG_Prov_Ires As DataColumn
        Private dcPerd_RG_D_Ires As DataColumn
        Private dcPerd_RG_H_Ires As DataColumn
        Private dcPerd_RG_Res_Ires As DataColumn
        ''' <summary>
        ''' These ten RS134 twins end in _I, not _Ires, so a search on _Ires misses them.
        ''' </summary>
        Private dcPerd_RS134c5_Prov_I As DataColumn
        Private dcPerd_RS134c5_H_I As DataColumn
        Private dcPerd_RS134c5_Res_I As DataColumn
        Private dcPerd_RS134c6_Prov_I As DataColumn
        Private dcPerd_RS134c6_H_I As DataColumn
        Private dcPerd_RS134c6_Res_I As DataColumn
        Private dcPerd_RS134c7_Prov_I As DataColumn
        Private dcPerd_RS134c7_F_I As DataColumn
        Private dcPerd_RS134c7_G_I As DataColumn
        Private dcPerd_RS134c7_Res_I As DataColumn
        Private dcPerd_Lim_Prov_Ires As DataColumn
        Private dcPerd_Lim_J_Ires As DataColumn
        Private dcPerd_Lim_F_Ires As DataColumn
        Private dcPerd_Lim_G_Ires As DataColumn
        Private dcPerd_Lim_D_Ires As DataColumn
        Private dcPerd_Lim_H_Ires As DataColumn
        Private dcPerd_Lim_Res_Ires As DataColumn
        Private dcPerd_Piena_Prov_Ires As DataColumn
        Private dcPerd_Piena_J_Ires As DataColumn
        Private dcPerd_Piena_F_Ires As DataColumn
        Private dcPerd_Piena_G_Ires As DataColumn
        Private dcPerd_Piena_D_Ires As DataColumn
        Private dcPerd_Piena_H_Ires As DataColumn
        Private dcPerd_Piena_Res_Ires As DataColumn
        Private dcTotPerdite1_Ires As DataColumn
        Private dcTotPerdite2_Ires As DataColumn
        Private dcTotPerdite3_Ires As DataColumn
        Private dcTotPerdite4_Ires As DataColumn
        Private dcTotPerdite5_Ires As DataColumn
        Private dcTotPerdite6_Ires As DataColumn
        Private dcTotPerdite7_Ires As DataColumn
        Private dcN16Somme As DataColumn
        Private dcN16Contr As DataColumn
        Private dcN16Inden As DataColumn
        Private dcN16Enasarco As DataColumn
        Private dcN16c1 As DataColumn
        Private dcN16c2 As DataColumn
        Private dcN17MutuiAgr As DataColumn
        Private dcN17MutuiAgrNew As DataColumn
        Private dcN17MutuiImm As DataColumn
        Private dcN17MutuiMan As DataColumn
        Private dcN17Spese As DataColumn
        Private dcN17ErogStudio As DataColumn
        Private dcN17ErogSpett As DataColumn
        Private dcN17ErogMusic As DataColumn
        Private dcN17ErogSocc As DataColumn
        Private dcN17ErogVenezia As DataColumn
        Private dcN17ErogCalamStraord As DataColumn
        Private dcN17AltriOneri As DataColumn
        Private dcN17Verde As DataColumn
        Private dcN17VerdeCond As DataColumn
        Private dcN17ErogONLUS As DataColumn
        Private dcN17ErogOV As DataColumn
        Private dcN17c1 As DataColumn
        Private dcN17c2 As DataColumn
        Private dcN17c3 As DataColumn
        Private dcN17c4 As DataColumn
        Private dcN17c5 As DataColumn
        Private dcN17c6 As DataColumn
        Private dcN17c7 As DataColumn
        Private dcN17c8 As DataColumn
        Private dcN17c9 As DataColumn
        Private dcN17c10 As DataColumn
        Private dcN17c11 As DataColumn
        Private dcN17c12 As DataColumn
        Private dcN17c13 As DataColumn
        Private dcN17c14 As DataColumn
        Private dcN17c15 As DataColumn
        Private dcN17c16 As DataColumn
        Private dcN17c17 As DataColumn
        Private dcN17c18 As DataColumn
        Private dcN17c19 As DataColumn
        Private dcNumModRN17_11_19A As DataColumn
        Private dcN17c20 As DataColumn
        Private dcN17c21 As DataColumn
        Private dcN17c22 As DataColumn
        Private dcN17c23 As DataColumn
        Private dcN17c24 As DataColumn
        Private dcNumModRN17_24_24C As DataColumn
        Private dcN17c25 As DataColumn
        Private dcN17c26 As DataColumn
        Private dcN17c27 As DataColumn
        Private dcN17c28 As DataColumn
        Private dcN17c29 As DataColumn
        Private dcN17c30 As DataColumn
        Private dcN17c31 As DataColumn
        Private dcN17c32 As DataColumn
        Private dcN17c33 As DataColumn
        Private dcN17c34 As DataColumn
        Private dcN17c35 As DataColumn
        Private dcNumModRN17_33_35A As DataColumn
        Private dcN17c36 As DataColumn
        Private dcN17c37 As DataColumn
        Private dcN17c38 As DataColumn
        Private dcN17c39 As DataColumn
        Private dcN17c40 As DataColumn
        Private dcN17c41 As DataColumn
        Private dcN17c42 As DataColumn
        Private dcN17c43 As DataColumn
        Private dcN19c1 As DataColumn
        Private dcN19c2 As DataColumn
        Private dcN19c3 As DataColumn
        Private dcN19c4 As DataColumn
        Private dcN19c5 As DataColumn
        Private dcN19c6 As DataColumn
        Private dcN20c1 As DataColumn
        Private dcN20c2 As DataColumn
        Private dcN20c3 As DataColumn
        Private dcN20c4 As DataColumn
        Private dcN20c5 As DataColumn
        Private dcN20c6 As DataColumn
        Private dcN21 As DataColumn
        Private dcN21c2 As DataColumn
        Private dcN23 As DataColumn
        Private dcN24 As DataColumn
        Private dcN25 As DataColumn
        Private dcN26c1 As DataColumn
        Private dcN26c2 As DataColumn
        Private dcN26c3 As DataColumn
        Private dcN26c4_DaSP As DataColumn
        Private dcN26c4_Altri As DataColumn
        Private dcN26c4 As DataColumn
        Private dcN26c5 As DataColumn
        Private dcN26DiCui60 As DataColumn
        Private dcN26DiCui30 As DataColumn
        Private dcN26c6 As DataColumn
        Private dcN26c7 As DataColumn
        Private dcNumRighiS41 As DataColumn
        Private dcS41TotRit As DataColumn
        Private dcDedAceCredDaRest As DataColumn
        Private dcDedAceSpettante As DataColumn
        Private dcDedAceResDichOld As DataColumn
        Private dcDedAceResPrecDich_F As DataColumn
        Private dcDedAceResPrecDich As DataColumn
        Private dcDedAceRicevuto As DataColumn
        Private dcDedAceCompensato As DataColumn
        Private dcDedAceAttribuito As DataColumn
        Private dcDedAceCeduto As DataColumn
        Private dcDedAceRimborso As DataColumn
        Private dcDedAceTraspCons As DataColumn
        Private dcDedAceResiduo As DataColumn
        Private dcDedAceRiversato As DataColumn
        Private dcS45Incr As DataColumn
        Private dcS45Decr As DataColumn
        Private dcS45Rid As DataColumn
        Private dcS45Diff As DataColumn
        Private dcS45PatrNettoCalc As DataColumn
        Private dcS45PatrNetto As DataColumn
        Private dcS45Flag As DataColumn
        Private dcS45GG As DataColumn
        Private dcS45MinImp As DataColumn
        Private dcS45Rend As DataColumn
        Private dcS45DaRV As DataColumn
        Private dcS45TotRendAttr As DataColumn
        Private dcS45RendTot As DataColumn
        Private dcS45EccCreIrap As DataColumn
        Private dcS45EccAttr As DataColumn
        Private dcS45RecACEInn As DataColumn
        Private dcS45ParIva As DataColumn
        Private dcS46c1 As DataColumn
        Private dcS46c2 As DataColumn
        Private dcS46c3 As DataColumn
        Private dcS46c4 As DataColumn
        Private dcS46c5 As DataColumn
        Private dcS46c6 As DataColumn
        Private dcS46c7 As DataColumn
        Private dcS46c8 As DataColumn
        Private dcS46c9 As DataColumn
        Private dcS46c10 As DataColumn
        Private dcS46c11 As DataColumn
        Private dcRJ_DedACE As DataColumn
        Private dcRF_DedACE As DataColumn
        Private dcRG_DedACE As DataColumn
        Private dcRH_DedACE As DataColumn
        Private dcRD_DedACE As DataColumn
        Private dcRJ_ACE As DataColumn
        Private dcRF_ACE As DataColumn
        Private dcRG_ACE As DataColumn
        Private dcRH_ACE As DataColumn
        Private dcRD_ACE As DataColumn
        Private dcTotUtil As DataColumn
        Private dcResiduo_ACE As DataColumn
        Private dcNumModStartup As DataColumn
        Private dcS124DetrTotStartUp As DataColumn
        Private dcS124DetrTotPM As DataColumn
        Private dcS124TotInv As DataColumn
        Private dcS124 As DataColumn
        Private dcRF_Z As DataColumn
        Private dcRG_Z As DataColumn
        Private dcDiCuiIll_Z As DataColumn
        Private dcRH11_Z As DataColumn
        Private dcNumModZoneFranche As DataColumn
        Private dcReddEsRF_Z As DataColumn
        Private dcReddEsRG_Z As DataColumn
        Private dcReddEsRH_Z As DataColumn
        Private dcReddEsRE_Z As DataColumn
        Private dcPerdRF_Z As DataColumn
        Private dcPerdRG_Z As DataColumn
        Private dcPerdRH_Z As DataColumn
        Private dcPerdRE As DataColumn
        Private dcPerdRHDiCuiIll_Z As DataColumn
        Private dcS134TraspStrada As DataColumn
        Private dcS134LimDed As DataColumn
        Private dcS134TotDip As DataColumn
        Private dcS134GG As DataColumn
        Private dcS134LimMaxDed As DataColumn
        Private dcS134TotRedEsFruito As DataColumn
        Private dcS134LimMaxDedRes As DataColumn
        Private dcS411 As DataColumn
        Private dcCalc_Estero As DataColumn
        ''' <summary>
        ''' There are four R-prefixed blocks with seven matching suffixes each, followed by the
        ''' Tot fields. A second set of four R blocks starts at dcR1_CodFisCont and reuses the
        ''' same prefixes, so fields such as dcR1_ImpEst and dcR1_ImpEstCorr are different
        ''' fields.
        ''' </summary>
        Private dcR1_Anno As DataColumn
        Private dcR1_CodEst As DataColumn
        Private dcR1_RedEst As DataColumn
        Private dcR1_ImpEst As DataColumn
        Private dcR1_FigEst As DataColumn
        Private dcR1_ImpFig As DataColumn
        Private dcR1_QuaRifEst As DataColumn
        Private dcR2_Anno As DataColumn
        Private dcR2_CodEst As DataColumn
        Private dcR2_RedEst As DataColumn
        Private dcR2_ImpEst As DataColumn
        Private dcR2_FigEst As DataColumn
        Private dcR2_ImpFig As DataColumn
        Private dcR2_QuaRifEst As DataColumn
        Private dcR3_Anno As DataColumn
        Private dcR3_CodEst As DataColumn
        Private dcR3_RedEst As DataColumn
        Private dcR3_ImpEst As DataColumn
        Private dcR3_FigEst As DataColumn
        Private dcR3_ImpFig As DataColumn
        Private dcR3_QuaRifEst As DataColumn
        Private dcR4_Anno As DataColumn
        Private dcR4_CodEst As DataColumn
        Private dcR4_RedEst As DataColumn
        Private dcR4_ImpEst As DataColumn
        Private dcR4_FigEst As DataColumn
        Private dcR4_ImpFig As DataColumn
        Private dcR4_QuaRifEst As DataColumn
        Private dcTotRedEst As DataColumn
        Private dcTotImpEst As DataColumn
        Private dcTotFigEst As DataColumn
        Private dcTotImpFig As DataColumn
        Private dcRipRM As DataColumn
        ''' <summary>
        ''' Each of the four blocks in this second set has the same nine suffixes, in the same
        ''' order.
        ''' </summary>
        Private dcR1_CodFisCont As DataColumn
        Private dcR1_Denom1 As DataColumn
        Private dcR1_SoggNoRes As DataColumn
        Private dcR1_Reddito As DataColumn
        Private dcR1_ImpEstCorr As DataColumn
        Private dcR1_ImpEstPrec As DataColumn
        Private dcR1_UtiDistr As DataColumn
        Private dcR1_Imposta As DataColumn
        Private dcR1_QuaRif As DataColumn
        Private dcR2_CodFisCont As DataColumn
        Private dcR2_Denom1 As DataColumn
        Private dcR2_SoggNoRes As DataColumn
        Private dcR2_Reddito As DataColumn
        Private dcR2_ImpEstCorr As DataColumn
        Private dcR2_ImpEstPrec As DataColumn
        Private dcR2_UtiDistr As DataColumn
        Private dcR2_Imposta As DataColumn
        Private dcR2_QuaRif As DataColumn
        Private dcR3_CodFisCont As DataColumn
        Private dcR3_Denom1 As DataColumn
        Private dcR3_SoggNoRes As DataColumn
        Private dcR3_Reddito As DataColumn
        Private dcR3_ImpEstCorr As DataColumn
        Private dcR3_ImpEstPrec As DataColumn
        Private dcR3_UtiDistr As DataColumn
        Private dcR3_Imposta As DataColumn
        Private dcR3_QuaRif As DataColumn
        Private dcR4_CodFisCont As DataColumn
        Private dcR4_Denom1 As DataColumn
        Private dcR4_SoggNoRes As DataColumn
        Private dcR4_Reddito As DataColumn
        Private dcR4_ImpEstCorr As DataColumn
        Private dcR4_ImpEstPrec As DataColumn
        Private dcR4_UtiDistr As DataColumn
        Private dcR4_Imposta As DataColumn
        Private dcR4_QuaRif As DataColumn
        Private dcReddMinRidRF As DataColumn
        Private dcReddMinRidRG As DataColumn
        Private dcReddMinRidRH As DataColumn
        Private dcReddMinRidTOT As DataColumn
        ''' <summary>
        ''' These ten fields repeat the N14 fields from dcN14DaRGPerd to dcN14LavAut, in the
        ''' same order, with _Ires appended.
        ''' </summary>
        Private dcN14DaRGPerd_Ires As DataColumn
        Private dcN14DaRFPerd_Ires As DataColumn
        Private dcN14DaRFPerdIll_Ires As DataColumn
        Private dcN14DaRD15Perd_Ires As DataColumn
        Private dcN14DaRF64Perd_Ires As DataColumn
        Private dcN14DaRG32Perd_Ires As DataColumn
        Private dcN14DaRH10Perd_Ires As DataColumn
        Private dcN14DiPeriodo_Ires As DataColumn
        Private dcN14Piena_Ires As DataColumn
        Private dcN14LavAut_Ires As DataColumn
        ''' <summary>
        ''' dcS45ReddImpr_Ires and dcS45RendUt_Ires have no field of the same name without the
        ''' suffix. The next two do have one, in the S45 block.
        ''' </summary>
        Private dcS45ReddImpr_Ires As DataColumn
        Private dcS45RendUt_Ires As DataColumn
        Private dcS45EccCreIrap_Ires As DataColumn
        Private dcS45EccAttr_Ires As DataColumn
        ''' <summary>
        ''' These twelve fields repeat dcRJ_DedACE through dcResiduo_ACE, in the same order,
        ''' with _Ires appended.
        ''' </summary>
        Private dcRJ_DedACE_Ires As DataColumn
        Private dcRF_DedACE_Ires As DataColumn
        Private dcRG_DedACE_Ires As DataColumn
        Private dcRH_DedACE_Ires As DataColumn
        Private dcRD_DedACE_Ires As DataColumn
        Private dcRJ_ACE_Ires As DataColumn
        Private dcRF_ACE_Ires As DataColumn
        Private dcRG_ACE_Ires As DataColumn
        Private dcRH_ACE_Ires As DataColumn
        Private dcRD_ACE_Ires As DataColumn
        Private dcTotUtil_Ires As DataColumn
        Private dcResiduo_ACE_Ires As DataColumn
        Private dcS11_Provenienza As DataColumn
        ''' <summary>
        ''' These _Ires twins are scattered. dcN1NoAde and dcN2NoAde are declared further down,
        ''' and the others match fields spread through the list above.
        ''' </summary>
        Private dcN1NoAde_Ires As DataColumn
        Private dcN2NoAde_Ires As DataColumn
        Private dcN8DaRH As DataColumn
        Private dcS41TotRitRG As DataColumn
        Private dcS41TotRitRD As DataColumn
        Private dcN1DaRF As DataColumn
        Private dcN2DaRG As DataColumn
        Private dcN5DaRD As DataColumn
        Private dcN21_Ires As DataColumn
        Private dcRF_Z_Ires As DataColumn
        Private dcRG_Z_Ires As DataColumn
        Private dcRH11_Z_Ires As DataColumn
        Private dcN8DaRH_Ires As DataColumn
        Private dcCalcN13 As DataColumn
        Private dcCalcN14DiPeriodo As DataColumn
        Private dcCalcN14Piena As DataColumn
        Private dcCalcN14LavAut As DataColumn
        ''' <summary>
        ''' These twelve fields repeat dcN19c1 through dcN20c6, in the same order, with _2
        ''' appended.
        ''' </summary>
        Private dcN19c1_2 As DataColumn
        Private dcN19c2_2 As DataColumn
        Private dcN19c3_2 As DataColumn
        Private dcN19c4_2 As DataColumn
        Private dcN19c5_2 As DataColumn
        Private dcN19c6_2 As DataColumn
        Private dcN20c1_2 As DataColumn
        Private dcN20c2_2 As DataColumn
        Private dcN20c3_2 As DataColumn
        Private dcN20c4_2 As DataColumn
        Private dcN20c5_2 As DataColumn
        Private dcN20c6_2 As DataColumn
        ''' <summary>
        ''' This block of thirty Tra fields is mirrored one for one, in the same order, by the
        ''' Man block that follows. Here the base name dcN17ErogCalamStraord appears as
        ''' ErogCalamStra, so a search on the full name misses bridator Tra and Man fields. Other Tra
        ''' and Man fields sit apart from these blocks: ImpSosDedEx, N17ErogCalam, and the
        ''' N26DiCui pair, which has no Man field.
        ''' </summary>
        Private dcN16SommeTra As DataColumn
        Private dcN16ContrTra As DataColumn
        Private dcN16IndenTra As DataColumn
        Private dcN16EnasarcoTra As DataColumn
        Private dcN16c1Tra As DataColumn
        Private dcN17MutuiAgrTra As DataColumn
        Private dcN17MutuiAgrNewTra As DataColumn
        Private dcN17MutuiImmTra As DataColumn
        Private dcN17MutuiManTra As DataColumn
        Private dcN17SpeseTra As DataColumn
        Private dcN17ErogStudioTra As DataColumn
        Private dcN17ErogSpettTra As DataColumn
        Private dcN17ErogMusicTra As DataColumn
        Private dcN17ErogSoccTra As DataColumn
        Private dcN17ErogVeneziaTra As DataColumn
        Private dcN17ErogCalamStraTra As DataColumn
        Private dcN17AltriOneriTra As DataColumn
        Private dcN17c10Tra As DataColumn
        Private dcN17c20Tra As DataColumn
        Private dcN17c21Tra As DataColumn
        Private dcN17c22Tra As DataColumn
        Private dcN17c23Tra As DataColumn
        Private dcN17c26Tra As DataColumn
        Private dcN17ErogONLUSTra As DataColumn
        Private dcN17ErogOVTra As DataColumn
        Private dcN18c7Tra As DataColumn
        Private dcN23Tra As DataColumn
        Private dcN24Tra As DataColumn
        Private dcN25Tra As DataColumn
        Private dcProvNolImbarTra As DataColumn
        ''' <summary>
        ''' Keep this block in the same order and count as the Tra block above it.
        ''' </summary>
        Private dcN16SommeMan As DataColumn
        Private dcN16ContrMan As DataColumn
        Private dcN16IndenMan As DataColumn
        Private dcN16EnasarcoMan As DataColumn
        Private dcN16c1Man As DataColumn
        Private dcN17MutuiAgrMan As DataColumn
        Private dcN17MutuiAgrNewMan As DataColumn
        Private dcN17MutuiImmMan As DataColumn
        Private dcN17MutuiManMan As DataColumn
        Private dcN17SpeseMan As DataColumn
        Private dcN17ErogStudioMan As DataColumn
        Private dcN17ErogSpettMan As DataColumn
        Private dcN17ErogMusicMan As DataColumn
        Private dcN17ErogSoccMan As DataColumn
        Private dcN17ErogVeneziaMan As DataColumn
        Private dcN17ErogCalamStraMan As DataColumn
        Private dcN17AltriOneriMan As DataColumn
        Private dcN17c10Man As DataColumn
        Private dcN17c20Man As DataColumn
        Private dcN17c21Man As DataColumn
        Private dcN17c22Man As DataColumn
        Private dcN17c23Man As DataColumn
        Private dcN17c26Man As DataColumn
        Private dcN17ErogONLUSMan As DataColumn
        Private dcN17ErogOVMan As DataColumn
        Private dcN18c7Man As DataColumn
        Private dcN23Man As DataColumn
        Private dcN24Man As DataColumn
        Private dcN25Man As DataColumn
        Private dcProvNolImbarMan As DataColumn
        ''' <summary>
        ''' These two fields use the suffix TR, not Tra.
        ''' </summary>
        Private dcN22c1TR As DataColumn
        Private dcN22c2TR As DataColumn
        Private dcProvNolImbarRF As DataColumn
        ''' <summary>
        ''' The plain field is spelled with underscores, dcPerd_N14_IlliImp, while bridator _Ires
        ''' twin drops them, dcPerdN14IlliImp_Ires.
        ''' </summary>
        Private dcPerd_N14_IlliImp As DataColumn
        Private dcPerdN14IlliImp_Ires As DataColumn
        ''' <summary>
        ''' These three fields repeat the CalcN14 fields declared above, with _Acc appended.
        ''' </summary>
        Private dcCalcN14DiPeriodo_Acc As DataColumn
        Private dcCalcN14Piena_Acc As DataColumn
        Private dcCalcN14LavAut_Acc As DataColumn
        ''' <summary>
        ''' These fields pair by name with dcPerdRHDiCuiIll_Z and dcPerdRH_Z, which are declared
        ''' much earlier.
        ''' </summary>
        Private dcCalcPerdRHDiCuiIll_Z As DataColumn
        Private dcCalcPerdRH_Z As DataColumn
        Private dcForzaQuadroSocNoOp As DataColumn
        Private dcS11_Impegno As DataColumn
        Private dcS11_SoggNoObblComp As DataColumn
        Private dcS11_Esclusione As DataColumn
        Private dcS11_CausaDisap As DataColumn
        Private dcS11_SocNonOp As DataColumn
        Private dcS11_Irap As DataColumn
        Private dcS11_IVA As DataColumn
        Private dcS11_CasiPar As DataColumn
        ''' <summary>
        ''' There are three year blocks of ten fields with identical suffixes. The block without
        ''' a number is declared last.
        ''' </summary>
        Private dcAnnoPrec3_GG As DataColumn
        Private dcAnnoPrec3_Beni As DataColumn
        Private dcAnnoPrec3_ImmA10 As DataColumn
        Private dcAnnoPrec3_ImmAb As DataColumn
        Private dcAnnoPrec3_Imm As DataColumn
        Private dcAnnoPrec3_Altre As DataColumn
        Private dcAnnoPrec3_Ricavi As DataColumn
        Private dcAnnoPrec3_IncRim As DataColumn
        Private dcAnnoPrec3_Prov As DataColumn
        Private dcAnnoPrec3_Comuni As DataColumn
        Private dcAnnoPrec2_GG As DataColumn
        Private dcAnnoPrec2_Beni As DataColumn
        Private dcAnnoPrec2_ImmA10 As DataColumn
        Private dcAnnoPrec2_ImmAb As DataColumn
        Private dcAnnoPrec2_Imm As DataColumn
        Private dcAnnoPrec2_Altre As DataColumn
        Private dcAnnoPrec2_Ricavi As DataColumn
        Private dcAnnoPrec2_IncRim As DataColumn
        Private dcAnnoPrec2_Prov As DataColumn
        Private dcAnnoPrec2_Comuni As DataColumn
        Private dcAnnoPrec_GG As DataColumn
        Private dcAnnoPrec_Beni As DataColumn
        Private dcAnnoPrec_ImmA10 As DataColumn
        Private dcAnnoPrec_ImmAb As DataColumn
        Private dcAnnoPrec_Imm As DataColumn
        Private dcAnnoPrec_Altre As DataColumn
        Private dcAnnoPrec_Ricavi As DataColumn
        Private dcAnnoPrec_IncRim As DataColumn
        Private dcAnnoPrec_Prov As DataColumn
        Private dcAnnoPrec_Comuni As DataColumn
        ''' <summary>
        ''' The Med block has every suffix of the year blocks except _GG.
        ''' </summary>
        Private dcMed_Beni As DataColumn
        Private dcMed_ImmA10 As DataColumn
        Private dcMed_ImmAb As DataColumn
        Private dcMed_Imm As DataColumn
        Private dcMed_Altre As DataColumn
        Private dcMed_Ricavi As DataColumn
        Private dcMed_IncRim As DataColumn
        Private dcMed_Prov As DataColumn
        Private dcMed_Comuni As DataColumn
        Private dcS12_c1 As DataColumn
        Private dcS12_c4 As DataColumn
        Private dcS13_c1 As DataColumn
        Private dcS13_c4 As DataColumn
        Private dcS14_c1 As DataColumn
        Private dcS14_c4 As DataColumn
        Private dcS15_c1 As DataColumn
        Private dcS15_c4 As DataColumn
        Private dcS16_c1 As DataColumn
        Private dcS16_c4 As DataColumn
        Private dcS17_c1 As DataColumn
        Private dcS17_c4 As DataColumn
        Private dcS18_c2 As DataColumn
        Private dcS18_c3 As DataColumn
        Private dcS18_c5 As DataColumn
        ''' <summary>
        ''' This field uses the prefix Cal, not Calc, so a search on Calc misses it.
        ''' </summary>
        Private dcCalS19_DaQuadri As DataColumn
        Private dcS19_DaQuadri As DataColumn
        Private dcS19_Man As DataColumn
        Private dcS19_c1 As DataColumn
        Private dcS19_c2 As DataColumn
        Private dcS19_c3 As DataColumn
        Private dcS19_c4 As DataColumn
        Private dcS20 As DataColumn
        Private dcSoggOp As DataColumn
        Private dcN1NoAde As DataColumn
        Private dcN2NoAde As DataColumn
        ''' <summary>
        ''' These six fields repeat dcS18_c5 and dcS19_c1 through dcS20 with _Ires appended.
        ''' </summary>
        Private dcS18_c5_Ires As DataColumn
        Private dcS19_c1_Ires As DataColumn
        Private dcS19_c2_Ires As DataColumn
        Private dcS19_c3_Ires As DataColumn
        Private dcS19_c4_Ires As DataColumn
        Private dcS20_Ires As DataColumn
        Private dcImpSosDedExRF As DataColumn
        Private dcImpSosDedExTra As DataColumn
        Private dcImpSosDedExMan As DataColumn
        Private dcN3DaRE As DataColumn
        Private dcN3DaRE_Ires As DataColumn
        Private dcN17ErogCalam As DataColumn
        Private dcN17ErogCalamTra As DataColumn
        Private dcN17ErogCalamMan As DataColumn
        Private dcNumRighiS45 As DataColumn
        Private dcCI_RedE As DataColumn
        Private dcCI_RedF As DataColumn
        Private dcCI_RedG As DataColumn
        Private dcCI_RedD As DataColumn
        Private dcReddImmEsIVIE As DataColumn
        ''' <summary>
        ''' These two fields are separate from dcS124DetrTotStartUp and dcS124DetrTotPM. They
        ''' differ only by the c3 and c4 endings.
        ''' </summary>
        Private dcS124DetrTotStartUpc3 As DataColumn
        Private dcS124DetrTotPMc4 As DataColumn
        Private dcImpDaPDS As DataColumn
        Private dcNumRighiS45c15 As DataColumn
        ''' <summary>
        ''' This is a field separate from dcS45RecACEInn, declared in the S45 block.
        ''' </summary>
        Private dcS45RecACEInn_Tot As DataColumn
        Private dcN26DiCui30Tra As DataColumn
        Private dcN26DiCui60Tra As DataColumn
        Private dcReddImmEsSeq As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn
    End Class
End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    Partial Public Class _750_027DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each accessor below hands back the DataColumn held in bridator matching dc field, so every
        ''' call returns the same instance. DataColumn is a reference type. ReadOnly only stops a
        ''' caller from swapping the column through the property. It does not stop changes to the
        ''' column's settings, and any such change applies to every row and every other reader of
        ''' this table.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property

        ''' <summary>
        ''' FlagEdit is a separate column from FLAG, with bridator own field. A change meant for one of
        ''' them does not reach the other.
        ''' </summary>
        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property Calc_NColumn() As DataColumn
            Get
                Return Me.dcCalc_N
            End Get
        End Property

        Public ReadOnly Property ForzaQuadroColumn() As DataColumn
            Get
                Return Me.dcForzaQuadro
            End Get
        End Property

        ''' <summary>
        ''' N1DaRJ and N1DaRJ_Ires are separate columns with separate fields. Writing one leaves the
        ''' other as it was, so code that fills both has to set each.
        ''' </summary>
        Public ReadOnly Property N1DaRJColumn() As DataColumn
            Get
                Return Me.dcN1DaRJ
            End Get
        End Property

        Public ReadOnly Property N1DaRJ_IresColumn() As DataColumn
            Get
                Return Me.dcN1DaRJ_Ires
            End Get
        End Property

        ''' <summary>
        ''' The N groups do not share one column set. N1 and N2 have Perd, ReddPerd, RitAcc, ImpEst
        ''' and Altri, though in different orders. N3 has no Altri or Perd, and N4 has only RitAcc
        ''' and Altri. N5 has ReddPerd and RitAcc, N6 has ReddPerd and ReddPerdBis, N7 and N9 have
        ''' ReddPerd, RitAcc and ImpEst, and N10 has only ReddPerd. A change applied across the
        ''' groups has to be checked group by group.
        ''' </summary>
        Public ReadOnly Property N1PerdColumn() As DataColumn
            Get
                Return Me.dcN1Perd
            End Get
        End Property

        Public ReadOnly Property N1ReddPerdColumn() As DataColumn
            Get
                Return Me.dcN1ReddPerd
            End Get
        End Property

        Public ReadOnly Property N1RitAccColumn() As DataColumn
            Get
                Return Me.dcN1RitAcc
            End Get
        End Property

        Public ReadOnly Property N1ImpEstColumn() As DataColumn
            Get
                Return Me.dcN1ImpEst
            End Get
        End Property

        Public ReadOnly Property N1AltriColumn() As DataColumn
            Get
                Return Me.dcN1Altri
            End Get
        End Property

        Public ReadOnly Property N2ReddPerdColumn() As DataColumn
            Get
                Return Me.dcN2ReddPerd
            End Get
        End Property

        Public ReadOnly Property N2RitAccColumn() As DataColumn
            Get
                Return Me.dcN2RitAcc
            End Get
        End Property

        Public ReadOnly Property N2ImpEstColumn() As DataColumn
            Get
                Return Me.dcN2ImpEst
            End Get
        End Property

        Public ReadOnly Property N2AltriColumn() As DataColumn
            Get
                Return Me.dcN2Altri
            End Get
        End Property

        Public ReadOnly Property N2PerdColumn() As DataColumn
            Get
                Return Me.dcN2Perd
            End Get
        End Property

        Public ReadOnly Property N3ReddPerdColumn() As DataColumn
            Get
                Return Me.dcN3ReddPerd
            End Get
        End Property

        Public ReadOnly Property N3RitAccColumn() As DataColumn
            Get
                Return Me.dcN3RitAcc
            End Get
        End Property

        Public ReadOnly Property N3ImpEstColumn() As DataColumn
            Get
                Return Me.dcN3ImpEst
            End Get
        End Property

        ''' <summary>
        ''' TerDom and TerDomBis are two distinct columns, as are TerAgr and TerAgrBis. They are
        ''' also distinct from ReddDom, ReddAgr, MaggReddDom and MaggReddAgr further down.
        ''' </summary>
        Public ReadOnly Property TerDomColumn() As DataColumn
            Get
                Return Me.dcTerDom
            End Get
        End Property

        Public ReadOnly Property TerDomBisColumn() As DataColumn
            Get
                Return Me.dcTerDomBis
            End Get
        End Property

        Public ReadOnly Property TerAgrColumn() As DataColumn
            Get
                Return Me.dcTerAgr
            End Get
        End Property

        Public ReadOnly Property TerAgrBisColumn() As DataColumn
            Get
                Return Me.dcTerAgrBis
            End Get
        End Property

        Public ReadOnly Property N4RitAccColumn() As DataColumn
            Get
                Return Me.dcN4RitAcc
            End Get
        End Property

        Public ReadOnly Property N4AltriColumn() As DataColumn
            Get
                Return Me.dcN4Altri
            End Get
        End Property

        Public ReadOnly Property N5ReddPerdColumn() As DataColumn
            Get
                Return Me.dcN5ReddPerd
            End Get
        End Property

        Public ReadOnly Property N5RitAccColumn() As DataColumn
            Get
                Return Me.dcN5RitAcc
            End Get
        End Property

        Public ReadOnly Property N6ReddPerdColumn() As DataColumn
            Get
                Return Me.dcN6ReddPerd
            End Get
        End Property

        Public ReadOnly Property N6ReddPerdBisColumn() As DataColumn
            Get
                Return Me.dcN6ReddPerdBis
            End Get
        End Property

        Public ReadOnly Property N7ReddPerdColumn() As DataColumn
            Get
                Return Me.dcN7ReddPerd
            End Get
        End Property

        Public ReadOnly Property N7RitAccColumn() As DataColumn
            Get
                Return Me.dcN7RitAcc
            End Get
        End Property

        Public ReadOnly Property N7ImpEstColumn() As DataColumn
            Get
                Return Me.dcN7ImpEst
            End Get
        End Property

        Public ReadOnly Property N8ReddPerdColumn() As DataColumn
            Get
                Return Me.dcN8ReddPerd
            End Get
        End Property

        Public ReadOnly Property N8RitAccColumn() As DataColumn
            Get
                Return Me.dcN8RitAcc
            End Get
        End Property

        Public ReadOnly Property N8ImpEstColumn() As DataColumn
            Get
                Return Me.dcN8ImpEst
            End Get
        End Property

        Public ReadOnly Property N8AltriColumn() As DataColumn
            Get
                Return Me.dcN8Altri
            End Get
        End Property

        ''' <summary>
        ''' N8 carries three parallel sets of ReddPerd, RitAcc, ImpEst and Altri: the unsuffixed
        ''' set, the A set and the B set. Each set has bridator own four fields, so N8 has twelve columns
        ''' in all.
        ''' </summary>
        Public ReadOnly Property N8ReddPerdAColumn() As DataColumn
            Get
                Return Me.dcN8ReddPerdA
            End Get
        End Property

        Public ReadOnly Property N8RitAccAColumn() As DataColumn
            Get
                Return Me.dcN8RitAccA
            End Get
        End Property

        Public ReadOnly Property N8ImpEstAColumn() As DataColumn
            Get
                Return Me.dcN8ImpEstA
            End Get
        End Property

        Public ReadOnly Property N8AltriAColumn() As DataColumn
            Get
                Return Me.dcN8AltriA
            End Get
        End Property

        Public ReadOnly Property N8ReddPerdBColumn() As DataColumn
            Get
                Return Me.dcN8ReddPerdB
            End Get
        End Property

        Public ReadOnly Property N8RitAccBColumn() As DataColumn
            Get
                Return Me.dcN8RitAccB
            End Get
        End Property

        Public ReadOnly Property N8ImpEstBColumn() As DataColumn
            Get
                Return Me.dcN8ImpEstB
            End Get
        End Property

        Public ReadOnly Property N8AltriBColumn() As DataColumn
            Get
                Return Me.dcN8AltriB
            End Get
        End Property

        Public ReadOnly Property N9ReddPerdColumn() As DataColumn
            Get
                Return Me.dcN9ReddPerd
            End Get
        End Property

        Public ReadOnly Property N9RitAccColumn() As DataColumn
            Get
                Return Me.dcN9RitAcc
            End Get
        End Property

        Public ReadOnly Property N9ImpEstColumn() As DataColumn
            Get
                Return Me.dcN9ImpEst
            End Get
        End Property

        Public ReadOnly Property N10ReddPerdColumn() As DataColumn
            Get
                Return Me.dcN10ReddPerd
            End Get
        End Property

        ''' <summary>
        ''' These four columns do not follow the row naming. TotReddPer has no final d, unlike
        ''' ReddPerd, and TotImpPag stands where the rows use ImpEst. Code that derives a total's
        ''' name from a row column's name will not find them.
        ''' </summary>
        Public ReadOnly Property TotReddPerColumn() As DataColumn
            Get
                Return Me.dcTotReddPer
            End Get
        End Property

        Public ReadOnly Property TotRitAccColumn() As DataColumn
            Get
                Return Me.dcTotRitAcc
            End Get
        End Property

        Public ReadOnly Property TotImpPagColumn() As DataColumn
            Get
                Return Me.dcTotImpPag
            End Get
        End Property

        Public ReadOnly Property TotAltriColumn() As DataColumn
            Get
                Return Me.dcTotAltri
            End Get
        End Property

        ''' <summary>
        ''' N11 has only ReddPerd and RitAcc, and bridator accessors come after the Tot columns rather
        ''' than next to N10.
        ''' </summary>
        Public ReadOnly Property N11ReddPerdColumn() As DataColumn
            Get
                Return Me.dcN11ReddPerd
            End Get
        End Property

        Public ReadOnly Property N11RitAccColumn() As DataColumn
            Get
                Return Me.dcN11RitAcc
            End Get
        End Property

        Public ReadOnly Property SezMColumn() As DataColumn
            Get
                Return Me.dcSezM
            End Get
        End Property

        Public ReadOnly Property TassSepAccColumn() As DataColumn
            Get
                Return Me.dcTassSepAcc
            End Get
        End Property

        Public ReadOnly Property N12Column() As DataColumn
            Get
                Return Me.dcN12
            End Get
        End Property

        ''' <summary>
        ''' Visual Basic identifiers are not case sensitive. N13daRF here and a name like N13DaRF
        ''' would be the same identifier, so a new member spelled that way would clash with this
        ''' one. The N14 accessors below use DaR with a capital D, and the same rule applies to
        ''' them.
        ''' </summary>
        Public ReadOnly Property N13daRFColumn() As DataColumn
            Get
                Return Me.dcN13daRF
            End Get
        End Property

        Public ReadOnly Property N13daRGColumn() As DataColumn
            Get
                Return Me.dcN13daRG
            End Get
        End Property

        Public ReadOnly Property N13daRHColumn() As DataColumn
            Get
                Return Me.dcN13daRH
            End Get
        End Property

        Public ReadOnly Property N13Column() As DataColumn
            Get
                Return Me.dcN13
            End Get
        End Property

        ''' <summary>
        ''' N14 has seven DaR columns that each end in Perd. DaRFPerd and DaRFPerdIll are two
        ''' separate columns. DiPeriodo, Piena and LavAut follow as three more separate N14 columns.
        ''' </summary>
        Public ReadOnly Property N14DaRGPerdColumn() As DataColumn
            Get
                Return Me.dcN14DaRGPerd
            End Get
        End Property

        Public ReadOnly Property N14DaRFPerdColumn() As DataColumn
            Get
                Return Me.dcN14DaRFPerd
            End Get
        End Property

        Public ReadOnly Property N14DaRFPerdIllColumn() As DataColumn
            Get
                Return Me.dcN14DaRFPerdIll
            End Get
        End Property

        Public ReadOnly Property N14DaRD15PerdColumn() As DataColumn
            Get
                Return Me.dcN14DaRD15Perd
            End Get
        End Property

        Public ReadOnly Property N14DaRF64PerdColumn() As DataColumn
            Get
                Return Me.dcN14DaRF64Perd
            End Get
        End Property

        Public ReadOnly Property N14DaRG32PerdColumn() As DataColumn
            Get
                Return Me.dcN14DaRG32Perd
            End Get
        End Property

        Public ReadOnly Property N14DaRH10PerdColumn() As DataColumn
            Get
                Return Me.dcN14DaRH10Perd
            End Get
        End Property

        Public ReadOnly Property N14DiPeriodoColumn() As DataColumn
            Get
                Return Me.dcN14DiPeriodo
            End Get
        End Property

        Public ReadOnly Property N14PienaColumn() As DataColumn
            Get
                Return Me.dcN14Piena
            End Get
        End Property

        Public ReadOnly Property N14LavAutColumn() As DataColumn
            Get
                Return Me.dcN14LavAut
            End Get
        End Property

        ''' <summary>
        ''' In N15 the c columns are not contiguous. UtiDistr_Ires sits between c3 and c4, and
        ''' RipCFC comes before c1. N15UtiDistr_Ires is the only N15 column with the _Ires suffix.
        ''' </summary>
        Public ReadOnly Property N15RipCFCColumn() As DataColumn
            Get
                Return Me.dcN15RipCFC
            End Get
        End Property

        Public ReadOnly Property N15c1Column() As DataColumn
            Get
                Return Me.dcN15c1
            End Get
        End Property

        Public ReadOnly Property N15c2Column() As DataColumn
            Get
                Return Me.dcN15c2
            End Get
        End Property

        Public ReadOnly Property N15c3Column() As DataColumn
            Get
                Return Me.dcN15c3
            End Get
        End Property

        Public ReadOnly Property N15UtiDistr_IresColumn() As DataColumn
            Get
                Return Me.dcN15UtiDistr_Ires
            End Get
        End Property

        Public ReadOnly Property N15c4Column() As DataColumn
            Get
                Return Me.dcN15c4
            End Get
        End Property

        ''' <summary>
        ''' N18 runs from c1 to c7 with no gaps. N22 has only c1 and c2.
        ''' </summary>
        Public ReadOnly Property N18c1Column() As DataColumn
            Get
                Return Me.dcN18c1
            End Get
        End Property

        Public ReadOnly Property N18c2Column() As DataColumn
            Get
                Return Me.dcN18c2
            End Get
        End Property

        Public ReadOnly Property N18c3Column() As DataColumn
            Get
                Return Me.dcN18c3
            End Get
        End Property

        Public ReadOnly Property N18c4Column() As DataColumn
            Get
                Return Me.dcN18c4
            End Get
        End Property

        Public ReadOnly Property N18c5Column() As DataColumn
            Get
                Return Me.dcN18c5
            End Get
        End Property

        Public ReadOnly Property N18c6Column() As DataColumn
            Get
                Return Me.dcN18c6
            End Get
        End Property

        Public ReadOnly Property N18c7Column() As DataColumn
            Get
                Return Me.dcN18c7
            End Get
        End Property

        Public ReadOnly Property N22c1Column() As DataColumn
            Get
                Return Me.dcN22c1
            End Get
        End Property

        Public ReadOnly Property N22c2Column() As DataColumn
            Get
                Return Me.dcN22c2
            End Get
        End Property

        ''' <summary>
        ''' CreImp and AltriCre use the same five suffixes: RF, RG, RH, Altro and Tot. The two
        ''' families are separate, so a value set in CreImp_RF does not appear in AltriCre_RF.
        ''' </summary>
        Public ReadOnly Property CreImp_RFColumn() As DataColumn
            Get
                Return Me.dcCreImp_RF
            End Get
        End Property

        Public ReadOnly Property CreImp_RGColumn() As DataColumn
            Get
                Return Me.dcCreImp_RG
            End Get
        End Property

        Public ReadOnly Property CreImp_RHColumn() As DataColumn
            Get
                Return Me.dcCreImp_RH
            End Get
        End Property

        Public ReadOnly Property CreImp_AltroColumn() As DataColumn
            Get
                Return Me.dcCreImp_Altro
            End Get
        End Property

        Public ReadOnly Property CreImp_TotColumn() As DataColumn
            Get
                Return Me.dcCreImp_Tot
            End Get
        End Property

        Public ReadOnly Property AltriCre_RFColumn() As DataColumn
            Get
                Return Me.dcAltriCre_RF
            End Get
        End Property

        Public ReadOnly Property AltriCre_RGColumn() As DataColumn
            Get
                Return Me.dcAltriCre_RG
            End Get
        End Property

        Public ReadOnly Property AltriCre_RHColumn() As DataColumn
            Get
                Return Me.dcAltriCre_RH
            End Get
        End Property

        Public ReadOnly Property AltriCre_AltroColumn() As DataColumn
            Get
                Return Me.dcAltriCre_Altro
            End Get
        End Property

        Public ReadOnly Property AltriCre_TotColumn() As DataColumn
            Get
                Return Me.dcAltriCre_Tot
            End Get
        End Property

        ''' <summary>
        ''' Riten70, CreImpAreeSva and the two RappAgenzia columns each have their own field.
        ''' RappAgenzia and RappAgenziaRit are separate columns.
        ''' </summary>
        Public ReadOnly Property Riten70Column() As DataColumn
            Get
                Return Me.dcRiten70
            End Get
        End Property

        Public ReadOnly Property CreImpAreeSvaColumn() As DataColumn
            Get
                Return Me.dcCreImpAreeSva
            End Get
        End Property

        Public ReadOnly Property RappAgenziaColumn() As DataColumn
            Get
                Return Me.dcRappAgenzia
            End Get
        End Property

        Public ReadOnly Property RappAgenziaRitColumn() As DataColumn
            Get
                Return Me.dcRappAgenziaRit
            End Get
        End Property

        Public ReadOnly Property ReddRicColumn() As DataColumn
            Get
                Return Me.dcReddRic
            End Get
        End Property

        Public ReadOnly Property ImpSosDedExColumn() As DataColumn
            Get
                Return Me.dcImpSosDedEx
            End Get
        End Property

        ''' <summary>
        ''' This bare RitAcc is bridator own column. It is separate from TotRitAcc and from every
        ''' N-prefixed RitAcc column above.
        ''' </summary>
        Public ReadOnly Property RitAccColumn() As DataColumn
            Get
                Return Me.dcRitAcc
            End Get
        End Property

        ''' <summary>
        ''' TotReddEsZFU and TotReddZES are two separate columns. Neither one is the Perd_ZFU loss
        ''' columns further down.
        ''' </summary>
        Public ReadOnly Property TotReddEsZFUColumn() As DataColumn
            Get
                Return Me.dcTotReddEsZFU
            End Get
        End Property

        Public ReadOnly Property TotReddZESColumn() As DataColumn
            Get
                Return Me.dcTotReddZES
            End Get
        End Property

        Public ReadOnly Property ProvNolImbarColumn() As DataColumn
            Get
                Return Me.dcProvNolImbar
            End Get
        End Property

        ''' <summary>
        ''' UtiliSocSemDiCuiDed is a separate column from UtiliSocSem. Writing one does not change
        ''' the other.
        ''' </summary>
        Public ReadOnly Property UtiliSocSemColumn() As DataColumn
            Get
                Return Me.dcUtiliSocSem
            End Get
        End Property

        Public ReadOnly Property UtiliSocSemDiCuiDedColumn() As DataColumn
            Get
                Return Me.dcUtiliSocSemDiCuiDed
            End Get
        End Property

        Public ReadOnly Property ReddDomColumn() As DataColumn
            Get
                Return Me.dcReddDom
            End Get
        End Property

        Public ReadOnly Property ReddAgrColumn() As DataColumn
            Get
                Return Me.dcReddAgr
            End Get
        End Property

        Public ReadOnly Property MaggReddDomColumn() As DataColumn
            Get
                Return Me.dcMaggReddDom
            End Get
        End Property

        Public ReadOnly Property MaggReddAgrColumn() As DataColumn
            Get
                Return Me.dcMaggReddAgr
            End Get
        End Property

        Public ReadOnly Property CapitSocColumn() As DataColumn
            Get
                Return Me.dcCapitSoc
            End Get
        End Property

        ''' <summary>
        ''' CalcPerd and Calc_Perd below are two different columns backed by two different fields.
        ''' The names differ only by the underscore, so pick by the exact name. Calc_N at the top
        ''' and Calc_Perd_Ires further down are separate columns as well.
        ''' </summary>
        Public ReadOnly Property CalcPerdColumn() As DataColumn
            Get
                Return Me.dcCalcPerd
            End Get
        End Property

        Public ReadOnly Property ReddPerdOrdColumn() As DataColumn
            Get
                Return Me.dcReddPerdOrd
            End Get
        End Property

        Public ReadOnly Property ReddPerdSemplColumn() As DataColumn
            Get
                Return Me.dcReddPerdSempl
            End Get
        End Property

        ''' <summary>
        ''' LavAut is separate from N14LavAut.
        ''' </summary>
        Public ReadOnly Property LavAutColumn() As DataColumn
            Get
                Return Me.dcLavAut
            End Get
        End Property

        Public ReadOnly Property AllevColumn() As DataColumn
            Get
                Return Me.dcAllev
            End Get
        End Property

        ''' <summary>
        ''' PartImpresa, PartAssPro and PartSocSempl are three separate columns. TotaleRid follows
        ''' as one more.
        ''' </summary>
        Public ReadOnly Property PartImpresaColumn() As DataColumn
            Get
                Return Me.dcPartImpresa
            End Get
        End Property

        Public ReadOnly Property PartAssProColumn() As DataColumn
            Get
                Return Me.dcPartAssPro
            End Get
        End Property

        Public ReadOnly Property PartSocSemplColumn() As DataColumn
            Get
                Return Me.dcPartSocSempl
            End Get
        End Property

        Public ReadOnly Property TotaleRidColumn() As DataColumn
            Get
                Return Me.dcTotaleRid
            End Get
        End Property

        Public ReadOnly Property Calc_PerdColumn() As DataColumn
            Get
                Return Me.dcCalc_Perd
            End Get
        End Property

        ''' <summary>
        ''' The Perd_Redditi columns cover the letters D, H, J, F and G. Perd_ZFU and Perd_NoLimit
        ''' cover only F, G and H.
        ''' </summary>
        Public ReadOnly Property Perd_RedditiDColumn() As DataColumn
            Get
                Return Me.dcPerd_RedditiD
            End Get
        End Property

        Public ReadOnly Property Perd_RedditiHColumn() As DataColumn
            Get
                Return Me.dcPerd_RedditiH
            End Get
        End Property

        Public ReadOnly Property Perd_RedditiJColumn() As DataColumn
            Get
                Return Me.dcPerd_RedditiJ
            End Get
        End Property

        Public ReadOnly Property Perd_RedditiFColumn() As DataColumn
            Get
                Return Me.dcPerd_RedditiF
            End Get
        End Property

        Public ReadOnly Property Perd_RedditiGColumn() As DataColumn
            Get
                Return Me.dcPerd_RedditiG
            End Get
        End Property

        Public ReadOnly Property Perd_ZFU_FColumn() As DataColumn
            Get
                Return Me.dcPerd_ZFU_F
            End Get
        End Property

        Public ReadOnly Property Perd_ZFU_GColumn() As DataColumn
            Get
                Return Me.dcPerd_ZFU_G
            End Get
        End Property

        Public ReadOnly Property Perd_ZFU_HColumn() As DataColumn
            Get
                Return Me.dcPerd_ZFU_H
            End Get
        End Property

        Public ReadOnly Property Perd_NoLimitFColumn() As DataColumn
            Get
                Return Me.dcPerd_NoLimitF
            End Get
        End Property

        Public ReadOnly Property Perd_NoLimitGColumn() As DataColumn
            Get
                Return Me.dcPerd_NoLimitG
            End Get
        End Property

        Public ReadOnly Property Perd_NoLimitHColumn() As DataColumn
            Get
                Return Me.dcPerd_NoLimitH
            End Get
        End Property

        ''' <summary>
        ''' PerdPrec and PerdQuaRV each come as a Lim and Piena pair. These four columns, like the
        ''' Perd_ZFU columns, have no _Ires counterpart.
        ''' </summary>
        Public ReadOnly Property PerdPrecLimColumn() As DataColumn
            Get
                Return Me.dcPerdPrecLim
            End Get
        End Property

        Public ReadOnly Property PerdPrecPienaColumn() As DataColumn
            Get
                Return Me.dcPerdPrecPiena
            End Get
        End Property

        Public ReadOnly Property PerdQuaRVLimColumn() As DataColumn
            Get
                Return Me.dcPerdQuaRVLim
            End Get
        End Property

        Public ReadOnly Property PerdQuaRVPienaColumn() As DataColumn
            Get
                Return Me.dcPerdQuaRVPiena
            End Get
        End Property

        ''' <summary>
        ''' Every loss family from here to Perd_Piena starts with a Prov column and ends with a Res
        ''' column. The letters in between differ by family. RH has F, G and D. RF and RG have D and
        ''' H. Lim and Piena have J, F, G, D and H.
        ''' </summary>
        Public ReadOnly Property Perd_RH_ProvColumn() As DataColumn
            Get
                Return Me.dcPerd_RH_Prov
            End Get
        End Property

        Public ReadOnly Property Perd_RH_FColumn() As DataColumn
            Get
                Return Me.dcPerd_RH_F
            End Get
        End Property

        Public ReadOnly Property Perd_RH_GColumn() As DataColumn
            Get
                Return Me.dcPerd_RH_G
            End Get
        End Property

        Public ReadOnly Property Perd_RH_DColumn() As DataColumn
            Get
                Return Me.dcPerd_RH_D
            End Get
        End Property

        Public ReadOnly Property Perd_RH_ResColumn() As DataColumn
            Get
                Return Me.dcPerd_RH_Res
            End Get
        End Property

        Public ReadOnly Property Perd_RF_ProvColumn() As DataColumn
            Get
                Return Me.dcPerd_RF_Prov
            End Get
        End Property

        Public ReadOnly Property Perd_RF_DColumn() As DataColumn
            Get
                Return Me.dcPerd_RF_D
            End Get
        End Property

        Public ReadOnly Property Perd_RF_HColumn() As DataColumn
            Get
                Return Me.dcPerd_RF_H
            End Get
        End Property

        Public ReadOnly Property Perd_RF_ResColumn() As DataColumn
            Get
                Return Me.dcPerd_RF_Res
            End Get
        End Property

        Public ReadOnly Property Perd_RG_ProvColumn() As DataColumn
            Get
                Return Me.dcPerd_RG_Prov
            End Get
        End Property

        Public ReadOnly Property Perd_RG_DColumn() As DataColumn
            Get
                Return Me.dcPerd_RG_D
            End Get
        End Property

        Public ReadOnly Property Perd_RG_HColumn() As DataColumn
            Get
                Return Me.dcPerd_RG_H
            End Get
        End Property

        Public ReadOnly Property Perd_RG_ResColumn() As DataColumn
            Get
                Return Me.dcPerd_RG_Res
            End Get
        End Property

        ''' <summary>
        ''' The RS134 families differ from each other. c5 and c6 hold Prov, H and Res. c7 holds
        ''' Prov, F, G and Res.
        ''' </summary>
        Public ReadOnly Property Perd_RS134c5_ProvColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c5_Prov
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c5_HColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c5_H
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c5_ResColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c5_Res
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c6_ProvColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c6_Prov
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c6_HColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c6_H
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c6_ResColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c6_Res
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c7_ProvColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c7_Prov
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c7_FColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c7_F
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c7_GColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c7_G
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c7_ResColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c7_Res
            End Get
        End Property

        Public ReadOnly Property Perd_Lim_ProvColumn() As DataColumn
            Get
                Return Me.dcPerd_Lim_Prov
            End Get
        End Property

        Public ReadOnly Property Perd_Lim_JColumn() As DataColumn
            Get
                Return Me.dcPerd_Lim_J
            End Get
        End Property

        Public ReadOnly Property Perd_Lim_FColumn() As DataColumn
            Get
                Return Me.dcPerd_Lim_F
            End Get
        End Property

        Public ReadOnly Property Perd_Lim_GColumn() As DataColumn
            Get
                Return Me.dcPerd_Lim_G
            End Get
        End Property

        Public ReadOnly Property Perd_Lim_DColumn() As DataColumn
            Get
                Return Me.dcPerd_Lim_D
            End Get
        End Property

        Public ReadOnly Property Perd_Lim_HColumn() As DataColumn
            Get
                Return Me.dcPerd_Lim_H
            End Get
        End Property

        Public ReadOnly Property Perd_Lim_ResColumn() As DataColumn
            Get
                Return Me.dcPerd_Lim_Res
            End Get
        End Property

        Public ReadOnly Property Perd_Piena_ProvColumn() As DataColumn
            Get
                Return Me.dcPerd_Piena_Prov
            End Get
        End Property

        Public ReadOnly Property Perd_Piena_JColumn() As DataColumn
            Get
                Return Me.dcPerd_Piena_J
            End Get
        End Property

        Public ReadOnly Property Perd_Piena_FColumn() As DataColumn
            Get
                Return Me.dcPerd_Piena_F
            End Get
        End Property

        Public ReadOnly Property Perd_Piena_GColumn() As DataColumn
            Get
                Return Me.dcPerd_Piena_G
            End Get
        End Property

        Public ReadOnly Property Perd_Piena_DColumn() As DataColumn
            Get
                Return Me.dcPerd_Piena_D
            End Get
        End Property

        Public ReadOnly Property Perd_Piena_HColumn() As DataColumn
            Get
                Return Me.dcPerd_Piena_H
            End Get
        End Property

        Public ReadOnly Property Perd_Piena_ResColumn() As DataColumn
            Get
                Return Me.dcPerd_Piena_Res
            End Get
        End Property

        ''' <summary>
        ''' TotPerdite runs from 1 to 7. Each number has bridator own column and a matching _Ires column
        ''' further down.
        ''' </summary>
        Public ReadOnly Property TotPerdite1Column() As DataColumn
            Get
                Return Me.dcTotPerdite1
            End Get
        End Property

        Public ReadOnly Property TotPerdite2Column() As DataColumn
            Get
                Return Me.dcTotPerdite2
            End Get
        End Property

        Public ReadOnly Property TotPerdite3Column() As DataColumn
            Get
                Return Me.dcTotPerdite3
            End Get
        End Property

        Public ReadOnly Property TotPerdite4Column() As DataColumn
            Get
                Return Me.dcTotPerdite4
            End Get
        End Property

        Public ReadOnly Property TotPerdite5Column() As DataColumn
            Get
                Return Me.dcTotPerdite5
            End Get
        End Property

        Public ReadOnly Property TotPerdite6Column() As DataColumn
            Get
                Return Me.dcTotPerdite6
            End Get
        End Property

        Public ReadOnly Property TotPerdite7Column() As DataColumn
            Get
                Return Me.dcTotPerdite7
            End Get
        End Property

        ''' <summary>
        ''' CalcS5PerdLim and S5PerdLim are separate columns, as are CalcS6PerdPiena and
        ''' S6PerdPiena. Setting the Calc column does not fill bridator partner.
        ''' </summary>
        Public ReadOnly Property CalcS5PerdLimColumn() As DataColumn
            Get
                Return Me.dcCalcS5PerdLim
            End Get
        End Property

        Public ReadOnly Property S5PerdLimColumn() As DataColumn
            Get
                Return Me.dcS5PerdLim
            End Get
        End Property

        Public ReadOnly Property CalcS6PerdPienaColumn() As DataColumn
            Get
                Return Me.dcCalcS6PerdPiena
            End Get
        End Property

        Public ReadOnly Property S6PerdPienaColumn() As DataColumn
            Get
                Return Me.dcS6PerdPiena
            End Get
        End Property

        ''' <summary>
        ''' The RS columns come in pairs of MaggCorr and Imposta for RF, RG, RE and RQ80. That makes
        ''' eight columns in all.
        ''' </summary>
        Public ReadOnly Property RS_MaggCorrRFColumn() As DataColumn
            Get
                Return Me.dcRS_MaggCorrRF
            End Get
        End Property

        Public ReadOnly Property RS_ImpostaRFColumn() As DataColumn
            Get
                Return Me.dcRS_ImpostaRF
            End Get
        End Property

        Public ReadOnly Property RS_MaggCorrRGColumn() As DataColumn
            Get
                Return Me.dcRS_MaggCorrRG
            End Get
        End Property

        Public ReadOnly Property RS_ImpostaRGColumn() As DataColumn
            Get
                Return Me.dcRS_ImpostaRG
            End Get
        End Property

        Public ReadOnly Property RS_MaggCorrREColumn() As DataColumn
            Get
                Return Me.dcRS_MaggCorrRE
            End Get
        End Property

        Public ReadOnly Property RS_ImpostaREColumn() As DataColumn
            Get
                Return Me.dcRS_ImpostaRE
            End Get
        End Property

        Public ReadOnly Property RS_MaggCorrRQ80Column() As DataColumn
            Get
                Return Me.dcRS_MaggCorrRQ80
            End Get
        End Property

        Public ReadOnly Property RS_ImpostaRQ80Column() As DataColumn
            Get
                Return Me.dcRS_ImpostaRQ80
            End Get
        End Property

        ''' <summary>
        ''' The _Ires set repeats the loss columns from Calc_Perd through TotPerdite7, one for one,
        ''' except Perd_ZFU, PerdPrec and PerdQuaRV. Those have no _Ires column. A column added to
        ''' the unsuffixed set has no partner here unless one is added as well.
        ''' </summary>
        Public ReadOnly Property Calc_Perd_IresColumn() As DataColumn
            Get
                Return Me.dcCalc_Perd_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RedditiD_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RedditiD_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RedditiH_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RedditiH_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RedditiJ_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RedditiJ_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RedditiF_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RedditiF_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RedditiG_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RedditiG_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_NoLimitF_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_NoLimitF_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_NoLimitG_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_NoLimitG_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_NoLimitH_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_NoLimitH_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RH_Prov_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RH_Prov_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RH_F_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RH_F_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RH_G_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RH_G_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RH_D_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RH_D_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RH_Res_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RH_Res_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RF_Prov_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RF_Prov_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RF_D_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RF_D_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RF_H_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RF_H_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RF_Res_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RF_Res_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RG_Prov_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RG_Prov_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RG_D_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RG_D_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RG_H_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RG_H_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_RG_Res_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_RG_Res_Ires
            End Get
        End Property

        ''' <summary>
        ''' The RS134 columns in this set end in _I, not _Ires. A search for _Ires will not find
        ''' these ten accessors.
        ''' </summary>
        Public ReadOnly Property Perd_RS134c5_Prov_IColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c5_Prov_I
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c5_H_IColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c5_H_I
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c5_Res_IColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c5_Res_I
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c6_Prov_IColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c6_Prov_I
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c6_H_IColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c6_H_I
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c6_Res_IColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c6_Res_I
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c7_Prov_IColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c7_Prov_I
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c7_F_IColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c7_F_I
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c7_G_IColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c7_G_I
            End Get
        End Property

        Public ReadOnly Property Perd_RS134c7_Res_IColumn() As DataColumn
            Get
                Return Me.dcPerd_RS134c7_Res_I
            End Get
        End Property

        Public ReadOnly Property Perd_Lim_Prov_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_Lim_Prov_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_Lim_J_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_Lim_J_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_Lim_F_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_Lim_F_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_Lim_G_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_Lim_G_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_Lim_D_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_Lim_D_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_Lim_H_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_Lim_H_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_Lim_Res_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_Lim_Res_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_Piena_Prov_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_Piena_Prov_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_Piena_J_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_Piena_J_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_Piena_F_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_Piena_F_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_Piena_G_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_Piena_G_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_Piena_D_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_Piena_D_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_Piena_H_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_Piena_H_Ires
            End Get
        End Property

        Public ReadOnly Property Perd_Piena_Res_IresColumn() As DataColumn
            Get
                Return Me.dcPerd_Piena_Res_Ires
            End Get
        End Property

        Public ReadOnly Property TotPerdite1_IresColumn() As DataColumn
            Get
                Return Me.dcTotPerdite1_Ires
            End Get
        End Property

        Public ReadOnly Property TotPerdite2_IresColumn() As DataColumn
            Get
                Return Me.dcTotPerdite2_Ires
            End Get
        End Property

        Public ReadOnly Property TotPerdite3_IresColumn() As DataColumn
            Get
                Return Me.dcTotPerdite3_Ires
            End Get
        End Property

        Public ReadOnly Property TotPerdite4_IresColumn() As DataColumn
            Get
                Return Me.dcTotPerdite4_Ires
            End Get
        End Property

        Public ReadOnly Property TotPerdite5_IresColumn() As DataColumn
            Get
                Return Me.dcTotPerdite5_Ires
            End Get
        End Property

        Public ReadOnly Property TotPerdite6_IresColumn() As DataColumn
            Get
                Return Me.dcTotPerdite6_Ires
            End Get
        End Property

        Public ReadOnly Property TotPerdite7_IresColumn() As DataColumn
            Get
                Return Me.dcTotPerdite7_Ires
            End Get
        End Property

        ''' <summary>
        ''' N16 has Somme, Contr, Inden, Enasarco and c1. Here c1 is the only numbered column,
        ''' unlike N15 and N18.
        ''' </summary>
        Public ReadOnly Property N16SommeColumn() As DataColumn
            Get
                Return Me.dcN16Somme
            End Get
        End Property

        Public ReadOnly Property N16ContrColumn() As DataColumn
            Get
                Return Me.dcN16Contr
            End Get
        End Property

        Public ReadOnly Property N16IndenColumn() As DataColumn
            Get
                Return Me.dcN16Inden
            End Get
        End Property

        Public ReadOnly Property N16EnasarcoColumn() As DataColumn
            Get
                Return Me.dcN16Enasarco
            End Get
        End Property

        Public ReadOnly Property N16c1Column() As DataColumn
            Get
                Return Me.dcN16c1
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_027DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each Column property returns the DataColumn held in the matching dc field. Use them
        ''' wherever a column object is needed, such as the row accessors or column-based lookups.
        ''' </summary>
        Public ReadOnly Property N1NoAde_IresColumn() As DataColumn
            Get
                Return Me.dcN1NoAde_Ires
            End Get
        End Property

        Public ReadOnly Property N2NoAde_IresColumn() As DataColumn
            Get
                Return Me.dcN2NoAde_Ires
            End Get
        End Property

        Public ReadOnly Property N8DaRHColumn() As DataColumn
            Get
                Return Me.dcN8DaRH
            End Get
        End Property

        Public ReadOnly Property S41TotRitRGColumn() As DataColumn
            Get
                Return Me.dcS41TotRitRG
            End Get
        End Property

        Public ReadOnly Property S41TotRitRDColumn() As DataColumn
            Get
                Return Me.dcS41TotRitRD
            End Get
        End Property

        Public ReadOnly Property N1DaRFColumn() As DataColumn
            Get
                Return Me.dcN1DaRF
            End Get
        End Property

        Public ReadOnly Property N2DaRGColumn() As DataColumn
            Get
                Return Me.dcN2DaRG
            End Get
        End Property

        Public ReadOnly Property N5DaRDColumn() As DataColumn
            Get
                Return Me.dcN5DaRD
            End Get
        End Property

        Public ReadOnly Property N21_IresColumn() As DataColumn
            Get
                Return Me.dcN21_Ires
            End Get
        End Property

        Public ReadOnly Property RF_Z_IresColumn() As DataColumn
            Get
                Return Me.dcRF_Z_Ires
            End Get
        End Property

        Public ReadOnly Property RG_Z_IresColumn() As DataColumn
            Get
                Return Me.dcRG_Z_Ires
            End Get
        End Property

        Public ReadOnly Property RH11_Z_IresColumn() As DataColumn
            Get
                Return Me.dcRH11_Z_Ires
            End Get
        End Property

        Public ReadOnly Property N8DaRH_IresColumn() As DataColumn
            Get
                Return Me.dcN8DaRH_Ires
            End Get
        End Property

        Public ReadOnly Property CalcN13Column() As DataColumn
            Get
                Return Me.dcCalcN13
            End Get
        End Property

        Public ReadOnly Property CalcN14DiPeriodoColumn() As DataColumn
            Get
                Return Me.dcCalcN14DiPeriodo
            End Get
        End Property

        Public ReadOnly Property CalcN14PienaColumn() As DataColumn
            Get
                Return Me.dcCalcN14Piena
            End Get
        End Property

        Public ReadOnly Property CalcN14LavAutColumn() As DataColumn
            Get
                Return Me.dcCalcN14LavAut
            End Get
        End Property

        Public ReadOnly Property N19c1_2Column() As DataColumn
            Get
                Return Me.dcN19c1_2
            End Get
        End Property

        Public ReadOnly Property N19c2_2Column() As DataColumn
            Get
                Return Me.dcN19c2_2
            End Get
        End Property

        Public ReadOnly Property N19c3_2Column() As DataColumn
            Get
                Return Me.dcN19c3_2
            End Get
        End Property

        Public ReadOnly Property N19c4_2Column() As DataColumn
            Get
                Return Me.dcN19c4_2
            End Get
        End Property

        Public ReadOnly Property N19c5_2Column() As DataColumn
            Get
                Return Me.dcN19c5_2
            End Get
        End Property

        Public ReadOnly Property N19c6_2Column() As DataColumn
            Get
                Return Me.dcN19c6_2
            End Get
        End Property

        Public ReadOnly Property N20c1_2Column() As DataColumn
            Get
                Return Me.dcN20c1_2
            End Get
        End Property

        Public ReadOnly Property N20c2_2Column() As DataColumn
            Get
                Return Me.dcN20c2_2
            End Get
        End Property

        Public ReadOnly Property N20c3_2Column() As DataColumn
            Get
                Return Me.dcN20c3_2
            End Get
        End Property

        Public ReadOnly Property N20c4_2Column() As DataColumn
            Get
                Return Me.dcN20c4_2
            End Get
        End Property

        Public ReadOnly Property N20c5_2Column() As DataColumn
            Get
                Return Me.dcN20c5_2
            End Get
        End Property

        Public ReadOnly Property N20c6_2Column() As DataColumn
            Get
                Return Me.dcN20c6_2
            End Get
        End Property

        ''' <summary>
        ''' From here on, each stem ending in Tra is repeated further down with the ending Man, in
        ''' the same order.
        ''' </summary>
        Public ReadOnly Property N16SommeTraColumn() As DataColumn
            Get
                Return Me.dcN16SommeTra
            End Get
        End Property

        Public ReadOnly Property N16ContrTraColumn() As DataColumn
            Get
                Return Me.dcN16ContrTra
            End Get
        End Property

        Public ReadOnly Property N16IndenTraColumn() As DataColumn
            Get
                Return Me.dcN16IndenTra
            End Get
        End Property

        Public ReadOnly Property N16EnasarcoTraColumn() As DataColumn
            Get
                Return Me.dcN16EnasarcoTra
            End Get
        End Property

        Public ReadOnly Property N16c1TraColumn() As DataColumn
            Get
                Return Me.dcN16c1Tra
            End Get
        End Property

        Public ReadOnly Property N17MutuiAgrTraColumn() As DataColumn
            Get
                Return Me.dcN17MutuiAgrTra
            End Get
        End Property

        Public ReadOnly Property N17MutuiAgrNewTraColumn() As DataColumn
            Get
                Return Me.dcN17MutuiAgrNewTra
            End Get
        End Property

        Public ReadOnly Property N17MutuiImmTraColumn() As DataColumn
            Get
                Return Me.dcN17MutuiImmTra
            End Get
        End Property

        Public ReadOnly Property N17MutuiManTraColumn() As DataColumn
            Get
                Return Me.dcN17MutuiManTra
            End Get
        End Property

        Public ReadOnly Property N17SpeseTraColumn() As DataColumn
            Get
                Return Me.dcN17SpeseTra
            End Get
        End Property

        Public ReadOnly Property N17ErogStudioTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogStudioTra
            End Get
        End Property

        Public ReadOnly Property N17ErogSpettTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogSpettTra
            End Get
        End Property

        Public ReadOnly Property N17ErogMusicTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogMusicTra
            End Get
        End Property

        Public ReadOnly Property N17ErogSoccTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogSoccTra
            End Get
        End Property

        Public ReadOnly Property N17ErogVeneziaTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogVeneziaTra
            End Get
        End Property

        Public ReadOnly Property N17ErogCalamStraTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogCalamStraTra
            End Get
        End Property

        Public ReadOnly Property N17AltriOneriTraColumn() As DataColumn
            Get
                Return Me.dcN17AltriOneriTra
            End Get
        End Property

        Public ReadOnly Property N17c10TraColumn() As DataColumn
            Get
                Return Me.dcN17c10Tra
            End Get
        End Property

        Public ReadOnly Property N17c20TraColumn() As DataColumn
            Get
                Return Me.dcN17c20Tra
            End Get
        End Property

        Public ReadOnly Property N17c21TraColumn() As DataColumn
            Get
                Return Me.dcN17c21Tra
            End Get
        End Property

        Public ReadOnly Property N17c22TraColumn() As DataColumn
            Get
                Return Me.dcN17c22Tra
            End Get
        End Property

        Public ReadOnly Property N17c23TraColumn() As DataColumn
            Get
                Return Me.dcN17c23Tra
            End Get
        End Property

        Public ReadOnly Property N17c26TraColumn() As DataColumn
            Get
                Return Me.dcN17c26Tra
            End Get
        End Property

        Public ReadOnly Property N17ErogONLUSTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogONLUSTra
            End Get
        End Property

        Public ReadOnly Property N17ErogOVTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogOVTra
            End Get
        End Property

        Public ReadOnly Property N18c7TraColumn() As DataColumn
            Get
                Return Me.dcN18c7Tra
            End Get
        End Property

        Public ReadOnly Property N23TraColumn() As DataColumn
            Get
                Return Me.dcN23Tra
            End Get
        End Property

        Public ReadOnly Property N24TraColumn() As DataColumn
            Get
                Return Me.dcN24Tra
            End Get
        End Property

        Public ReadOnly Property N25TraColumn() As DataColumn
            Get
                Return Me.dcN25Tra
            End Get
        End Property

        Public ReadOnly Property ProvNolImbarTraColumn() As DataColumn
            Get
                Return Me.dcProvNolImbarTra
            End Get
        End Property

        ''' <summary>
        ''' These Man columns follow the same stems and order as the Tra columns above.
        ''' </summary>
        Public ReadOnly Property N16SommeManColumn() As DataColumn
            Get
                Return Me.dcN16SommeMan
            End Get
        End Property

        Public ReadOnly Property N16ContrManColumn() As DataColumn
            Get
                Return Me.dcN16ContrMan
            End Get
        End Property

        Public ReadOnly Property N16IndenManColumn() As DataColumn
            Get
                Return Me.dcN16IndenMan
            End Get
        End Property

        Public ReadOnly Property N16EnasarcoManColumn() As DataColumn
            Get
                Return Me.dcN16EnasarcoMan
            End Get
        End Property

        Public ReadOnly Property N16c1ManColumn() As DataColumn
            Get
                Return Me.dcN16c1Man
            End Get
        End Property

        Public ReadOnly Property N17MutuiAgrManColumn() As DataColumn
            Get
                Return Me.dcN17MutuiAgrMan
            End Get
        End Property

        Public ReadOnly Property N17MutuiAgrNewManColumn() As DataColumn
            Get
                Return Me.dcN17MutuiAgrNewMan
            End Get
        End Property

        Public ReadOnly Property N17MutuiImmManColumn() As DataColumn
            Get
                Return Me.dcN17MutuiImmMan
            End Get
        End Property

        Public ReadOnly Property N17MutuiManManColumn() As DataColumn
            Get
                Return Me.dcN17MutuiManMan
            End Get
        End Property

        Public ReadOnly Property N17SpeseManColumn() As DataColumn
            Get
                Return Me.dcN17SpeseMan
            End Get
        End Property

        Public ReadOnly Property N17ErogStudioManColumn() As DataColumn
            Get
                Return Me.dcN17ErogStudioMan
            End Get
        End Property

        Public ReadOnly Property N17ErogSpettManColumn() As DataColumn
            Get
                Return Me.dcN17ErogSpettMan
            End Get
        End Property

        Public ReadOnly Property N17ErogMusicManColumn() As DataColumn
            Get
                Return Me.dcN17ErogMusicMan
            End Get
        End Property

        Public ReadOnly Property N17ErogSoccManColumn() As DataColumn
            Get
                Return Me.dcN17ErogSoccMan
            End Get
        End Property

        Public ReadOnly Property N17ErogVeneziaManColumn() As DataColumn
            Get
                Return Me.dcN17ErogVeneziaMan
            End Get
        End Property

        Public ReadOnly Property N17ErogCalamStraManColumn() As DataColumn
            Get
                Return Me.dcN17ErogCalamStraMan
            End Get
        End Property

        Public ReadOnly Property N17AltriOneriManColumn() As DataColumn
            Get
                Return Me.dcN17AltriOneriMan
            End Get
        End Property

        Public ReadOnly Property N17c10ManColumn() As DataColumn
            Get
                Return Me.dcN17c10Man
            End Get
        End Property

        Public ReadOnly Property N17c20ManColumn() As DataColumn
            Get
                Return Me.dcN17c20Man
            End Get
        End Property

        Public ReadOnly Property N17c21ManColumn() As DataColumn
            Get
                Return Me.dcN17c21Man
            End Get
        End Property

        Public ReadOnly Property N17c22ManColumn() As DataColumn
            Get
                Return Me.dcN17c22Man
            End Get
        End Property

        Public ReadOnly Property N17c23ManColumn() As DataColumn
            Get
                Return Me.dcN17c23Man
            End Get
        End Property

        Public ReadOnly Property N17c26ManColumn() As DataColumn
            Get
                Return Me.dcN17c26Man
            End Get
        End Property

        Public ReadOnly Property N17ErogONLUSManColumn() As DataColumn
            Get
                Return Me.dcN17ErogONLUSMan
            End Get
        End Property

        Public ReadOnly Property N17ErogOVManColumn() As DataColumn
            Get
                Return Me.dcN17ErogOVMan
            End Get
        End Property

        Public ReadOnly Property N18c7ManColumn() As DataColumn
            Get
                Return Me.dcN18c7Man
            End Get
        End Property

        Public ReadOnly Property N23ManColumn() As DataColumn
            Get
                Return Me.dcN23Man
            End Get
        End Property

        Public ReadOnly Property N24ManColumn() As DataColumn
            Get
                Return Me.dcN24Man
            End Get
        End Property

        Public ReadOnly Property N25ManColumn() As DataColumn
            Get
                Return Me.dcN25Man
            End Get
        End Property

        Public ReadOnly Property ProvNolImbarManColumn() As DataColumn
            Get
                Return Me.dcProvNolImbarMan
            End Get
        End Property

        Public ReadOnly Property N22c1TRColumn() As DataColumn
            Get
                Return Me.dcN22c1TR
            End Get
        End Property

        Public ReadOnly Property N22c2TRColumn() As DataColumn
            Get
                Return Me.dcN22c2TR
            End Get
        End Property

        Public ReadOnly Property ProvNolImbarRFColumn() As DataColumn
            Get
                Return Me.dcProvNolImbarRF
            End Get
        End Property

        Public ReadOnly Property Perd_N14_IlliImpColumn() As DataColumn
            Get
                Return Me.dcPerd_N14_IlliImp
            End Get
        End Property

        Public ReadOnly Property PerdN14IlliImp_IresColumn() As DataColumn
            Get
                Return Me.dcPerdN14IlliImp_Ires
            End Get
        End Property

        Public ReadOnly Property CalcN14DiPeriodo_AccColumn() As DataColumn
            Get
                Return Me.dcCalcN14DiPeriodo_Acc
            End Get
        End Property

        Public ReadOnly Property CalcN14Piena_AccColumn() As DataColumn
            Get
                Return Me.dcCalcN14Piena_Acc
            End Get
        End Property

        Public ReadOnly Property CalcN14LavAut_AccColumn() As DataColumn
            Get
                Return Me.dcCalcN14LavAut_Acc
            End Get
        End Property

        Public ReadOnly Property CalcPerdRHDiCuiIll_ZColumn() As DataColumn
            Get
                Return Me.dcCalcPerdRHDiCuiIll_Z
            End Get
        End Property

        Public ReadOnly Property CalcPerdRH_ZColumn() As DataColumn
            Get
                Return Me.dcCalcPerdRH_Z
            End Get
        End Property

        Public ReadOnly Property ForzaQuadroSocNoOpColumn() As DataColumn
            Get
                Return Me.dcForzaQuadroSocNoOp
            End Get
        End Property

        Public ReadOnly Property S11_ImpegnoColumn() As DataColumn
            Get
                Return Me.dcS11_Impegno
            End Get
        End Property

        Public ReadOnly Property S11_SoggNoObblCompColumn() As DataColumn
            Get
                Return Me.dcS11_SoggNoObblComp
            End Get
        End Property

        Public ReadOnly Property S11_EsclusioneColumn() As DataColumn
            Get
                Return Me.dcS11_Esclusione
            End Get
        End Property

        Public ReadOnly Property S11_CausaDisapColumn() As DataColumn
            Get
                Return Me.dcS11_CausaDisap
            End Get
        End Property

        Public ReadOnly Property S11_SocNonOpColumn() As DataColumn
            Get
                Return Me.dcS11_SocNonOp
            End Get
        End Property

        Public ReadOnly Property S11_IrapColumn() As DataColumn
            Get
                Return Me.dcS11_Irap
            End Get
        End Property

        Public ReadOnly Property S11_IVAColumn() As DataColumn
            Get
                Return Me.dcS11_IVA
            End Get
        End Property

        Public ReadOnly Property S11_CasiParColumn() As DataColumn
            Get
                Return Me.dcS11_CasiPar
            End Get
        End Property

        ''' <summary>
        ''' AnnoPrec3_, AnnoPrec2_ and AnnoPrec_ each carry the same ten items in the same order,
        ''' starting with GG.
        ''' </summary>
        Public ReadOnly Property AnnoPrec3_GGColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_GG
            End Get
        End Property

        Public ReadOnly Property AnnoPrec3_BeniColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_Beni
            End Get
        End Property

        Public ReadOnly Property AnnoPrec3_ImmA10Column() As DataColumn
            Get
                Return Me.dcAnnoPrec3_ImmA10
            End Get
        End Property

        Public ReadOnly Property AnnoPrec3_ImmAbColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_ImmAb
            End Get
        End Property

        Public ReadOnly Property AnnoPrec3_ImmColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_Imm
            End Get
        End Property

        Public ReadOnly Property AnnoPrec3_AltreColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_Altre
            End Get
        End Property

        Public ReadOnly Property AnnoPrec3_RicaviColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_Ricavi
            End Get
        End Property

        Public ReadOnly Property AnnoPrec3_IncRimColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_IncRim
            End Get
        End Property

        Public ReadOnly Property AnnoPrec3_ProvColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_Prov
            End Get
        End Property

        Public ReadOnly Property AnnoPrec3_ComuniColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec3_Comuni
            End Get
        End Property

        Public ReadOnly Property AnnoPrec2_GGColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_GG
            End Get
        End Property

        Public ReadOnly Property AnnoPrec2_BeniColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_Beni
            End Get
        End Property

        Public ReadOnly Property AnnoPrec2_ImmA10Column() As DataColumn
            Get
                Return Me.dcAnnoPrec2_ImmA10
            End Get
        End Property

        Public ReadOnly Property AnnoPrec2_ImmAbColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_ImmAb
            End Get
        End Property

        Public ReadOnly Property AnnoPrec2_ImmColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_Imm
            End Get
        End Property

        Public ReadOnly Property AnnoPrec2_AltreColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_Altre
            End Get
        End Property

        Public ReadOnly Property AnnoPrec2_RicaviColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_Ricavi
            End Get
        End Property

        Public ReadOnly Property AnnoPrec2_IncRimColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_IncRim
            End Get
        End Property

        Public ReadOnly Property AnnoPrec2_ProvColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_Prov
            End Get
        End Property

        Public ReadOnly Property AnnoPrec2_ComuniColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec2_Comuni
            End Get
        End Property

        Public ReadOnly Property AnnoPrec_GGColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_GG
            End Get
        End Property

        Public ReadOnly Property AnnoPrec_BeniColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_Beni
            End Get
        End Property

        Public ReadOnly Property AnnoPrec_ImmA10Column() As DataColumn
            Get
                Return Me.dcAnnoPrec_ImmA10
            End Get
        End Property

        Public ReadOnly Property AnnoPrec_ImmAbColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_ImmAb
            End Get
        End Property

        Public ReadOnly Property AnnoPrec_ImmColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_Imm
            End Get
        End Property

        Public ReadOnly Property AnnoPrec_AltreColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_Altre
            End Get
        End Property

        Public ReadOnly Property AnnoPrec_RicaviColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_Ricavi
            End Get
        End Property

        Public ReadOnly Property AnnoPrec_IncRimColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_IncRim
            End Get
        End Property

        Public ReadOnly Property AnnoPrec_ProvColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_Prov
            End Get
        End Property

        Public ReadOnly Property AnnoPrec_ComuniColumn() As DataColumn
            Get
                Return Me.dcAnnoPrec_Comuni
            End Get
        End Property

        ''' <summary>
        ''' The Med_ set has the same items as the AnnoPrec sets except GG.
        ''' </summary>
        Public ReadOnly Property Med_BeniColumn() As DataColumn
            Get
                Return Me.dcMed_Beni
            End Get
        End Property

        Public ReadOnly Property Med_ImmA10Column() As DataColumn
            Get
                Return Me.dcMed_ImmA10
            End Get
        End Property

        Public ReadOnly Property Med_ImmAbColumn() As DataColumn
            Get
                Return Me.dcMed_ImmAb
            End Get
        End Property

        Public ReadOnly Property Med_ImmColumn() As DataColumn
            Get
                Return Me.dcMed_Imm
            End Get
        End Property

        Public ReadOnly Property Med_AltreColumn() As DataColumn
            Get
                Return Me.dcMed_Altre
            End Get
        End Property

        Public ReadOnly Property Med_RicaviColumn() As DataColumn
            Get
                Return Me.dcMed_Ricavi
            End Get
        End Property

        Public ReadOnly Property Med_IncRimColumn() As DataColumn
            Get
                Return Me.dcMed_IncRim
            End Get
        End Property

        Public ReadOnly Property Med_ProvColumn() As DataColumn
            Get
                Return Me.dcMed_Prov
            End Get
        End Property

        Public ReadOnly Property Med_ComuniColumn() As DataColumn
            Get
                Return Me.dcMed_Comuni
            End Get
        End Property

        Public ReadOnly Property S12_c1Column() As DataColumn
            Get
                Return Me.dcS12_c1
            End Get
        End Property

        Public ReadOnly Property S12_c4Column() As DataColumn
            Get
                Return Me.dcS12_c4
            End Get
        End Property

        Public ReadOnly Property S13_c1Column() As DataColumn
            Get
                Return Me.dcS13_c1
            End Get
        End Property

        Public ReadOnly Property S13_c4Column() As DataColumn
            Get
                Return Me.dcS13_c4
            End Get
        End Property

        Public ReadOnly Property S14_c1Column() As DataColumn
            Get
                Return Me.dcS14_c1
            End Get
        End Property

        Public ReadOnly Property S14_c4Column() As DataColumn
            Get
                Return Me.dcS14_c4
            End Get
        End Property

        Public ReadOnly Property S15_c1Column() As DataColumn
            Get
                Return Me.dcS15_c1
            End Get
        End Property

        Public ReadOnly Property S15_c4Column() As DataColumn
            Get
                Return Me.dcS15_c4
            End Get
        End Property

        Public ReadOnly Property S16_c1Column() As DataColumn
            Get
                Return Me.dcS16_c1
            End Get
        End Property

        Public ReadOnly Property S16_c4Column() As DataColumn
            Get
                Return Me.dcS16_c4
            End Get
        End Property

        Public ReadOnly Property S17_c1Column() As DataColumn
            Get
                Return Me.dcS17_c1
            End Get
        End Property

        Public ReadOnly Property S17_c4Column() As DataColumn
            Get
                Return Me.dcS17_c4
            End Get
        End Property

        Public ReadOnly Property S18_c2Column() As DataColumn
            Get
                Return Me.dcS18_c2
            End Get
        End Property

        Public ReadOnly Property S18_c3Column() As DataColumn
            Get
                Return Me.dcS18_c3
            End Get
        End Property

        Public ReadOnly Property S18_c5Column() As DataColumn
            Get
                Return Me.dcS18_c5
            End Get
        End Property

        Public ReadOnly Property CalS19_DaQuadriColumn() As DataColumn
            Get
                Return Me.dcCalS19_DaQuadri
            End Get
        End Property

        Public ReadOnly Property S19_DaQuadriColumn() As DataColumn
            Get
                Return Me.dcS19_DaQuadri
            End Get
        End Property

        Public ReadOnly Property S19_ManColumn() As DataColumn
            Get
                Return Me.dcS19_Man
            End Get
        End Property

        Public ReadOnly Property S19_c1Column() As DataColumn
            Get
                Return Me.dcS19_c1
            End Get
        End Property

        Public ReadOnly Property S19_c2Column() As DataColumn
            Get
                Return Me.dcS19_c2
            End Get
        End Property

        Public ReadOnly Property S19_c3Column() As DataColumn
            Get
                Return Me.dcS19_c3
            End Get
        End Property

        Public ReadOnly Property S19_c4Column() As DataColumn
            Get
                Return Me.dcS19_c4
            End Get
        End Property

        Public ReadOnly Property S20Column() As DataColumn
            Get
                Return Me.dcS20
            End Get
        End Property

        Public ReadOnly Property SoggOpColumn() As DataColumn
            Get
                Return Me.dcSoggOp
            End Get
        End Property

        Public ReadOnly Property N1NoAdeColumn() As DataColumn
            Get
                Return Me.dcN1NoAde
            End Get
        End Property

        Public ReadOnly Property N2NoAdeColumn() As DataColumn
            Get
                Return Me.dcN2NoAde
            End Get
        End Property

        ''' <summary>
        ''' These _Ires columns sit alongside the S18_c5, S19_c1 to S19_c4 and S20 columns of the
        ''' same stem above. Each is a separate column, not a view of the other.
        ''' </summary>
        Public ReadOnly Property S18_c5_IresColumn() As DataColumn
            Get
                Return Me.dcS18_c5_Ires
            End Get
        End Property

        Public ReadOnly Property S19_c1_IresColumn() As DataColumn
            Get
                Return Me.dcS19_c1_Ires
            End Get
        End Property

        Public ReadOnly Property S19_c2_IresColumn() As DataColumn
            Get
                Return Me.dcS19_c2_Ires
            End Get
        End Property

        Public ReadOnly Property S19_c3_IresColumn() As DataColumn
            Get
                Return Me.dcS19_c3_Ires
            End Get
        End Property

        Public ReadOnly Property S19_c4_IresColumn() As DataColumn
            Get
                Return Me.dcS19_c4_Ires
            End Get
        End Property

        Public ReadOnly Property S20_IresColumn() As DataColumn
            Get
                Return Me.dcS20_Ires
            End Get
        End Property

        Public ReadOnly Property ImpSosDedExRFColumn() As DataColumn
            Get
                Return Me.dcImpSosDedExRF
            End Get
        End Property

        Public ReadOnly Property ImpSosDedExTraColumn() As DataColumn
            Get
                Return Me.dcImpSosDedExTra
            End Get
        End Property

        Public ReadOnly Property ImpSosDedExManColumn() As DataColumn
            Get
                Return Me.dcImpSosDedExMan
            End Get
        End Property

        Public ReadOnly Property N3DaREColumn() As DataColumn
            Get
                Return Me.dcN3DaRE
            End Get
        End Property

        Public ReadOnly Property N3DaRE_IresColumn() As DataColumn
            Get
                Return Me.dcN3DaRE_Ires
            End Get
        End Property

        ''' <summary>
        ''' The N17ErogCalam columns are separate from the N17ErogCalamStra columns. Both have a Tra
        ''' and a Man form.
        ''' </summary>
        Public ReadOnly Property N17ErogCalamColumn() As DataColumn
            Get
                Return Me.dcN17ErogCalam
            End Get
        End Property

        Public ReadOnly Property N17ErogCalamTraColumn() As DataColumn
            Get
                Return Me.dcN17ErogCalamTra
            End Get
        End Property

        Public ReadOnly Property N17ErogCalamManColumn() As DataColumn
            Get
                Return Me.dcN17ErogCalamMan
            End Get
        End Property

        Public ReadOnly Property NumRighiS45Column() As DataColumn
            Get
                Return Me.dcNumRighiS45
            End Get
        End Property

        Public ReadOnly Property CI_RedEColumn() As DataColumn
            Get
                Return Me.dcCI_RedE
            End Get
        End Property

        Public ReadOnly Property CI_RedFColumn() As DataColumn
            Get
                Return Me.dcCI_RedF
            End Get
        End Property

        Public ReadOnly Property CI_RedGColumn() As DataColumn
            Get
                Return Me.dcCI_RedG
            End Get
        End Property

        Public ReadOnly Property CI_RedDColumn() As DataColumn
            Get
                Return Me.dcCI_RedD
            End Get
        End Property

        Public ReadOnly Property ReddImmEsIVIEColumn() As DataColumn
            Get
                Return Me.dcReddImmEsIVIE
            End Get
        End Property

        Public ReadOnly Property S124DetrTotStartUpc3Column() As DataColumn
            Get
                Return Me.dcS124DetrTotStartUpc3
            End Get
        End Property

        Public ReadOnly Property S124DetrTotPMc4Column() As DataColumn
            Get
                Return Me.dcS124DetrTotPMc4
            End Get
        End Property

        Public ReadOnly Property ImpDaPDSColumn() As DataColumn
            Get
                Return Me.dcImpDaPDS
            End Get
        End Property

        Public ReadOnly Property NumRighiS45c15Column() As DataColumn
            Get
                Return Me.dcNumRighiS45c15
            End Get
        End Property

        Public ReadOnly Property S45RecACEInn_TotColumn() As DataColumn
            Get
                Return Me.dcS45RecACEInn_Tot
            End Get
        End Property

        Public ReadOnly Property N26DiCui30TraColumn() As DataColumn
            Get
                Return Me.dcN26DiCui30Tra
            End Get
        End Property

        Public ReadOnly Property N26DiCui60TraColumn() As DataColumn
            Get
                Return Me.dcN26DiCui60Tra
            End Get
        End Property

        Public ReadOnly Property ReddImmEsSeqColumn() As DataColumn
            Get
                Return Me.dcReddImmEsSeq
            End Get
        End Property

        ''' <summary>
        ''' This is the third key value FindByKey matches on, after ChiavePadre and ChiaveCustom.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' This counts every row in the collection, including rows marked Deleted whose change has
        ''' not yet been accepted. It can therefore be higher than the number of live rows. Detached
        ''' rows made by New_750_027Row are not counted until they are added.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast holds because NewRowFromBuilder only ever builds _750_027Row. An index outside
        ''' 0 to Count - 1 throws instead of returning Nothing.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_027Row
            Get
                Return CType(Me.Rows(index), _750_027Row)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            ' MyBase.Clone copies only the schema into a new instance of this type, without any
            ' rows. InitVars then runs on that new instance before it is returned, so no copy
            ' reaches a caller without it.
            Dim cln As _750_027DataTable = CType(MyBase.Clone, _750_027DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The row comes back detached. It has the table's schema and column defaults, but Count,
        ''' the enumerator and FindByKey do not see it until it is passed to Add_750_027Row.
        ''' </summary>
        Public Function New_750_027Row() As _750_027Row
            Return CType(Me.NewRow, _750_027Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once instead of marking it Deleted. A
        ''' later adapter update therefore has no change to send for it. Call the row's Delete when
        ''' the removal has to reach the database.
        ''' </summary>
        Public Sub Remove_750_027Row(ByVal row As _750_027Row)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding enforces the table's constraints. A row that repeats the ChiavePadre,
        ''' ChiaveCustom and Sys_NumArc of a row already present is refused with an exception. So is
        ''' a row that already belongs to a table.
        ''' </summary>
        Public Sub Add_750_027Row(ByVal row As _750_027Row)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' This walks the same collection as Item and Count, so every element is a _750_027Row.
        ''' Adding or removing rows inside a For Each over the table ends the loop with an
        ''' exception. Collect the rows first and change the collection afterwards.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Every row that NewRow or a load creates is built here. That is what lets Item,
        ''' New_750_027Row and FindByKey cast to _750_027Row without a check.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_027Row(builder)
        End Function

        ''' <summary>
        ''' DataTable uses this type when it builds arrays of rows, for example the result of
        ''' Select, so those arrays also hold _750_027Row.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_027Row)
        End Function

        ''' <summary>
        ''' Rows.Find looks the row up by the table's primary key, so the three values must come in
        ''' the key's column order: ChiavePadre, then ChiaveCustom, then Sys_NumArc. It returns
        ''' Nothing when no row matches. It throws if the table has no primary key or if the key
        ''' does not have exactly three columns. A row from New_750_027Row is found only after
        ''' Add_750_027Row, and a row taken out with Remove_750_027Row is not found again.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_027Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_027Row)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This is Friend because rows are built by the table through NewRowFromBuilder, never by
        ''' callers with New. A row keeps the same table for bridator whole life, so the typed table is
        ''' cached once here and the accessors below do not cast on every call.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_027 = CType(Me.Table, _750_027DataTable)
        End Sub

        ''' <summary>
        ''' Each accessor reads the value through Me(column) and hands it, with the column name, to
        ''' the base-class GetFieldString or SetField. New accessors should follow the same pattern
        ''' so those helpers always receive the column name.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(Me(dt750_027.FLAGColumn), dt750_027.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_027.FLAGColumn), value, dt750_027.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(Me(dt750_027.DatVarColumn), dt750_027.DatVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_027.DatVarColumn), value, dt750_027.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(dt750_027.OraVarColumn), dt750_027.OraVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_027.OraVarColumn), value, dt750_027.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(dt750_027.FlagEditColumn), dt750_027.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_027.FlagEditColumn), value, dt750_027.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the first of the three values FindByKey matches on. After ChiavePadre changes,
        ''' the row is found only by the new value.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return Me.GetFieldString(Me(dt750_027.ChiavePadreColumn), dt750_027.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_027.ChiavePadreColumn), value, dt750_027.ChiavePadreColumn.ColumnName)
            End Set
        End Property

    End Class
End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase


    Partial Public Class _750_027Row
        Inherits DataRowBase

        Public Property ChiaveCustom() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_027.ChiaveCustomColumn), Me.dt750_027.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_027.ChiaveCustomColumn), value, Me.dt750_027.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Riporto della Rettifica da determinarsi, se positiva (ATTENZIONE ad ausilio per IRES).
        ''' </summary>
        Public Property Calc_N() As Int16
            Get
                ' The 0 to 2 check is done only in the setter. This getter returns whatever the
                ' column holds, including values written straight to the underlying DataRow.
                Return CType(GetFieldShort(Me.Item(Me.dt750_027.Calc_NColumn), Me.dt750_027.Calc_NColumn.ColumnName), Int16)
            End Get
            Set(ByVal value As Int16)
                ' The value is checked as text against "0|1|2". The bars mean no number with two
                ' or more digits can match, so only 0, 1 and 2 get through. For example, 12
                ' becomes "12", which is not part of that text, and -1 becomes "-1", which is not
                ' either. The message names the combo bound to this column, so the combo's items
                ' and this list have to change together.
                If Not "0|1|2".Contains(value.ToString) Then
                    ' A rejected value is reported with a modal message box, not an exception. Any
                    ' caller of this setter therefore needs an interactive session where the box
                    ' can be shown and dismissed.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_N della tabella 750_027", value.ToString))
                    ' Leaving here skips SetField, so the row keeps bridator previous value. The caller
                    ' gets no exception and no return flag. Code that must know whether the write
                    ' took effect has to read Calc_N again afterwards.
                    Exit Property
                End If
                SetField(Me.Item(Me.dt750_027.Calc_NColumn), value, Me.dt750_027.Calc_NColumn.ColumnName)
            End Set
        End Property
        Public Property ForzaQuadro() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_027.ForzaQuadroColumn), Me.dt750_027.ForzaQuadroColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_027.ForzaQuadroColumn), value, Me.dt750_027.ForzaQuadroColumn.ColumnName)
            End Set
        End Property
        Public Property N1DaRJ() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1DaRJColumn), Me.dt750_027.N1DaRJColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                ' Apart from the Calc_N setter, which checks for 0, 1 or 2, none of the setters
                ' shown here checks range or sign before calling SetField. Any limit on these
                ' amounts has to be applied by the caller.
                SetField(Me.Item(Me.dt750_027.N1DaRJColumn), value, Me.dt750_027.N1DaRJColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is the read-only twin of N1DaRJ. The plain getter is the same read with bolNegative
        ''' set to False, and this overload only passes the caller's flag on to GetFieldlong. The
        ''' same pair pattern is used for every Int64 field below. Writes always go through the
        ''' parameterless property, since the flagged overloads have no setter.
        ''' </summary>
        Public ReadOnly Property N1DaRJ(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1DaRJColumn), Me.dt750_027.N1DaRJColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This is kept in bridator own column alongside N1DaRJ. Writing one of the two never changes
        ''' the other, so code that fills both has to set each one.
        ''' </summary>
        Public Property N1DaRJ_Ires() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1DaRJ_IresColumn), Me.dt750_027.N1DaRJ_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N1DaRJ_IresColumn), value, Me.dt750_027.N1DaRJ_IresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N1DaRJ_Ires(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1DaRJ_IresColumn), Me.dt750_027.N1DaRJ_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The Perd fields are held as text and read with GetFieldString. The amount fields next to
        ''' them are Int64 and read with GetFieldlong.
        ''' </summary>
        Public Property N1Perd() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_027.N1PerdColumn), Me.dt750_027.N1PerdColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_027.N1PerdColumn), value, Me.dt750_027.N1PerdColumn.ColumnName)
            End Set
        End Property
        Public Property N1ReddPerd() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1ReddPerdColumn), Me.dt750_027.N1ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N1ReddPerdColumn), value, Me.dt750_027.N1ReddPerdColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N1ReddPerd(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1ReddPerdColumn), Me.dt750_027.N1ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N1RitAcc() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1RitAccColumn), Me.dt750_027.N1RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N1RitAccColumn), value, Me.dt750_027.N1RitAccColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N1RitAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1RitAccColumn), Me.dt750_027.N1RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N1ImpEst() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1ImpEstColumn), Me.dt750_027.N1ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N1ImpEstColumn), value, Me.dt750_027.N1ImpEstColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N1ImpEst(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1ImpEstColumn), Me.dt750_027.N1ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N1Altri() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1AltriColumn), Me.dt750_027.N1AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N1AltriColumn), value, Me.dt750_027.N1AltriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N1Altri(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N1AltriColumn), Me.dt750_027.N1AltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N2ReddPerd() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N2ReddPerdColumn), Me.dt750_027.N2ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N2ReddPerdColumn), value, Me.dt750_027.N2ReddPerdColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N2ReddPerd(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N2ReddPerdColumn), Me.dt750_027.N2ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N2RitAcc() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N2RitAccColumn), Me.dt750_027.N2RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N2RitAccColumn), value, Me.dt750_027.N2RitAccColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N2RitAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N2RitAccColumn), Me.dt750_027.N2RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N2ImpEst() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N2ImpEstColumn), Me.dt750_027.N2ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N2ImpEstColumn), value, Me.dt750_027.N2ImpEstColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N2ImpEst(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N2ImpEstColumn), Me.dt750_027.N2ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N2Altri() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N2AltriColumn), Me.dt750_027.N2AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N2AltriColumn), value, Me.dt750_027.N2AltriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N2Altri(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N2AltriColumn), Me.dt750_027.N2AltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N2Perd() As String
            Get
                Return GetFieldString(Me.Item(Me.dt750_027.N2PerdColumn), Me.dt750_027.N2PerdColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me.Item(Me.dt750_027.N2PerdColumn), value, Me.dt750_027.N2PerdColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The third group has only ReddPerd, RitAcc and ImpEst, with no Altri or Perd field. Code
        ''' that loops over the groups cannot assume the same set of properties in each one.
        ''' </summary>
        Public Property N3ReddPerd() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N3ReddPerdColumn), Me.dt750_027.N3ReddPerdColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N3ReddPerdColumn), value, Me.dt750_027.N3ReddPerdColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N3ReddPerd(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N3ReddPerdColumn), Me.dt750_027.N3ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N3RitAcc() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N3RitAccColumn), Me.dt750_027.N3RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N3RitAccColumn), value, Me.dt750_027.N3RitAccColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N3RitAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N3RitAccColumn), Me.dt750_027.N3RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N3ImpEst() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N3ImpEstColumn), Me.dt750_027.N3ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N3ImpEstColumn), value, Me.dt750_027.N3ImpEstColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N3ImpEst(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N3ImpEstColumn), Me.dt750_027.N3ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The four land fields are plain Int64 pairs with no group number. The Bis columns are
        ''' separate from TerDom and TerAgr, and writing one never changes bridator partner.
        ''' </summary>
        Public Property TerDom() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TerDomColumn), Me.dt750_027.TerDomColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.TerDomColumn), value, Me.dt750_027.TerDomColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TerDom(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TerDomColumn), Me.dt750_027.TerDomColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TerDomBis() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TerDomBisColumn), Me.dt750_027.TerDomBisColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.TerDomBisColumn), value, Me.dt750_027.TerDomBisColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TerDomBis(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TerDomBisColumn), Me.dt750_027.TerDomBisColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TerAgr() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TerAgrColumn), Me.dt750_027.TerAgrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.TerAgrColumn), value, Me.dt750_027.TerAgrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TerAgr(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TerAgrColumn), Me.dt750_027.TerAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TerAgrBis() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TerAgrBisColumn), Me.dt750_027.TerAgrBisColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.TerAgrBisColumn), value, Me.dt750_027.TerAgrBisColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TerAgrBis(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TerAgrBisColumn), Me.dt750_027.TerAgrBisColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The fourth group has only RitAcc and Altri. It has no ReddPerd, ImpEst or Perd field.
        ''' </summary>
        Public Property N4RitAcc() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N4RitAccColumn), Me.dt750_027.N4RitAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N4RitAccColumn), value, Me.dt750_027.N4RitAccColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N4RitAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N4RitAccColumn), Me.dt750_027.N4RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N4Altri() As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N4AltriColumn), Me.dt750_027.N4AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Me.Item(Me.dt750_027.N4AltriColumn), value, Me.dt750_027.N4AltriColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N4Altri(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N4AltriColumn), Me.dt750_027.N4AltriColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class


End Class

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Every amount below follows the same pattern. A parameterless property reads and writes
        ''' the column, and a read-only overload taking bolNegative reads the same column.
        ''' </summary>
        Public Property AltriCre_Altro() As Long
            Get
                ' The parameterless getter always passes False, so a sign-handled read of this
                ' field is only available through AltriCre_Altro(True).
                Return Me.GetFieldlong(Me(dt750_027.AltriCre_AltroColumn), dt750_027.AltriCre_AltroColumn.ColumnName, False)
            End Get
            Set(value As Long)
                ' The setter takes no sign flag, so whatever handling bolNegative applies on read
                ' has no counterpart on write.
                Me.SetField(Of Long)(Me(dt750_027.AltriCre_AltroColumn), value, dt750_027.AltriCre_AltroColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This overload is read-only. The only difference from the plain getter is the flag
        ''' forwarded to GetFieldlong. A value read here can only be written back through the
        ''' parameterless property.
        ''' </summary>
        Public ReadOnly Property AltriCre_Altro(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.AltriCre_AltroColumn), dt750_027.AltriCre_AltroColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltriCre_Tot() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.AltriCre_TotColumn), dt750_027.AltriCre_TotColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.AltriCre_TotColumn), value, dt750_027.AltriCre_TotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltriCre_Tot(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.AltriCre_TotColumn), dt750_027.AltriCre_TotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Riten70() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Riten70Column), dt750_027.Riten70Column.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.Riten70Column), value, dt750_027.Riten70Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Riten70(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Riten70Column), dt750_027.Riten70Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreImpAreeSva() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.CreImpAreeSvaColumn), dt750_027.CreImpAreeSvaColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.CreImpAreeSvaColumn), value, dt750_027.CreImpAreeSvaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreImpAreeSva(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.CreImpAreeSvaColumn), dt750_027.CreImpAreeSvaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RappAgenzia() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RappAgenziaColumn), dt750_027.RappAgenziaColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.RappAgenziaColumn), value, dt750_027.RappAgenziaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RappAgenzia(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RappAgenziaColumn), dt750_027.RappAgenziaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RappAgenziaRit() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RappAgenziaRitColumn), dt750_027.RappAgenziaRitColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.RappAgenziaRitColumn), value, dt750_027.RappAgenziaRitColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RappAgenziaRit(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RappAgenziaRitColumn), dt750_027.RappAgenziaRitColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddRic() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddRicColumn), dt750_027.ReddRicColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.ReddRicColumn), value, dt750_027.ReddRicColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddRic(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddRicColumn), dt750_027.ReddRicColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSosDedEx() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ImpSosDedExColumn), dt750_027.ImpSosDedExColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.ImpSosDedExColumn), value, dt750_027.ImpSosDedExColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSosDedEx(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ImpSosDedExColumn), dt750_027.ImpSosDedExColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RitAccColumn), dt750_027.RitAccColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.RitAccColumn), value, dt750_027.RitAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RitAcc(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.RitAccColumn), dt750_027.RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotReddEsZFU() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.TotReddEsZFUColumn), dt750_027.TotReddEsZFUColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.TotReddEsZFUColumn), value, dt750_027.TotReddEsZFUColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotReddEsZFU(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.TotReddEsZFUColumn), dt750_027.TotReddEsZFUColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotReddZES() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.TotReddZESColumn), dt750_027.TotReddZESColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.TotReddZESColumn), value, dt750_027.TotReddZESColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotReddZES(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.TotReddZESColumn), dt750_027.TotReddZESColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ProvNolImbar() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ProvNolImbarColumn), dt750_027.ProvNolImbarColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.ProvNolImbarColumn), value, dt750_027.ProvNolImbarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ProvNolImbar(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ProvNolImbarColumn), dt750_027.ProvNolImbarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property UtiliSocSem() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.UtiliSocSemColumn), dt750_027.UtiliSocSemColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.UtiliSocSemColumn), value, dt750_027.UtiliSocSemColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property UtiliSocSem(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.UtiliSocSemColumn), dt750_027.UtiliSocSemColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property UtiliSocSemDiCuiDed() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.UtiliSocSemDiCuiDedColumn), dt750_027.UtiliSocSemDiCuiDedColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.UtiliSocSemDiCuiDedColumn), value, dt750_027.UtiliSocSemDiCuiDedColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property UtiliSocSemDiCuiDed(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.UtiliSocSemDiCuiDedColumn), dt750_027.UtiliSocSemDiCuiDedColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddDom() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddDomColumn), dt750_027.ReddDomColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.ReddDomColumn), value, dt750_027.ReddDomColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddDom(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddDomColumn), dt750_027.ReddDomColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddAgr() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddAgrColumn), dt750_027.ReddAgrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.ReddAgrColumn), value, dt750_027.ReddAgrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddAgr(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddAgrColumn), dt750_027.ReddAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property MaggReddDom() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.MaggReddDomColumn), dt750_027.MaggReddDomColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.MaggReddDomColumn), value, dt750_027.MaggReddDomColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property MaggReddDom(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.MaggReddDomColumn), dt750_027.MaggReddDomColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property MaggReddAgr() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.MaggReddAgrColumn), dt750_027.MaggReddAgrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.MaggReddAgrColumn), value, dt750_027.MaggReddAgrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property MaggReddAgr(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.MaggReddAgrColumn), dt750_027.MaggReddAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CapitSoc() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.CapitSocColumn), dt750_027.CapitSocColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.CapitSocColumn), value, dt750_027.CapitSocColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CapitSoc(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.CapitSocColumn), dt750_027.CapitSocColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' CalcPerd is the one flag field in this section. It is read with GetFieldShort, which
        ''' takes no sign flag, so unlike the amounts it has no bolNegative overload.
        ''' </summary>
        Public Property CalcPerd() As Short
            Get
                Return Me.GetFieldShort(Me(dt750_027.CalcPerdColumn), dt750_027.CalcPerdColumn.ColumnName)
            End Get
            Set(value As Short)
                ' The check is a substring search in the text "0|1", not a lookup in a list. A
                ' Short's ToString gives only digits and an optional minus sign, so the only
                ' strings it can find are "0" and "1", and 2, 10 and -1 all fail. If another code
                ' is ever added by extending the text, every substring of that code is admitted as
                ' well. For example, "0|1|12" would also accept 2.
                If ("0|1".Contains(value.ToString) = False) Then
                    ' A rejected value only shows a message box. The column keeps bridator previous
                    ' value and no exception reaches the caller, so code that sets CalcPerd cannot
                    ' tell the write was refused except by reading the property back. MsgBox is
                    ' modal, so the set call does not return until the user closes the dialog.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CalcPerd della tabella 750_027", value.ToString))
                Else
                    ' This branch is the only place CalcPerd is written, so 0 and 1 are the only
                    ' values this setter ever stores.
                    Me.SetField(Of Short)(Me(dt750_027.CalcPerdColumn), value, dt750_027.CalcPerdColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property ReddPerdOrd() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddPerdOrdColumn), dt750_027.ReddPerdOrdColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.ReddPerdOrdColumn), value, dt750_027.ReddPerdOrdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddPerdOrd(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddPerdOrdColumn), dt750_027.ReddPerdOrdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddPerdSempl() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddPerdSemplColumn), dt750_027.ReddPerdSemplColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.ReddPerdSemplColumn), value, dt750_027.ReddPerdSemplColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddPerdSempl(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.ReddPerdSemplColumn), dt750_027.ReddPerdSemplColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' LavAut is the last amount in the section and the only one with no bolNegative overload,
        ''' so bridator getter always reads with the flag set to False.
        ''' </summary>
        Public Overloads Property LavAut() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.LavAutColumn), dt750_027.LavAutColumn.ColumnName, False)
            End Get
            Set(value As Long)
                Me.SetField(Of Long)(Me(dt750_027.LavAutColumn), value, dt750_027.LavAutColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Only the read-only form with an explicit bolNegative flag is declared for LavAut here.
        ''' Callers must pass the flag.
        ''' </summary>
        Public Overloads ReadOnly Property LavAut(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.LavAutColumn), Me.dt750_027.LavAutColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The parameterless getter is exactly the bolNegative overload called with False. Both
        ''' read the same column, so a value stored through this setter comes back unchanged from
        ''' Allev(False).
        ''' </summary>
        Public Overloads Property Allev() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AllevColumn), Me.dt750_027.AllevColumn.ColumnName, False)
            End Get
            Set
                ' The value is stored as given, sign included. The bolNegative flag exists only on
                ' the read side.
                Me.SetField(Me(Me.dt750_027.AllevColumn), value, Me.dt750_027.AllevColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only because the flag only changes how the stored value is returned. There is no
        ''' way to store a value through this overload.
        ''' </summary>
        Public Overloads ReadOnly Property Allev(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AllevColumn), Me.dt750_027.AllevColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property PartImpresa() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PartImpresaColumn), Me.dt750_027.PartImpresaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.PartImpresaColumn), value, Me.dt750_027.PartImpresaColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PartImpresa(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PartImpresaColumn), Me.dt750_027.PartImpresaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property PartAssPro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PartAssProColumn), Me.dt750_027.PartAssProColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.PartAssProColumn), value, Me.dt750_027.PartAssProColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PartAssPro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PartAssProColumn), Me.dt750_027.PartAssProColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property PartSocSempl() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PartSocSemplColumn), Me.dt750_027.PartSocSemplColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.PartSocSemplColumn), value, Me.dt750_027.PartSocSemplColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PartSocSempl(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PartSocSemplColumn), Me.dt750_027.PartSocSemplColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property TotaleRid() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.TotaleRidColumn), Me.dt750_027.TotaleRidColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.TotaleRidColumn), value, Me.dt750_027.TotaleRidColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property TotaleRid(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.TotaleRidColumn), Me.dt750_027.TotaleRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This is the only column in the row with a value check. All the Long properties accept
        ''' any value.
        ''' </summary>
        Public Property Calc_Perd() As Short
            Get
                ' This getter has no bolNegative overload, unlike the Long columns.
                Return Me.GetFieldShort(Me(Me.dt750_027.Calc_PerdColumn), Me.dt750_027.Calc_PerdColumn.ColumnName)
            End Get
            Set
                ' The substring test accepts exactly 0, 1 and 2. Any other Short either is a
                ' different single digit or prints as two or more characters ("12", "-1", "10"),
                ' and none of those appear in "0|1|2". For example, 1 gives "1", which is found,
                ' and 12 gives "12", which is not.
                If ("0|1|2".Contains(value.ToString) = False) Then
                    ' A rejected value shows a modal message naming the value, column and table.
                    ' No exception is raised, so a caller cannot tell the write was refused except
                    ' by reading the property back.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Perd della tabella 750_027", value.ToString))
                    ' Leaving here skips SetField, so the column keeps bridator previous value.
                    Exit Property
                End If
                ' This line is reached only for 0, 1 or 2.
                Me.SetField(Me(Me.dt750_027.Calc_PerdColumn), value, Me.dt750_027.Calc_PerdColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other Long setters, this accepts any value, including negatives and zero,
        ''' without a check.
        ''' </summary>
        Public Overloads Property Perd_RedditiD() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiDColumn), Me.dt750_027.Perd_RedditiDColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RedditiDColumn), value, Me.dt750_027.Perd_RedditiDColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This returns the same column as Perd_RedditiD(); the two differ only when bolNegative is
        ''' True.
        ''' </summary>
        Public Overloads ReadOnly Property Perd_RedditiD(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiDColumn), Me.dt750_027.Perd_RedditiDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_RedditiH() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiHColumn), Me.dt750_027.Perd_RedditiHColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RedditiHColumn), value, Me.dt750_027.Perd_RedditiHColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_RedditiH(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiHColumn), Me.dt750_027.Perd_RedditiHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_RedditiJ() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiJColumn), Me.dt750_027.Perd_RedditiJColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RedditiJColumn), value, Me.dt750_027.Perd_RedditiJColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_RedditiJ(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiJColumn), Me.dt750_027.Perd_RedditiJColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_RedditiF() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiFColumn), Me.dt750_027.Perd_RedditiFColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RedditiFColumn), value, Me.dt750_027.Perd_RedditiFColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_RedditiF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiFColumn), Me.dt750_027.Perd_RedditiFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_RedditiG() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiGColumn), Me.dt750_027.Perd_RedditiGColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RedditiGColumn), value, Me.dt750_027.Perd_RedditiGColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_RedditiG(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RedditiGColumn), Me.dt750_027.Perd_RedditiGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The Perd_ZFU_F/G/H and Perd_NoLimitF/G/H pairs follow the same rule: the parameterless
        ''' getter equals the bolNegative overload called with False.
        ''' </summary>
        Public Overloads Property Perd_ZFU_F() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_ZFU_FColumn), Me.dt750_027.Perd_ZFU_FColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_ZFU_FColumn), value, Me.dt750_027.Perd_ZFU_FColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_ZFU_F(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_ZFU_FColumn), Me.dt750_027.Perd_ZFU_FColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_ZFU_G() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_ZFU_GColumn), Me.dt750_027.Perd_ZFU_GColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_ZFU_GColumn), value, Me.dt750_027.Perd_ZFU_GColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_ZFU_G(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_ZFU_GColumn), Me.dt750_027.Perd_ZFU_GColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_ZFU_H() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_ZFU_HColumn), Me.dt750_027.Perd_ZFU_HColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_ZFU_HColumn), value, Me.dt750_027.Perd_ZFU_HColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_ZFU_H(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_ZFU_HColumn), Me.dt750_027.Perd_ZFU_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_NoLimitF() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitFColumn), Me.dt750_027.Perd_NoLimitFColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_NoLimitFColumn), value, Me.dt750_027.Perd_NoLimitFColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_NoLimitF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitFColumn), Me.dt750_027.Perd_NoLimitFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_NoLimitG() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitGColumn), Me.dt750_027.Perd_NoLimitGColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_NoLimitGColumn), value, Me.dt750_027.Perd_NoLimitGColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_NoLimitG(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitGColumn), Me.dt750_027.Perd_NoLimitGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Perd_NoLimitH() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitHColumn), Me.dt750_027.Perd_NoLimitHColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_NoLimitHColumn), value, Me.dt750_027.Perd_NoLimitHColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_NoLimitH(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_NoLimitHColumn), Me.dt750_027.Perd_NoLimitHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The Lim/Piena columns are separate fields. Writing one never updates the other.
        ''' </summary>
        Public Overloads Property PerdPrecLim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdPrecLimColumn), Me.dt750_027.PerdPrecLimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.PerdPrecLimColumn), value, Me.dt750_027.PerdPrecLimColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PerdPrecLim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdPrecLimColumn), Me.dt750_027.PerdPrecLimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property PerdPrecPiena() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdPrecPienaColumn), Me.dt750_027.PerdPrecPienaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.PerdPrecPienaColumn), value, Me.dt750_027.PerdPrecPienaColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PerdPrecPiena(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdPrecPienaColumn), Me.dt750_027.PerdPrecPienaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property PerdQuaRVLim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdQuaRVLimColumn), Me.dt750_027.PerdQuaRVLimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.PerdQuaRVLimColumn), value, Me.dt750_027.PerdQuaRVLimColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PerdQuaRVLim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdQuaRVLimColumn), Me.dt750_027.PerdQuaRVLimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property PerdQuaRVPiena() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdQuaRVPienaColumn), Me.dt750_027.PerdQuaRVPienaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.PerdQuaRVPienaColumn), value, Me.dt750_027.PerdQuaRVPienaColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property PerdQuaRVPiena(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdQuaRVPienaColumn), Me.dt750_027.PerdQuaRVPienaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This follows the same read/write and read-only pattern as the other Long columns. Bridator
        ''' value is stored as given.
        ''' </summary>
        Public Overloads Property Perd_RH_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_ProvColumn), Me.dt750_027.Perd_RH_ProvColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RH_ProvColumn), value, Me.dt750_027.Perd_RH_ProvColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Perd_RH_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_ProvColumn), Me.dt750_027.Perd_RH_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase


    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_027Row
        Inherits DataRowBase

        ''' <summary>
        ''' Unlike the figures below, this one is exposed here only in the flag-taking read form, so
        ''' callers state the sign choice on every read.
        ''' </summary>
        Public ReadOnly Property Perd_RS134c7_Res(ByVal bolNegative As Boolean) As Int64
            Get
                ' Indexing the row by the DataColumn object ties the read to the table's column
                ' instance rather than to bridator name string. The name is passed to GetFieldLong
                ' separately.
                Return GetFieldLong(Me(dt750_027.Perd_RS134c7_ResColumn), dt750_027.Perd_RS134c7_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each loss figure follows the same pattern: a read-write property with no argument and a
        ''' read-only overload taking bolNegative. VB picks between them by argument count, so
        ''' Perd_Lim_Prov and Perd_Lim_Prov(True) are different members.
        ''' </summary>
        Public Property Perd_Lim_Prov() As Int64
            Get
                ' The literal False fixes the sign choice, so this getter returns the same as
                ' Perd_Lim_Prov(False).
                Return GetFieldLong(Me(dt750_027.Perd_Lim_ProvColumn), dt750_027.Perd_Lim_ProvColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                ' The setter takes no sign flag, so whatever sign the caller supplies is what
                ' reaches SetField. A value read with bolNegative True is written back with that
                ' sign unless the caller reverses it.
                SetField(Me(dt750_027.Perd_Lim_ProvColumn), Value, dt750_027.Perd_Lim_ProvColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' bolNegative is passed straight through to GetFieldLong, which decides whether the figure
        ''' comes back negative. This overload has no setter, so writes go through the parameterless
        ''' form.
        ''' </summary>
        Public ReadOnly Property Perd_Lim_Prov(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_ProvColumn), dt750_027.Perd_Lim_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Perd_Lim_J, _F, _G, _D, _H and _Res repeat the Perd_Lim_Prov pattern against their own
        ''' columns. Both members of each pair must name the same column, since only the repeated
        ''' code ties them together.
        ''' </summary>
        Public Property Perd_Lim_J() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_JColumn), dt750_027.Perd_Lim_JColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Lim_JColumn), Value, dt750_027.Perd_Lim_JColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Lim_J(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_JColumn), dt750_027.Perd_Lim_JColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Lim_F() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_FColumn), dt750_027.Perd_Lim_FColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Lim_FColumn), Value, dt750_027.Perd_Lim_FColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Lim_F(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_FColumn), dt750_027.Perd_Lim_FColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Lim_G() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_GColumn), dt750_027.Perd_Lim_GColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Lim_GColumn), Value, dt750_027.Perd_Lim_GColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Lim_G(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_GColumn), dt750_027.Perd_Lim_GColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Lim_D() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_DColumn), dt750_027.Perd_Lim_DColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Lim_DColumn), Value, dt750_027.Perd_Lim_DColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Lim_D(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_DColumn), dt750_027.Perd_Lim_DColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Lim_H() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_HColumn), dt750_027.Perd_Lim_HColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Lim_HColumn), Value, dt750_027.Perd_Lim_HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Lim_H(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_HColumn), dt750_027.Perd_Lim_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Lim_Res() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_ResColumn), dt750_027.Perd_Lim_ResColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Lim_ResColumn), Value, dt750_027.Perd_Lim_ResColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Lim_Res(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Lim_ResColumn), dt750_027.Perd_Lim_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The Perd_Piena group mirrors Perd_Lim with the same seven suffixes (Prov, J, F, G, D, H,
        ''' Res) and the same getter, setter and overload pattern.
        ''' </summary>
        Public Property Perd_Piena_Prov() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_ProvColumn), dt750_027.Perd_Piena_ProvColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Piena_ProvColumn), Value, dt750_027.Perd_Piena_ProvColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Piena_Prov(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_ProvColumn), dt750_027.Perd_Piena_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Piena_J() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_JColumn), dt750_027.Perd_Piena_JColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Piena_JColumn), Value, dt750_027.Perd_Piena_JColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Piena_J(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_JColumn), dt750_027.Perd_Piena_JColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Piena_F() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_FColumn), dt750_027.Perd_Piena_FColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Piena_FColumn), Value, dt750_027.Perd_Piena_FColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Piena_F(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_FColumn), dt750_027.Perd_Piena_FColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Piena_G() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_GColumn), dt750_027.Perd_Piena_GColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Piena_GColumn), Value, dt750_027.Perd_Piena_GColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Piena_G(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_GColumn), dt750_027.Perd_Piena_GColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Piena_D() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_DColumn), dt750_027.Perd_Piena_DColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Piena_DColumn), Value, dt750_027.Perd_Piena_DColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Piena_D(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_DColumn), dt750_027.Perd_Piena_DColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Piena_H() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_HColumn), dt750_027.Perd_Piena_HColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Piena_HColumn), Value, dt750_027.Perd_Piena_HColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Piena_H(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_HColumn), dt750_027.Perd_Piena_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Perd_Piena_Res() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_ResColumn), dt750_027.Perd_Piena_ResColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.Perd_Piena_ResColumn), Value, dt750_027.Perd_Piena_ResColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Perd_Piena_Res(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.Perd_Piena_ResColumn), dt750_027.Perd_Piena_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' TotPerdite1 to TotPerdite7 are plain columns. These accessors read and write them
        ''' directly and add up no other figure, so a total matches bridator parts only if whatever sets
        ''' the parts also sets the total.
        ''' </summary>
        Public Property TotPerdite1() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite1Column), dt750_027.TotPerdite1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.TotPerdite1Column), Value, dt750_027.TotPerdite1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotPerdite1(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite1Column), dt750_027.TotPerdite1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotPerdite2() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite2Column), dt750_027.TotPerdite2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.TotPerdite2Column), Value, dt750_027.TotPerdite2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotPerdite2(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite2Column), dt750_027.TotPerdite2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotPerdite3() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite3Column), dt750_027.TotPerdite3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.TotPerdite3Column), Value, dt750_027.TotPerdite3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotPerdite3(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite3Column), dt750_027.TotPerdite3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotPerdite4() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite4Column), dt750_027.TotPerdite4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.TotPerdite4Column), Value, dt750_027.TotPerdite4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotPerdite4(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite4Column), dt750_027.TotPerdite4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotPerdite5() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite5Column), dt750_027.TotPerdite5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.TotPerdite5Column), Value, dt750_027.TotPerdite5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotPerdite5(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite5Column), dt750_027.TotPerdite5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotPerdite6() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite6Column), dt750_027.TotPerdite6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.TotPerdite6Column), Value, dt750_027.TotPerdite6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotPerdite6(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite6Column), dt750_027.TotPerdite6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotPerdite7() As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite7Column), dt750_027.TotPerdite7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Me(dt750_027.TotPerdite7Column), Value, dt750_027.TotPerdite7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotPerdite7(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldLong(Me(dt750_027.TotPerdite7Column), dt750_027.TotPerdite7Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Unlike the loss figures, this flag is Int16 and has no bolNegative overload. With Option
        ''' Strict Off, a wider value assigned here is converted implicitly, and one outside -32768
        ''' to 32767 raises an OverflowException at run time.
        ''' </summary>
        Public Property CalcS5PerdLim() As Int16
            Get
                ' GetFieldShort is called with no sign argument, so no caller can ask for this
                ' flag negated.
                Return GetFieldShort(Me(dt750_027.CalcS5PerdLimColumn), dt750_027.CalcS5PerdLimColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Me(dt750_027.CalcS5PerdLimColumn), Value, dt750_027.CalcS5PerdLimColumn.ColumnName)
            End Set
        End Property
    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase


	Partial Public Class _750_027Row
		Inherits DataRowBase
		
		''' <summary>
		''' Each Long amount is read with GetFieldLong and written with SetField on the row's value
		''' for that column. The column name is passed alongside the value to both helpers.
		''' </summary>
		Public Property S5PerdLim As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.S5PerdLimColumn),Me.dt750_027.S5PerdLimColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.S5PerdLimColumn), value, Me.dt750_027.S5PerdLimColumn.ColumnName)
			End Set
		End Property
		''' <summary>
		''' Read-only overload of S5PerdLim over the same column. The flag is only handed on to
		''' GetFieldLong, and nothing is ever written through this form. The same pattern repeats
		''' for every Long amount below.
		''' </summary>
		Public ReadOnly Property S5PerdLim(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.S5PerdLimColumn),Me.dt750_027.S5PerdLimColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		''' <summary>
		''' Calculation flag stored as a Short rather than a Long amount. Unlike Calc_Perd_Ires, any
		''' Short value is accepted on set.
		''' </summary>
		Public Property CalcS6PerdPiena As Short
			Get
				Return GetFieldShort(MyBase.Item(Me.dt750_027.CalcS6PerdPienaColumn),Me.dt750_027.CalcS6PerdPienaColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.CalcS6PerdPienaColumn), value, Me.dt750_027.CalcS6PerdPienaColumn.ColumnName)
			End Set
		End Property
		
		Public Property S6PerdPiena As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.S6PerdPienaColumn),Me.dt750_027.S6PerdPienaColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.S6PerdPienaColumn), value, Me.dt750_027.S6PerdPienaColumn.ColumnName)
			End Set
		End Property
		''' <summary>
		''' Same column as S6PerdPiena above. Passing True or False never changes the stored value,
		''' only what GetFieldLong returns for it.
		''' </summary>
		Public ReadOnly Property S6PerdPiena(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.S6PerdPienaColumn),Me.dt750_027.S6PerdPienaColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property RS_MaggCorrRF As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_MaggCorrRFColumn),Me.dt750_027.RS_MaggCorrRFColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.RS_MaggCorrRFColumn), value, Me.dt750_027.RS_MaggCorrRFColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property RS_MaggCorrRF(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_MaggCorrRFColumn),Me.dt750_027.RS_MaggCorrRFColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property RS_ImpostaRF As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_ImpostaRFColumn),Me.dt750_027.RS_ImpostaRFColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.RS_ImpostaRFColumn), value, Me.dt750_027.RS_ImpostaRFColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property RS_ImpostaRF(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_ImpostaRFColumn),Me.dt750_027.RS_ImpostaRFColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property RS_MaggCorrRG As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_MaggCorrRGColumn),Me.dt750_027.RS_MaggCorrRGColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.RS_MaggCorrRGColumn), value, Me.dt750_027.RS_MaggCorrRGColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property RS_MaggCorrRG(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_MaggCorrRGColumn),Me.dt750_027.RS_MaggCorrRGColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property RS_ImpostaRG As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_ImpostaRGColumn),Me.dt750_027.RS_ImpostaRGColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.RS_ImpostaRGColumn), value, Me.dt750_027.RS_ImpostaRGColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property RS_ImpostaRG(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_ImpostaRGColumn),Me.dt750_027.RS_ImpostaRGColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property RS_MaggCorrRE As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_MaggCorrREColumn),Me.dt750_027.RS_MaggCorrREColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.RS_MaggCorrREColumn), value, Me.dt750_027.RS_MaggCorrREColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property RS_MaggCorrRE(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_MaggCorrREColumn),Me.dt750_027.RS_MaggCorrREColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property RS_ImpostaRE As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_ImpostaREColumn),Me.dt750_027.RS_ImpostaREColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.RS_ImpostaREColumn), value, Me.dt750_027.RS_ImpostaREColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property RS_ImpostaRE(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_ImpostaREColumn),Me.dt750_027.RS_ImpostaREColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		''' <summary>
		''' The RQ80 pair follows the same layout as the RF, RG and RE pairs above: one surcharge
		''' column and one tax column, each with a bolNegative read overload.
		''' </summary>
		Public Property RS_MaggCorrRQ80 As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_MaggCorrRQ80Column),Me.dt750_027.RS_MaggCorrRQ80Column.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.RS_MaggCorrRQ80Column), value, Me.dt750_027.RS_MaggCorrRQ80Column.ColumnName)
			End Set
		End Property
		Public ReadOnly Property RS_MaggCorrRQ80(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_MaggCorrRQ80Column),Me.dt750_027.RS_MaggCorrRQ80Column.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property RS_ImpostaRQ80 As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_ImpostaRQ80Column),Me.dt750_027.RS_ImpostaRQ80Column.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.RS_ImpostaRQ80Column), value, Me.dt750_027.RS_ImpostaRQ80Column.ColumnName)
			End Set
		End Property
		Public ReadOnly Property RS_ImpostaRQ80(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.RS_ImpostaRQ80Column),Me.dt750_027.RS_ImpostaRQ80Column.ColumnName, bolNegative)
				End Get
		End Property
		
		''' <summary>
		''' Calculation-mode field whose setter accepts only the values 0, 1 and 2. Reading it goes
		''' through GetFieldShort without any check, so whatever the column already holds is
		''' returned as it is.
		''' </summary>
		Public Property Calc_Perd_Ires As Short
			Get
				Return GetFieldShort(MyBase.Item(Me.dt750_027.Calc_Perd_IresColumn),Me.dt750_027.Calc_Perd_IresColumn.ColumnName)
			End Get
			Set
				' If another allowed value is added here, it must also appear in the associated
				' combo box, as the message text says. With this substring test, any value longer
				' than one digit would need a different comparison.
				Dim AmmValue As String = "0|1|2" '(combo box)
				' The check is a substring search of the number's text in "0|1|2". A Short's
				' ToString has no "|", so only 0, 1 and 2 match. Values such as -1, 10 or 12 do
				' not occur in the string and are rejected.
				If Not AmmValue.Contains(value.ToString) Then
					' A rejected value raises no exception and leaves the column as it was. The
					' setter returns normally after the message box, so the caller cannot tell
					' from the call itself that nothing was stored.
					MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Perd_Ires della tabella 750_027",value.ToString))
				Else
					' Only reached for 0, 1 or 2. The other Short setters in this row, such as
					' CalcS6PerdPiena, pass their value straight to SetField with no such range
					' check.
					SetField(MyBase.Item(Me.dt750_027.Calc_Perd_IresColumn), value, Me.dt750_027.Calc_Perd_IresColumn.ColumnName)
				End If
			End Set
		End Property
		
		''' <summary>
		''' The loss amounts from here on are distinguished only by the letters in their names. They
		''' all follow the same pair of a read/write property and a read-only overload that takes
		''' bolNegative.
		''' </summary>
		Public Property Perd_RedditiD_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiD_IresColumn),Me.dt750_027.Perd_RedditiD_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_RedditiD_IresColumn), value, Me.dt750_027.Perd_RedditiD_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_RedditiD_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiD_IresColumn),Me.dt750_027.Perd_RedditiD_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_RedditiH_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiH_IresColumn),Me.dt750_027.Perd_RedditiH_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_RedditiH_IresColumn), value, Me.dt750_027.Perd_RedditiH_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_RedditiH_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiH_IresColumn),Me.dt750_027.Perd_RedditiH_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_RedditiJ_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiJ_IresColumn),Me.dt750_027.Perd_RedditiJ_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_RedditiJ_IresColumn), value, Me.dt750_027.Perd_RedditiJ_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_RedditiJ_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiJ_IresColumn),Me.dt750_027.Perd_RedditiJ_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_RedditiF_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiF_IresColumn),Me.dt750_027.Perd_RedditiF_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_RedditiF_IresColumn), value, Me.dt750_027.Perd_RedditiF_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_RedditiF_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiF_IresColumn),Me.dt750_027.Perd_RedditiF_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_RedditiG_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiG_IresColumn),Me.dt750_027.Perd_RedditiG_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_RedditiG_IresColumn), value, Me.dt750_027.Perd_RedditiG_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_RedditiG_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RedditiG_IresColumn),Me.dt750_027.Perd_RedditiG_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_NoLimitF_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_NoLimitF_IresColumn),Me.dt750_027.Perd_NoLimitF_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_NoLimitF_IresColumn), value, Me.dt750_027.Perd_NoLimitF_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_NoLimitF_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_NoLimitF_IresColumn),Me.dt750_027.Perd_NoLimitF_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_NoLimitG_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_NoLimitG_IresColumn),Me.dt750_027.Perd_NoLimitG_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_NoLimitG_IresColumn), value, Me.dt750_027.Perd_NoLimitG_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_NoLimitG_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_NoLimitG_IresColumn),Me.dt750_027.Perd_NoLimitG_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_NoLimitH_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_NoLimitH_IresColumn),Me.dt750_027.Perd_NoLimitH_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_NoLimitH_IresColumn), value, Me.dt750_027.Perd_NoLimitH_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_NoLimitH_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_NoLimitH_IresColumn),Me.dt750_027.Perd_NoLimitH_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_RH_Prov_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RH_Prov_IresColumn),Me.dt750_027.Perd_RH_Prov_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_RH_Prov_IresColumn), value, Me.dt750_027.Perd_RH_Prov_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_RH_Prov_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RH_Prov_IresColumn),Me.dt750_027.Perd_RH_Prov_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
		Public Property Perd_RH_F_Ires As Long 
			Get
				Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RH_F_IresColumn),Me.dt750_027.Perd_RH_F_IresColumn.ColumnName)
			End Get
			Set
				SetField(MyBase.Item(Me.dt750_027.Perd_RH_F_IresColumn), value, Me.dt750_027.Perd_RH_F_IresColumn.ColumnName)
			End Set
		End Property
		Public ReadOnly Property Perd_RH_F_Ires(ByVal bolNegative As Boolean) As Long 
				Get
					Return GetFieldLong(MyBase.Item(Me.dt750_027.Perd_RH_F_IresColumn),Me.dt750_027.Perd_RH_F_IresColumn.ColumnName, bolNegative)
				End Get
		End Property
		
	End Class
	
End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    
    Partial Public Class _750_027Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Each amount is exposed twice: as this read/write property and as a ReadOnly overload
        ''' that takes bolNegative. This getter is that overload with False, so Perd_RH_G_Ires and
        ''' Perd_RH_G_Ires(False) always return the same value. If the default changes, change both.
        ''' </summary>
        Public Property Perd_RH_G_Ires() As Long
            Get
                ' The first argument is the cell's current content, not the column. The column
                ' name passed after it is the only argument that tells GetFieldlong which field is
                ' meant, so both must name the same column.
                Return Me.GetFieldlong(Me(dt750_027.Perd_RH_G_IresColumn), dt750_027.Perd_RH_G_IresColumn.ColumnName, False)
            End Get
            Set
                ' Writes take no sign flag, so the value is stored as given. A value read through
                ' the overload with True must be reversed again before it is assigned here.
                ' Otherwise a stored 1500 that reads as -1500 would be saved as -1500.
                Me.SetField(Me(dt750_027.Perd_RH_G_IresColumn), value, dt750_027.Perd_RH_G_IresColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' VB picks this overload only when an argument is supplied. It has no setter, so an
        ''' assignment such as Perd_RH_G_Ires(True) = x is a compile error.
        ''' </summary>
        Public ReadOnly Property Perd_RH_G_Ires(ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative is passed through unchanged, so each caller decides per read whether
                ' the sign is reversed.
                Return Me.GetFieldlong(Me(dt750_027.Perd_RH_G_IresColumn), dt750_027.Perd_RH_G_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Adding or renaming a column means changing all four column references in the property
        ''' and both in bridator overload together. If they point at two different columns that both
        ''' exist, the code still compiles and reads or writes the wrong field.
        ''' </summary>
        Public Property Perd_RH_D_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RH_D_IresColumn), dt750_027.Perd_RH_D_IresColumn.ColumnName, False)
            End Get
            Set
                ' Option Strict Off lets a Double be assigned here without a compile error. VB
                ' converts it to Long by rounding half to even, so 2.5 is stored as 2 and 3.5 as
                ' 4.
                Me.SetField(Me(dt750_027.Perd_RH_D_IresColumn), value, dt750_027.Perd_RH_D_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_D_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RH_D_IresColumn), dt750_027.Perd_RH_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RH_Res_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RH_Res_IresColumn), dt750_027.Perd_RH_Res_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RH_Res_IresColumn), value, dt750_027.Perd_RH_Res_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_Res_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RH_Res_IresColumn), dt750_027.Perd_RH_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_Prov_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RF_Prov_IresColumn), dt750_027.Perd_RF_Prov_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RF_Prov_IresColumn), value, dt750_027.Perd_RF_Prov_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_Prov_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RF_Prov_IresColumn), dt750_027.Perd_RF_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_D_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RF_D_IresColumn), dt750_027.Perd_RF_D_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RF_D_IresColumn), value, dt750_027.Perd_RF_D_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_D_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RF_D_IresColumn), dt750_027.Perd_RF_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_H_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RF_H_IresColumn), dt750_027.Perd_RF_H_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RF_H_IresColumn), value, dt750_027.Perd_RF_H_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_H_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RF_H_IresColumn), dt750_027.Perd_RF_H_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_Res_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RF_Res_IresColumn), dt750_027.Perd_RF_Res_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RF_Res_IresColumn), value, dt750_027.Perd_RF_Res_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_Res_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RF_Res_IresColumn), dt750_027.Perd_RF_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_Prov_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RG_Prov_IresColumn), dt750_027.Perd_RG_Prov_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RG_Prov_IresColumn), value, dt750_027.Perd_RG_Prov_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_Prov_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RG_Prov_IresColumn), dt750_027.Perd_RG_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_D_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RG_D_IresColumn), dt750_027.Perd_RG_D_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RG_D_IresColumn), value, dt750_027.Perd_RG_D_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_D_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RG_D_IresColumn), dt750_027.Perd_RG_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_H_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RG_H_IresColumn), dt750_027.Perd_RG_H_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RG_H_IresColumn), value, dt750_027.Perd_RG_H_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_H_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RG_H_IresColumn), dt750_027.Perd_RG_H_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_Res_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RG_Res_IresColumn), dt750_027.Perd_RG_Res_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RG_Res_IresColumn), value, dt750_027.Perd_RG_Res_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_Res_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RG_Res_IresColumn), dt750_027.Perd_RG_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RS134c5 and RS134c6 groups have Prov, H and Res accessors and no D accessor. Code
        ''' that loops over the RF and RG groups cannot assume the same members exist here.
        ''' </summary>
        Public Property Perd_RS134c5_Prov_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c5_Prov_IColumn), dt750_027.Perd_RS134c5_Prov_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c5_Prov_IColumn), value, dt750_027.Perd_RS134c5_Prov_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_Prov_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c5_Prov_IColumn), dt750_027.Perd_RS134c5_Prov_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c5_H_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c5_H_IColumn), dt750_027.Perd_RS134c5_H_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c5_H_IColumn), value, dt750_027.Perd_RS134c5_H_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_H_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c5_H_IColumn), dt750_027.Perd_RS134c5_H_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c5_Res_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c5_Res_IColumn), dt750_027.Perd_RS134c5_Res_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c5_Res_IColumn), value, dt750_027.Perd_RS134c5_Res_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_Res_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c5_Res_IColumn), dt750_027.Perd_RS134c5_Res_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c6_Prov_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c6_Prov_IColumn), dt750_027.Perd_RS134c6_Prov_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c6_Prov_IColumn), value, dt750_027.Perd_RS134c6_Prov_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_Prov_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c6_Prov_IColumn), dt750_027.Perd_RS134c6_Prov_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c6_H_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c6_H_IColumn), dt750_027.Perd_RS134c6_H_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c6_H_IColumn), value, dt750_027.Perd_RS134c6_H_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_H_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c6_H_IColumn), dt750_027.Perd_RS134c6_H_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c6_Res_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c6_Res_IColumn), dt750_027.Perd_RS134c6_Res_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c6_Res_IColumn), value, dt750_027.Perd_RS134c6_Res_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_Res_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c6_Res_IColumn), dt750_027.Perd_RS134c6_Res_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_Prov_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c7_Prov_IColumn), dt750_027.Perd_RS134c7_Prov_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c7_Prov_IColumn), value, dt750_027.Perd_RS134c7_Prov_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_Prov_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c7_Prov_IColumn), dt750_027.Perd_RS134c7_Prov_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RS134c7 group has F and G accessors instead of D and H, so it does not line up
        ''' name-for-name with the other groups.
        ''' </summary>
        Public Property Perd_RS134c7_F_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c7_F_IColumn), dt750_027.Perd_RS134c7_F_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c7_F_IColumn), value, dt750_027.Perd_RS134c7_F_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_F_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c7_F_IColumn), dt750_027.Perd_RS134c7_F_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_G_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c7_G_IColumn), dt750_027.Perd_RS134c7_G_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c7_G_IColumn), value, dt750_027.Perd_RS134c7_G_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_G_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c7_G_IColumn), dt750_027.Perd_RS134c7_G_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_Res_I() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c7_Res_IColumn), dt750_027.Perd_RS134c7_Res_IColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(dt750_027.Perd_RS134c7_Res_IColumn), value, dt750_027.Perd_RS134c7_Res_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_Res_I(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_027.Perd_RS134c7_Res_IColumn), dt750_027.Perd_RS134c7_Res_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    
    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


		''' <summary>
		''' N17c1 is declared here only in this flagged, read-only form, so it cannot be assigned
		''' through this row. The flag goes unchanged to GetFieldlong, which decides how the sign is
		''' applied.
		''' </summary>
		Public ReadOnly Property N17c1(ByVal bolNegative As Boolean) As Long
			Get
				' The cell is looked up by bridator DataColumn object, not by a name string or an
				' index. The column name goes to the helper as a separate argument.
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c1Column), Me.dt750_027.N17c1Column.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' N17c2 to N17c23 each come as a pair: a read/write property and a read-only overload that
		''' takes bolNegative. VB chooses between them by argument count, so N17c2 and N17c2(True)
		''' are different calls.
		''' </summary>
		Public Property N17c2() As Long
			Get
				' The plain getter always passes False, so it returns the same as the flagged
				' overload called with False.
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c2Column), Me.dt750_027.N17c2Column.ColumnName, False)
			End Get
			Set
				' All columns write through the shared base SetField, so the write logic lives in
				' one place. The column name is passed alongside the cell value.
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c2Column), value, Me.dt750_027.N17c2Column.ColumnName)
			End Set
		End Property

		''' <summary>
		''' This overload is read-only. No setter takes the flag, so a value read with True has to
		''' be written back through the plain property.
		''' </summary>
		Public ReadOnly Property N17c2(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c2Column), Me.dt750_027.N17c2Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c3() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c3Column), Me.dt750_027.N17c3Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c3Column), value, Me.dt750_027.N17c3Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c3(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c3Column), Me.dt750_027.N17c3Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c4() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c4Column), Me.dt750_027.N17c4Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c4Column), value, Me.dt750_027.N17c4Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c4(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c4Column), Me.dt750_027.N17c4Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c5() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c5Column), Me.dt750_027.N17c5Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c5Column), value, Me.dt750_027.N17c5Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c5(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c5Column), Me.dt750_027.N17c5Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c6() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c6Column), Me.dt750_027.N17c6Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c6Column), value, Me.dt750_027.N17c6Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c6(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c6Column), Me.dt750_027.N17c6Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c7() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c7Column), Me.dt750_027.N17c7Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c7Column), value, Me.dt750_027.N17c7Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c7(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c7Column), Me.dt750_027.N17c7Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c8() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c8Column), Me.dt750_027.N17c8Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c8Column), value, Me.dt750_027.N17c8Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c8(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c8Column), Me.dt750_027.N17c8Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c9() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c9Column), Me.dt750_027.N17c9Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c9Column), value, Me.dt750_027.N17c9Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c9(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c9Column), Me.dt750_027.N17c9Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c10() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c10Column), Me.dt750_027.N17c10Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c10Column), value, Me.dt750_027.N17c10Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c10(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c10Column), Me.dt750_027.N17c10Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c11() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c11Column), Me.dt750_027.N17c11Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c11Column), value, Me.dt750_027.N17c11Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c11(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c11Column), Me.dt750_027.N17c11Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c12() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c12Column), Me.dt750_027.N17c12Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c12Column), value, Me.dt750_027.N17c12Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c12(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c12Column), Me.dt750_027.N17c12Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c13() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c13Column), Me.dt750_027.N17c13Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c13Column), value, Me.dt750_027.N17c13Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c13(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c13Column), Me.dt750_027.N17c13Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c14() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c14Column), Me.dt750_027.N17c14Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c14Column), value, Me.dt750_027.N17c14Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c14(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c14Column), Me.dt750_027.N17c14Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c15() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c15Column), Me.dt750_027.N17c15Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c15Column), value, Me.dt750_027.N17c15Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c15(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c15Column), Me.dt750_027.N17c15Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c16() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c16Column), Me.dt750_027.N17c16Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c16Column), value, Me.dt750_027.N17c16Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c16(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c16Column), Me.dt750_027.N17c16Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c17() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c17Column), Me.dt750_027.N17c17Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c17Column), value, Me.dt750_027.N17c17Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c17(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c17Column), Me.dt750_027.N17c17Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c18() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c18Column), Me.dt750_027.N17c18Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c18Column), value, Me.dt750_027.N17c18Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c18(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c18Column), Me.dt750_027.N17c18Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c19() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c19Column), Me.dt750_027.N17c19Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c19Column), value, Me.dt750_027.N17c19Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c19(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c19Column), Me.dt750_027.N17c19Column.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' This counter differs from the numbered columns. It is a Short, it is read with
		''' GetFieldShort, and it has no sign-flag overload. It sits between N17c19 and N17c20 only
		''' in declaration order; nothing here links that position to the column order.
		''' </summary>
		Public Property NumModRN17_11_19A() As Short
			Get
				' No sign flag is passed here. GetFieldShort takes only the cell and the column
				' name.
				Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.NumModRN17_11_19AColumn), Me.dt750_027.NumModRN17_11_19AColumn.ColumnName)
			End Get
			Set
				' The property is typed Short. A Long outside -32768 to 32767 assigned to it fails
				' with an overflow while the caller's value is converted, before SetField runs.
				MyBase.SetField(MyBase.Item(Me.dt750_027.NumModRN17_11_19AColumn), value, Me.dt750_027.NumModRN17_11_19AColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' The numbered pattern resumes after the counter column. N17c20 has the same plain and
		''' flagged pair as N17c2 to N17c19.
		''' </summary>
		Public Property N17c20() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c20Column), Me.dt750_027.N17c20Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c20Column), value, Me.dt750_027.N17c20Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c20(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c20Column), Me.dt750_027.N17c20Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c21() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c21Column), Me.dt750_027.N17c21Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c21Column), value, Me.dt750_027.N17c21Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c21(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c21Column), Me.dt750_027.N17c21Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c22() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c22Column), Me.dt750_027.N17c22Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c22Column), value, Me.dt750_027.N17c22Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c22(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c22Column), Me.dt750_027.N17c22Column.ColumnName, bolNegative)
			End Get
		End Property

		Public Property N17c23() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c23Column), Me.dt750_027.N17c23Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c23Column), value, Me.dt750_027.N17c23Column.ColumnName)
			End Set
		End Property

		Public ReadOnly Property N17c23(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c23Column), Me.dt750_027.N17c23Column.ColumnName, bolNegative)
			End Get
		End Property

		''' <summary>
		''' N17c24 is the last numbered column. Unlike N17c2 to N17c23, it has no flagged read
		''' overload here, so only the getter that passes False exists for it.
		''' </summary>
		Public Property N17c24() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17c24Column), Me.dt750_027.N17c24Column.ColumnName, False)
			End Get
			Set
				MyBase.SetField(MyBase.Item(Me.dt750_027.N17c24Column), value, Me.dt750_027.N17c24Column.ColumnName)
			End Set
		End Property

    End Class
    
End Class

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>Gets N19c4 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N19c4(ByVal bolNegative As Boolean) As Int64
            Get
                ' N19c4 is read here only through the flagged overload, so the caller decides how
                ' negative values are handled. No plain getter or setter for N19c4 appears in this
                ' class.
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N19c4Column), dt750_027.N19c4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N19c5 (Campo AlfaNumerico drc di lunghezza 9 senza campo correlato e senza vincoli di intervallo).</summary>
        Public Property N19c5() As String
            Get
                ' Text fields are read without a negative flag. Only the numeric accessors take
                ' one. Each accessor passes the same column twice, once as the column object and
                ' once by bridator name, and both arguments must name the same column.
                Return MyBase.GetFieldString(Of Object)(MyBase.Item(dt750_027.N19c5Column), dt750_027.N19c5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The value is handed to SetField unchanged. This setter does not trim, pad or cut
                ' it to the 9-character length stated in the summary.
                MyBase.SetField(Of String)(MyBase.Item(dt750_027.N19c5Column), value, dt750_027.N19c5Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets / Sets N19c6 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N19c6() As Int64
            Get
                ' The plain getter always passes False as the negative flag. N19c6 therefore reads
                ' the same as N19c6(False), and changing this literal changes every caller that
                ' uses the plain form.
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N19c6Column), dt750_027.N19c6Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                ' This setter does not check the 0 - 999999999999 range from the summary itself;
                ' the value goes straight to SetField. Int64 is needed for the 12-digit range. The
                ' upper bound 999,999,999,999 is far below the Int64 maximum of about 9.22 ×
                ' 10^18, but well above the Int32 maximum of 2,147,483,647.
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N19c6Column), value, dt750_027.N19c6Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N19c6 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N19c6(ByVal bolNegative As Boolean) As Int64
            Get
                ' In Visual Basic this is a separate property from the parameterless N19c6,
                ' distinguished only by bridator parameter. Because it is ReadOnly, writes must go
                ' through the parameterless form. The flag is passed through as given, so only a
                ' True argument makes this read differ from the plain getter.
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N19c6Column), dt750_027.N19c6Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N20c1 (Campo AlfaNumerico drc di lunghezza 9 senza campo correlato e senza vincoli di intervallo).</summary>
        Public Property N20c1() As String
            Get
                Return MyBase.GetFieldString(Of Object)(MyBase.Item(dt750_027.N20c1Column), dt750_027.N20c1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(dt750_027.N20c1Column), value, dt750_027.N20c1Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets / Sets N20c2 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N20c2() As Int64
            Get
                ' Like the other plain numeric getters, this one fixes the negative flag to False.
                ' Callers that need the other handling must use the N20c2(bolNegative) overload.
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N20c2Column), dt750_027.N20c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N20c2Column), value, dt750_027.N20c2Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N20c2 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N20c2(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N20c2Column), dt750_027.N20c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N20c3 (Campo AlfaNumerico drc di lunghezza 9 senza campo correlato e senza vincoli di intervallo).</summary>
        Public Property N20c3() As String
            Get
                Return MyBase.GetFieldString(Of Object)(MyBase.Item(dt750_027.N20c3Column), dt750_027.N20c3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(dt750_027.N20c3Column), value, dt750_027.N20c3Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets / Sets N20c4 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N20c4() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N20c4Column), dt750_027.N20c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N20c4Column), value, dt750_027.N20c4Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N20c4 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N20c4(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N20c4Column), dt750_027.N20c4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N20c5 (Campo AlfaNumerico drc di lunghezza 9 senza campo correlato e senza vincoli di intervallo).</summary>
        Public Property N20c5() As String
            Get
                Return MyBase.GetFieldString(Of Object)(MyBase.Item(dt750_027.N20c5Column), dt750_027.N20c5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(MyBase.Item(dt750_027.N20c5Column), value, dt750_027.N20c5Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets / Sets N20c6 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N20c6() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N20c6Column), dt750_027.N20c6Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N20c6Column), value, dt750_027.N20c6Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N20c6 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N20c6(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N20c6Column), dt750_027.N20c6Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N21 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N21() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N21Column), dt750_027.N21Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N21Column), value, dt750_027.N21Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N21 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N21(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N21Column), dt750_027.N21Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N21c2 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N21c2() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N21c2Column), dt750_027.N21c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N21c2Column), value, dt750_027.N21c2Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N21c2 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N21c2(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N21c2Column), dt750_027.N21c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N23 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N23() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N23Column), dt750_027.N23Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N23Column), value, dt750_027.N23Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N23 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N23(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N23Column), dt750_027.N23Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N24 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N24() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N24Column), dt750_027.N24Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N24Column), value, dt750_027.N24Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N24 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N24(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N24Column), dt750_027.N24Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N25 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N25() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N25Column), dt750_027.N25Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N25Column), value, dt750_027.N25Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N25 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N25(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N25Column), dt750_027.N25Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c1 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c1() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c1Column), dt750_027.N26c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c1Column), value, dt750_027.N26c1Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c1 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c1(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c1Column), dt750_027.N26c1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c2 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c2() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c2Column), dt750_027.N26c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c2Column), value, dt750_027.N26c2Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c2 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c2(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c2Column), dt750_027.N26c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c3 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c3() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c3Column), dt750_027.N26c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c3Column), value, dt750_027.N26c3Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c3 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c3(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c3Column), dt750_027.N26c3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c4_DaSP (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c4_DaSP() As Int64
            Get
                ' N26c4_DaSP, N26c4_Altri and N26c4 are three separate columns. Writing either of
                ' the first two does not change N26c4 here, so any total across them has to be
                ' kept in step by the caller.
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c4_DaSPColumn), dt750_027.N26c4_DaSPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c4_DaSPColumn), value, dt750_027.N26c4_DaSPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c4_DaSP (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c4_DaSP(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c4_DaSPColumn), dt750_027.N26c4_DaSPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c4_Altri (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c4_Altri() As Int64
            Get
                ' This setter writes only the N26c4_Altri column. N26c4_DaSP and N26c4 are left as
                ' they were.
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c4_AltriColumn), dt750_027.N26c4_AltriColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c4_AltriColumn), value, dt750_027.N26c4_AltriColumn.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c4_Altri (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c4_Altri(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c4_AltriColumn), dt750_027.N26c4_AltriColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c4 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c4() As Int64
            Get
                ' N26c4 is stored in bridator own column, not computed from N26c4_DaSP and N26c4_Altri.
                ' Reading it returns whatever was last written to this column.
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c4Column), dt750_027.N26c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c4Column), value, dt750_027.N26c4Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c4 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c4(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c4Column), dt750_027.N26c4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c5 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c5() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c5Column), dt750_027.N26c5Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c5Column), value, dt750_027.N26c5Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c5 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c5(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c5Column), dt750_027.N26c5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26DiCui60 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26DiCui60() As Int64
            Get
                ' N26DiCui60 and N26DiCui30 are independent columns. Neither is derived from
                ' N26c5, N26c6 or each other in this class, and each setter touches only bridator own
                ' column.
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26DiCui60Column), dt750_027.N26DiCui60Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26DiCui60Column), value, dt750_027.N26DiCui60Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26DiCui60 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26DiCui60(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26DiCui60Column), dt750_027.N26DiCui60Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26DiCui30 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26DiCui30() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26DiCui30Column), dt750_027.N26DiCui30Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26DiCui30Column), value, dt750_027.N26DiCui30Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26DiCui30 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26DiCui30(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26DiCui30Column), dt750_027.N26DiCui30Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c6 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c6() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c6Column), dt750_027.N26c6Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c6Column), value, dt750_027.N26c6Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c6 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c6(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c6Column), dt750_027.N26c6Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets N26c7 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public Property N26c7() As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c7Column), dt750_027.N26c7Column.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(Of Int64)(MyBase.Item(dt750_027.N26c7Column), value, dt750_027.N26c7Column.ColumnName)
            End Set
        End Property

        ''' <summary>Gets N26c7 (Campo Numerico drc di lunghezza 12 con vincolo di intervallo 0 - 999999999999).</summary>
        Public ReadOnly Property N26c7(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Of Object)(MyBase.Item(dt750_027.N26c7Column), dt750_027.N26c7Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>Gets / Sets NumRighiS41 (Campo Numerico di lunghezza 2 senza vincoli di intervallo).</summary>
        ''' <value>Numero di righi nel quadro S41 .</value>
        Public Property NumRighiS41() As Int16
            Get
                ' The count is read with GetFieldShort, which takes no negative flag, unlike the
                ' Int64 amounts. A 2-digit count, at most 99, fits easily in Int16, whose maximum
                ' is 32,767.
                Return MyBase.GetFieldShort(Of Object)(MyBase.Item(dt750_027.NumRighiS41Column), dt750_027.NumRighiS41Column.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Storing this count does not add or remove any rows. It is written independently
                ' of however many rows actually exist, so the caller keeps the two in agreement.
                MyBase.SetField(Of Int16)(MyBase.Item(dt750_027.NumRighiS41Column), value, dt750_027.NumRighiS41Column.ColumnName)
            End Set
        End Property
    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_027Row
        Inherits DataRowBase

#Region " Campi "

#End Region

#Region " Proprieta' "

        ''' <summary>
        ''' Each Long column has two readers. The parameterless property always passes False to
        ''' GetFieldlong. The read-only overload with bolNegative passes the caller's choice
        ''' instead. Both read the same column, and the overload has no setter, so writes go only
        ''' through the parameterless property. The same pattern repeats for every Long column
        ''' below.
        ''' </summary>
        Public Property S41TotRit() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S41TotRitColumn), dt750_027.S41TotRitColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.S41TotRitColumn), value, dt750_027.S41TotRitColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This gives the same column as S41TotRit(), with the caller choosing the bolNegative
        ''' argument. S41TotRit(False) and S41TotRit() make the identical call.
        ''' </summary>
        Public ReadOnly Property S41TotRit(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S41TotRitColumn), dt750_027.S41TotRitColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceCredDaRest() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceCredDaRestColumn), dt750_027.DedAceCredDaRestColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceCredDaRestColumn), value, dt750_027.DedAceCredDaRestColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceCredDaRest(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceCredDaRestColumn), dt750_027.DedAceCredDaRestColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceSpettante() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceSpettanteColumn), dt750_027.DedAceSpettanteColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceSpettanteColumn), value, dt750_027.DedAceSpettanteColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceSpettante(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceSpettanteColumn), dt750_027.DedAceSpettanteColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceResDichOld() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceResDichOldColumn), dt750_027.DedAceResDichOldColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceResDichOldColumn), value, dt750_027.DedAceResDichOldColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceResDichOld(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceResDichOldColumn), dt750_027.DedAceResDichOldColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Short columns are read with GetFieldShort, which takes no bolNegative argument. For that
        ''' reason there is no negative-read overload for this flag or for the other Short columns.
        ''' </summary>
        Public Property DedAceResPrecDich_F() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.DedAceResPrecDich_FColumn), dt750_027.DedAceResPrecDich_FColumn.ColumnName)
            End Get

            Set(value As Short)
                Me.SetField(Me(Me.dt750_027.DedAceResPrecDich_FColumn), value, dt750_027.DedAceResPrecDich_FColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' DedAceResPrecDich is the amount column. DedAceResPrecDich_F above is a separate Short
        ''' column read and written on bridator own, and neither setter changes the other.
        ''' </summary>
        Public Property DedAceResPrecDich() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceResPrecDichColumn), dt750_027.DedAceResPrecDichColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceResPrecDichColumn), value, dt750_027.DedAceResPrecDichColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceResPrecDich(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceResPrecDichColumn), dt750_027.DedAceResPrecDichColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceRicevuto() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceRicevutoColumn), dt750_027.DedAceRicevutoColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceRicevutoColumn), value, dt750_027.DedAceRicevutoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceRicevuto(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceRicevutoColumn), dt750_027.DedAceRicevutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceCompensato() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceCompensatoColumn), dt750_027.DedAceCompensatoColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceCompensatoColumn), value, dt750_027.DedAceCompensatoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceCompensato(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceCompensatoColumn), dt750_027.DedAceCompensatoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceAttribuito() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceAttribuitoColumn), dt750_027.DedAceAttribuitoColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceAttribuitoColumn), value, dt750_027.DedAceAttribuitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceAttribuito(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceAttribuitoColumn), dt750_027.DedAceAttribuitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceCeduto() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceCedutoColumn), dt750_027.DedAceCedutoColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceCedutoColumn), value, dt750_027.DedAceCedutoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceCeduto(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceCedutoColumn), dt750_027.DedAceCedutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceRimborso() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceRimborsoColumn), dt750_027.DedAceRimborsoColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceRimborsoColumn), value, dt750_027.DedAceRimborsoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceRimborso(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceRimborsoColumn), dt750_027.DedAceRimborsoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceTraspCons() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceTraspConsColumn), dt750_027.DedAceTraspConsColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceTraspConsColumn), value, dt750_027.DedAceTraspConsColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceTraspCons(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceTraspConsColumn), dt750_027.DedAceTraspConsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceResiduo() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceResiduoColumn), dt750_027.DedAceResiduoColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceResiduoColumn), value, dt750_027.DedAceResiduoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceResiduo(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceResiduoColumn), dt750_027.DedAceResiduoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceRiversato() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceRiversatoColumn), dt750_027.DedAceRiversatoColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.DedAceRiversatoColumn), value, dt750_027.DedAceRiversatoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceRiversato(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.DedAceRiversatoColumn), dt750_027.DedAceRiversatoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Incr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45IncrColumn), dt750_027.S45IncrColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.S45IncrColumn), value, dt750_027.S45IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Incr(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45IncrColumn), dt750_027.S45IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Decr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45DecrColumn), dt750_027.S45DecrColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.S45DecrColumn), value, dt750_027.S45DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Decr(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45DecrColumn), dt750_027.S45DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Rid() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45RidColumn), dt750_027.S45RidColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.S45RidColumn), value, dt750_027.S45RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Rid(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45RidColumn), dt750_027.S45RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Diff() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45DiffColumn), dt750_027.S45DiffColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.S45DiffColumn), value, dt750_027.S45DiffColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Diff(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45DiffColumn), dt750_027.S45DiffColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the only setter in the row that checks bridator value. The accepted set is fixed to 0
        ''' and 1 by the literal in the check below.
        ''' </summary>
        Public Property S45PatrNettoCalc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.S45PatrNettoCalcColumn), dt750_027.S45PatrNettoCalcColumn.ColumnName)
            End Get

            Set(value As Short)
                ' The test is a substring match against the text "0|1", not a split list. For a
                ' Short only 0 and 1 pass: other results of ToString, such as "10" or "-1", never
                ' occur inside that text. If codes of two or more digits are added, their single
                ' digits also start to pass. For example, "0|12" would accept 1 and 2 as well as 0
                ' and 12.
                If Not "0|1".Contains(value.ToString()) Then
                    ' A refused value is reported in a modal message box and nothing is written.
                    ' The column keeps bridator previous value and no exception reaches the caller, so
                    ' code that sets this property cannot tell from the call alone whether the
                    ' write happened.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S45PatrNettoCalc della tabella 750_027", value.ToString()))
                Else
                    ' Only values that passed the 0/1 test above reach the row.
                    Me.SetField(Me(Me.dt750_027.S45PatrNettoCalcColumn), value, dt750_027.S45PatrNettoCalcColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property S45PatrNetto() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45PatrNettoColumn), dt750_027.S45PatrNettoColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.S45PatrNettoColumn), value, dt750_027.S45PatrNettoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45PatrNetto(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45PatrNettoColumn), dt750_027.S45PatrNettoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Any Short is written here as given. Unlike S45PatrNettoCalc, this setter applies no
        ''' check.
        ''' </summary>
        Public Property S45Flag() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.S45FlagColumn), dt750_027.S45FlagColumn.ColumnName)
            End Get

            Set(value As Short)
                Me.SetField(Me(Me.dt750_027.S45FlagColumn), value, dt750_027.S45FlagColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Any Short is written here as given, with no range check in this setter.
        ''' </summary>
        Public Property S45GG() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.S45GGColumn), dt750_027.S45GGColumn.ColumnName)
            End Get

            Set(value As Short)
                Me.SetField(Me(Me.dt750_027.S45GGColumn), value, dt750_027.S45GGColumn.ColumnName)
            End Set
        End Property

        Public Property S45MinImp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45MinImpColumn), dt750_027.S45MinImpColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.S45MinImpColumn), value, dt750_027.S45MinImpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45MinImp(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45MinImpColumn), dt750_027.S45MinImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' S45Rend has only the parameterless property. Callers needing the bolNegative read for
        ''' this column have no overload to use.
        ''' </summary>
        Public Property S45Rend() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S45RendColumn), dt750_027.S45RendColumn.ColumnName, False)
            End Get

            Set(value As Long)
                Me.SetField(Me(Me.dt750_027.S45RendColumn), value, dt750_027.S45RendColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_027Row
        Inherits DataRowBase

        '''<summary>Variabile di comodo per il controllo della proprietà RJ_ACE (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property RJ_ACE() As Long
            Get
                ' The parameterless getter always passes False as the flag. It returns exactly
                ' what RJ_ACE(False) returns, so only callers that need True must use the
                ' overload.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RJ_ACEColumn), Me.dt750_027.RJ_ACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The column name comes from the column object rather than a string literal, so
                ' renaming the column in the table keeps this call in step. Writes always go
                ' through SetField, never straight into Item, so the base's write handling applies
                ' to every column in this row.
                MyBase.SetField(MyBase.Item(Me.dt750_027.RJ_ACEColumn), Value, Me.dt750_027.RJ_ACEColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload has a parameter and no setter, so it can only be read. Assignments to
        ''' RJ_ACE always go through the parameterless property above.
        ''' </summary>
        Public ReadOnly Property RJ_ACE(ByVal bolNegative As Boolean) As Long
            Get
                ' This must name the same column as the parameterless getter and setter. If the
                ' two getters pointed at different columns, one property name would return two
                ' unrelated values depending on the overload chosen.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RJ_ACEColumn), Me.dt750_027.RJ_ACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà RF_ACE (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property RF_ACE() As Long
            Get
                ' This follows the same pattern as RJ_ACE: a read-write property that reads with
                ' the flag set to False, plus a read-only overload that forwards the caller's
                ' flag.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_ACEColumn), Me.dt750_027.RF_ACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.RF_ACEColumn), Value, Me.dt750_027.RF_ACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RF_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_ACEColumn), Me.dt750_027.RF_ACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà RG_ACE (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property RG_ACE() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_ACEColumn), Me.dt750_027.RG_ACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.RG_ACEColumn), Value, Me.dt750_027.RG_ACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RG_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_ACEColumn), Me.dt750_027.RG_ACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà RH_ACE (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property RH_ACE() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH_ACEColumn), Me.dt750_027.RH_ACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.RH_ACEColumn), Value, Me.dt750_027.RH_ACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RH_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH_ACEColumn), Me.dt750_027.RH_ACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà RD_ACE (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property RD_ACE() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RD_ACEColumn), Me.dt750_027.RD_ACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.RD_ACEColumn), Value, Me.dt750_027.RD_ACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RD_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RD_ACEColumn), Me.dt750_027.RD_ACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà TotUtil (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property TotUtil() As Long
            Get
                ' This follows the same pattern as RJ_ACE. The row holds only the stored value and
                ' computes nothing from the other columns, so keeping it consistent with them is
                ' left to whoever sets it.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotUtilColumn), Me.dt750_027.TotUtilColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotUtilColumn), Value, Me.dt750_027.TotUtilColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotUtil(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotUtilColumn), Me.dt750_027.TotUtilColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà Residuo_ACE (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property Residuo_ACE() As Long
            Get
                ' This is stored like every other Long column here. Nothing in this row derives it
                ' from the others, so it changes only when assigned.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Residuo_ACEColumn), Me.dt750_027.Residuo_ACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Residuo_ACEColumn), Value, Me.dt750_027.Residuo_ACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Residuo_ACE(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Residuo_ACEColumn), Me.dt750_027.Residuo_ACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà NumModStartup (Tipo campo Short).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property NumModStartup() As Short
            Get
                ' Short columns are read with GetFieldShort, which takes no flag. Unlike the Long
                ' columns, they have no Boolean overload. If this column becomes Long, switch to
                ' GetFieldlong and add the overload to keep callers uniform.
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.NumModStartupColumn), Me.dt750_027.NumModStartupColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The setter takes a Short, so a Long or Integer argument is narrowed at the call
                ' site. With Visual Basic's default overflow checking, anything outside
                ' -32768..32767 throws there, before SetField runs.
                MyBase.SetField(MyBase.Item(Me.dt750_027.NumModStartupColumn), Value, Me.dt750_027.NumModStartupColumn.ColumnName)
            End Set
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà S124DetrTotStartUp (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property S124DetrTotStartUp() As Long
            Get
                ' This follows the same Long pattern, with a flagged read-only overload next to a
                ' parameterless read-write property.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S124DetrTotStartUpColumn), Me.dt750_027.S124DetrTotStartUpColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.S124DetrTotStartUpColumn), Value, Me.dt750_027.S124DetrTotStartUpColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S124DetrTotStartUp(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S124DetrTotStartUpColumn), Me.dt750_027.S124DetrTotStartUpColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà S124DetrTotPM (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property S124DetrTotPM() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S124DetrTotPMColumn), Me.dt750_027.S124DetrTotPMColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.S124DetrTotPMColumn), Value, Me.dt750_027.S124DetrTotPMColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S124DetrTotPM(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S124DetrTotPMColumn), Me.dt750_027.S124DetrTotPMColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà S124TotInv (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property S124TotInv() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S124TotInvColumn), Me.dt750_027.S124TotInvColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.S124TotInvColumn), Value, Me.dt750_027.S124TotInvColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S124TotInv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S124TotInvColumn), Me.dt750_027.S124TotInvColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà S124 (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property S124() As Long
            Get
                ' This follows the same Long pattern. The bare S124 property and the S124-prefixed
                ' properties each map to their own column, so none of them reads another's value.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S124Column), Me.dt750_027.S124Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.S124Column), Value, Me.dt750_027.S124Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S124(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S124Column), Me.dt750_027.S124Column.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà RF_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property RF_Z() As Long
            Get
                ' This follows the same Long pattern as the deduction columns above. The zone
                ' group continues through PerdRG_Z.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_ZColumn), Me.dt750_027.RF_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.RF_ZColumn), Value, Me.dt750_027.RF_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_ZColumn), Me.dt750_027.RF_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà RG_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property RG_Z() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_ZColumn), Me.dt750_027.RG_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.RG_ZColumn), Value, Me.dt750_027.RG_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_ZColumn), Me.dt750_027.RG_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà DiCuiIll_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property DiCuiIll_Z() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.DiCuiIll_ZColumn), Me.dt750_027.DiCuiIll_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.DiCuiIll_ZColumn), Value, Me.dt750_027.DiCuiIll_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DiCuiIll_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.DiCuiIll_ZColumn), Me.dt750_027.DiCuiIll_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà RH11_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property RH11_Z() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH11_ZColumn), Me.dt750_027.RH11_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.RH11_ZColumn), Value, Me.dt750_027.RH11_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RH11_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH11_ZColumn), Me.dt750_027.RH11_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà NumModZoneFranche (Tipo campo Short).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property NumModZoneFranche() As Short
            Get
                ' This is the second Short column. Like NumModStartup, it has no flagged overload,
                ' and values outside the Short range fail at the caller's conversion.
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.NumModZoneFrancheColumn), Me.dt750_027.NumModZoneFrancheColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(MyBase.Item(Me.dt750_027.NumModZoneFrancheColumn), Value, Me.dt750_027.NumModZoneFrancheColumn.ColumnName)
            End Set
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà ReddEsRF_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property ReddEsRF_Z() As Long
            Get
                ' This follows the same Long pattern. Each ReddEs…_Z property is bound to bridator own
                ' column object, so adding one more means adding a matching column to the table
                ' first.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.ReddEsRF_ZColumn), Me.dt750_027.ReddEsRF_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.ReddEsRF_ZColumn), Value, Me.dt750_027.ReddEsRF_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddEsRF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.ReddEsRF_ZColumn), Me.dt750_027.ReddEsRF_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà ReddEsRG_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property ReddEsRG_Z() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.ReddEsRG_ZColumn), Me.dt750_027.ReddEsRG_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.ReddEsRG_ZColumn), Value, Me.dt750_027.ReddEsRG_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddEsRG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.ReddEsRG_ZColumn), Me.dt750_027.ReddEsRG_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà ReddEsRH_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property ReddEsRH_Z() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.ReddEsRH_ZColumn), Me.dt750_027.ReddEsRH_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.ReddEsRH_ZColumn), Value, Me.dt750_027.ReddEsRH_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddEsRH_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.ReddEsRH_ZColumn), Me.dt750_027.ReddEsRH_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà ReddEsRE_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property ReddEsRE_Z() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.ReddEsRE_ZColumn), Me.dt750_027.ReddEsRE_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.ReddEsRE_ZColumn), Value, Me.dt750_027.ReddEsRE_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddEsRE_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.ReddEsRE_ZColumn), Me.dt750_027.ReddEsRE_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà PerdRF_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property PerdRF_Z() As Long
            Get
                ' This follows the same Long pattern. Getter, setter and overload must all
                ' reference PerdRF_ZColumn, or reads and writes would hit different fields.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdRF_ZColumn), Me.dt750_027.PerdRF_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.PerdRF_ZColumn), Value, Me.dt750_027.PerdRF_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PerdRF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdRF_ZColumn), Me.dt750_027.PerdRF_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        '''<summary>Variabile di comodo per il controllo della proprietà PerdRG_Z (Tipo campo Long).
        '''<para>(No campo obbligatorio)</para> </summary>    
        Public Property PerdRG_Z() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdRG_ZColumn), Me.dt750_027.PerdRG_ZColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.PerdRG_ZColumn), Value, Me.dt750_027.PerdRG_ZColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PerdRG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdRG_ZColumn), Me.dt750_027.PerdRG_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Only codes 0 to 8 can be stored through this setter. The getter returns whatever the
        ''' column already holds, including values written by other means.
        ''' </summary>
        Public Property R2_QuaRifEst() As Short
            Get
                Return GetFieldShort(Me(dt750_027.R2_QuaRifEstColumn), dt750_027.R2_QuaRifEstColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' This is a substring search in the pipe-separated list, so it accepts exactly 0
                ' through 8. "9" is not in the list. "10" and "-1" fail too, because no two digits
                ' in the list are adjacent and it holds no minus sign.
                If Not ("0|1|2|3|4|5|6|7|8".Contains(Value.ToString())) Then
                    ' A refused value only raises a message box. The setter returns without an
                    ' exception and the column keeps bridator previous value, so the caller cannot tell
                    ' from the assignment that it was rejected.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R2_QuaRifEst della tabella 750_027", Value.ToString))
                Else
                    SetField(Me(dt750_027.R2_QuaRifEstColumn), Value, dt750_027.R2_QuaRifEstColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The year is kept as a string and stored without a format or range check.
        ''' </summary>
        Public Property R3_Anno() As String
            Get
                Return GetFieldString(Me(dt750_027.R3_AnnoColumn), dt750_027.R3_AnnoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_027.R3_AnnoColumn), Value, dt750_027.R3_AnnoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The code is stored as given. Nothing here checks it against a list of countries.
        ''' </summary>
        Public Property R3_CodEst() As String
            Get
                Return GetFieldString(Me(dt750_027.R3_CodEstColumn), dt750_027.R3_CodEstColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_027.R3_CodEstColumn), Value, dt750_027.R3_CodEstColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The getter without an argument always passes False as the flag. The read-only overload
        ''' below forwards the caller's flag instead. Both read the same column.
        ''' </summary>
        Public Property R3_RedEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.R3_RedEstColumn), dt750_027.R3_RedEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.R3_RedEstColumn), Value, dt750_027.R3_RedEstColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB tells the two properties apart by the argument. This one is ReadOnly, so every
        ''' assignment goes through the version without an argument.
        ''' </summary>
        Public ReadOnly Property R3_RedEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.R3_RedEstColumn), dt750_027.R3_RedEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pair of getters as R3_RedEst. The plain getter fixes the flag at False.
        ''' </summary>
        Public Property R3_ImpEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.R3_ImpEstColumn), dt750_027.R3_ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.R3_ImpEstColumn), Value, dt750_027.R3_ImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R3_ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.R3_ImpEstColumn), dt750_027.R3_ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property R3_FigEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.R3_FigEstColumn), dt750_027.R3_FigEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.R3_FigEstColumn), Value, dt750_027.R3_FigEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R3_FigEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.R3_FigEstColumn), dt750_027.R3_FigEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property R3_ImpFig() As Long
            Get
                Return GetFieldlong(Me(dt750_027.R3_ImpFigColumn), dt750_027.R3_ImpFigColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.R3_ImpFigColumn), Value, dt750_027.R3_ImpFigColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R3_ImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.R3_ImpFigColumn), dt750_027.R3_ImpFigColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same 0 to 8 rule as R2_QuaRifEst.
        ''' </summary>
        Public Property R3_QuaRifEst() As Short
            Get
                Return GetFieldShort(Me(dt750_027.R3_QuaRifEstColumn), dt750_027.R3_QuaRifEstColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The list and the message are repeated in all three QuaRifEst setters. If the
                ' allowed codes change, change all three together.
                If Not ("0|1|2|3|4|5|6|7|8".Contains(Value.ToString())) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R3_QuaRifEst della tabella 750_027", Value.ToString))
                Else
                    SetField(Me(dt750_027.R3_QuaRifEstColumn), Value, dt750_027.R3_QuaRifEstColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property R4_Anno() As String
            Get
                Return GetFieldString(Me(dt750_027.R4_AnnoColumn), dt750_027.R4_AnnoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_027.R4_AnnoColumn), Value, dt750_027.R4_AnnoColumn.ColumnName)
            End Set
        End Property

        Public Property R4_CodEst() As String
            Get
                Return GetFieldString(Me(dt750_027.R4_CodEstColumn), dt750_027.R4_CodEstColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_027.R4_CodEstColumn), Value, dt750_027.R4_CodEstColumn.ColumnName)
            End Set
        End Property

        Public Property R4_RedEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.R4_RedEstColumn), dt750_027.R4_RedEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.R4_RedEstColumn), Value, dt750_027.R4_RedEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R4_RedEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.R4_RedEstColumn), dt750_027.R4_RedEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property R4_ImpEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.R4_ImpEstColumn), dt750_027.R4_ImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.R4_ImpEstColumn), Value, dt750_027.R4_ImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R4_ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.R4_ImpEstColumn), dt750_027.R4_ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property R4_FigEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.R4_FigEstColumn), dt750_027.R4_FigEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.R4_FigEstColumn), Value, dt750_027.R4_FigEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R4_FigEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.R4_FigEstColumn), dt750_027.R4_FigEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property R4_ImpFig() As Long
            Get
                Return GetFieldlong(Me(dt750_027.R4_ImpFigColumn), dt750_027.R4_ImpFigColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.R4_ImpFigColumn), Value, dt750_027.R4_ImpFigColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R4_ImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.R4_ImpFigColumn), dt750_027.R4_ImpFigColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same 0 to 8 rule and message-box refusal as R2_QuaRifEst and R3_QuaRifEst.
        ''' </summary>
        Public Property R4_QuaRifEst() As Short
            Get
                Return GetFieldShort(Me(dt750_027.R4_QuaRifEstColumn), dt750_027.R4_QuaRifEstColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                If Not ("0|1|2|3|4|5|6|7|8".Contains(Value.ToString())) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R4_QuaRifEst della tabella 750_027", Value.ToString))
                Else
                    SetField(Me(dt750_027.R4_QuaRifEstColumn), Value, dt750_027.R4_QuaRifEstColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' This setter stores the value as given and computes nothing from the R3 and R4 amounts.
        ''' Keeping the total in line with them is up to whoever sets it.
        ''' </summary>
        Public Property TotRedEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.TotRedEstColumn), dt750_027.TotRedEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.TotRedEstColumn), Value, dt750_027.TotRedEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotRedEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.TotRedEstColumn), dt750_027.TotRedEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotImpEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.TotImpEstColumn), dt750_027.TotImpEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.TotImpEstColumn), Value, dt750_027.TotImpEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.TotImpEstColumn), dt750_027.TotImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotFigEst() As Long
            Get
                Return GetFieldlong(Me(dt750_027.TotFigEstColumn), dt750_027.TotFigEstColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.TotFigEstColumn), Value, dt750_027.TotFigEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotFigEst(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.TotFigEstColumn), dt750_027.TotFigEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotImpFig() As Long
            Get
                Return GetFieldlong(Me(dt750_027.TotImpFigColumn), dt750_027.TotImpFigColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_027.TotImpFigColumn), Value, dt750_027.TotImpFigColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.TotImpFigColumn), dt750_027.TotImpFigColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Unlike the QuaRifEst codes, this Short has no range check. Any value, negative included,
        ''' is passed to SetField.
        ''' </summary>
        Public Property RipRM() As Short
            Get
                Return GetFieldShort(Me(dt750_027.RipRMColumn), dt750_027.RipRMColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dt750_027.RipRMColumn), Value, dt750_027.RipRMColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The R1 string columns are passed straight to SetField, with no length or format check.
        ''' </summary>
        Public Property R1_CodFisCont() As System.String
            Get
                Return GetFieldString(Me(dt750_027.R1_CodFisContColumn), dt750_027.R1_CodFisContColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                SetField(Me(dt750_027.R1_CodFisContColumn), Value, dt750_027.R1_CodFisContColumn.ColumnName)
            End Set
        End Property

        Public Property R1_Denom1() As System.String
            Get
                Return GetFieldString(Me(dt750_027.R1_Denom1Column), dt750_027.R1_Denom1Column.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                SetField(Me(dt750_027.R1_Denom1Column), Value, dt750_027.R1_Denom1Column.ColumnName)
            End Set
        End Property

        Public Property R1_SoggNoRes() As System.String
            Get
                Return GetFieldString(Me(dt750_027.R1_SoggNoResColumn), dt750_027.R1_SoggNoResColumn.ColumnName)
            End Get
            Set(ByVal Value As System.String)
                SetField(Me(dt750_027.R1_SoggNoResColumn), Value, dt750_027.R1_SoggNoResColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' System.Int64 and System.Boolean are the same types as Long and Boolean in the other
        ''' properties. These getters behave the same way.
        ''' </summary>
        Public Property R1_Reddito() As System.Int64
            Get
                Return GetFieldlong(Me(dt750_027.R1_RedditoColumn), dt750_027.R1_RedditoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                SetField(Me(dt750_027.R1_RedditoColumn), Value, dt750_027.R1_RedditoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R1_Reddito(ByVal bolNegative As System.Boolean) As System.Int64
            Get
                Return GetFieldlong(Me(dt750_027.R1_RedditoColumn), dt750_027.R1_RedditoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property R1_ImpEstCorr() As System.Int64
            Get
                Return GetFieldlong(Me(dt750_027.R1_ImpEstCorrColumn), dt750_027.R1_ImpEstCorrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                SetField(Me(dt750_027.R1_ImpEstCorrColumn), Value, dt750_027.R1_ImpEstCorrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property R1_ImpEstCorr(ByVal bolNegative As System.Boolean) As System.Int64
            Get
                Return GetFieldlong(Me(dt750_027.R1_ImpEstCorrColumn), dt750_027.R1_ImpEstCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Unlike the other amounts, this one has no overload taking the flag, so it is always read
        ''' with False.
        ''' </summary>
        Public Property R1_ImpEstPrec() As System.Int64
            Get
                Return GetFieldlong(Me(dt750_027.R1_ImpEstPrecColumn), dt750_027.R1_ImpEstPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As System.Int64)
                SetField(Me(dt750_027.R1_ImpEstPrecColumn), Value, dt750_027.R1_ImpEstPrecColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    
    Partial Public Class _750_027Row
        Inherits DataRowBase
        
        Public Property N21_Ires() As Long
            Get
                ' Passing False here makes the plain read equal to N21_Ires(False). Keep the two
                ' overloads on the same column and the same flag position, or plain and signed
                ' reads of one field will disagree.
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N21_IresColumn), Me.dt750_027.N21_IresColumn.ColumnName, False)
            End Get
            Set
                ' SetField gets the column's current value, the new value and the column name, so
                ' it sees the old and new values together. The setter has no sign flag, so amounts
                ' are stored exactly as the caller passes them.
                Me.SetField(Me.Item(Me.dt750_027.N21_IresColumn), Value, Me.dt750_027.N21_IresColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This overload reads the same column as N21_Ires() but passes the caller's flag to
        ''' GetFieldlong in place of the fixed False. It is read-only, so writes always go through
        ''' the parameterless property.
        ''' </summary>
        Public ReadOnly Property N21_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N21_IresColumn), Me.dt750_027.N21_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This follows the same pattern as N21_Ires. The plain getter fixes the flag to False, the
        ''' setter writes through SetField, and the overload below passes the caller's flag.
        ''' </summary>
        Public Property RF_Z_Ires() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.RF_Z_IresColumn), Me.dt750_027.RF_Z_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.RF_Z_IresColumn), Value, Me.dt750_027.RF_Z_IresColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The signed read uses the same RF_Z_Ires column as the property above it. Only the flag
        ''' passed to GetFieldlong differs.
        ''' </summary>
        Public ReadOnly Property RF_Z_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.RF_Z_IresColumn), Me.dt750_027.RF_Z_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RG_Z_Ires() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.RG_Z_IresColumn), Me.dt750_027.RG_Z_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.RG_Z_IresColumn), Value, Me.dt750_027.RG_Z_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RG_Z_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.RG_Z_IresColumn), Me.dt750_027.RG_Z_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RH11_Z_Ires() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.RH11_Z_IresColumn), Me.dt750_027.RH11_Z_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.RH11_Z_IresColumn), Value, Me.dt750_027.RH11_Z_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RH11_Z_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.RH11_Z_IresColumn), Me.dt750_027.RH11_Z_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8DaRH_Ires() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N8DaRH_IresColumn), Me.dt750_027.N8DaRH_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N8DaRH_IresColumn), Value, Me.dt750_027.N8DaRH_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8DaRH_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N8DaRH_IresColumn), Me.dt750_027.N8DaRH_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The Calc counters are Short, so they hold only -32768 to 32767. They are read through
        ''' GetFieldShort, which takes no sign flag, so these fields have no signed overload.
        ''' </summary>
        Public Property CalcN13() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_027.CalcN13Column), Me.dt750_027.CalcN13Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.CalcN13Column), Value, Me.dt750_027.CalcN13Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This is a Short counter like CalcN13, read with GetFieldShort and without a sign flag.
        ''' </summary>
        Public Property CalcN14DiPeriodo() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_027.CalcN14DiPeriodoColumn), Me.dt750_027.CalcN14DiPeriodoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.CalcN14DiPeriodoColumn), Value, Me.dt750_027.CalcN14DiPeriodoColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcN14Piena() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_027.CalcN14PienaColumn), Me.dt750_027.CalcN14PienaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.CalcN14PienaColumn), Value, Me.dt750_027.CalcN14PienaColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcN14LavAut() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_027.CalcN14LavAutColumn), Me.dt750_027.CalcN14LavAutColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.CalcN14LavAutColumn), Value, Me.dt750_027.CalcN14LavAutColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The N19 and N20 fields come in pairs. Columns c1, c3 and c5 are String codes with no
        ''' sign flag. Columns c2, c4 and c6 are Long amounts with a signed overload. Each code sits
        ''' directly before bridator amount, so c1 goes with c2, c3 with c4, and c5 with c6.
        ''' </summary>
        Public Property N19c1_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.N19c1_2Column), Me.dt750_027.N19c1_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N19c1_2Column), Value, Me.dt750_027.N19c1_2Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This is the amount that pairs with the code in N19c1_2. Bridator plain read passes False, and
        ''' the overload below lets the caller choose the flag.
        ''' </summary>
        Public Property N19c2_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N19c2_2Column), Me.dt750_027.N19c2_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N19c2_2Column), Value, Me.dt750_027.N19c2_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N19c2_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N19c2_2Column), Me.dt750_027.N19c2_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N19c3_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.N19c3_2Column), Me.dt750_027.N19c3_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N19c3_2Column), Value, Me.dt750_027.N19c3_2Column.ColumnName)
            End Set
        End Property
        
        Public Property N19c4_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N19c4_2Column), Me.dt750_027.N19c4_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N19c4_2Column), Value, Me.dt750_027.N19c4_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N19c4_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N19c4_2Column), Me.dt750_027.N19c4_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N19c5_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.N19c5_2Column), Me.dt750_027.N19c5_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N19c5_2Column), Value, Me.dt750_027.N19c5_2Column.ColumnName)
            End Set
        End Property
        
        Public Property N19c6_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N19c6_2Column), Me.dt750_027.N19c6_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N19c6_2Column), Value, Me.dt750_027.N19c6_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N19c6_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N19c6_2Column), Me.dt750_027.N19c6_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The N20 group repeats the N19 layout column for column. A change to one group's code and
        ''' amount pairing must be made in the other group too.
        ''' </summary>
        Public Property N20c1_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.N20c1_2Column), Me.dt750_027.N20c1_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N20c1_2Column), Value, Me.dt750_027.N20c1_2Column.ColumnName)
            End Set
        End Property
        
        Public Property N20c2_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N20c2_2Column), Me.dt750_027.N20c2_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N20c2_2Column), Value, Me.dt750_027.N20c2_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N20c2_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N20c2_2Column), Me.dt750_027.N20c2_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N20c3_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.N20c3_2Column), Me.dt750_027.N20c3_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N20c3_2Column), Value, Me.dt750_027.N20c3_2Column.ColumnName)
            End Set
        End Property
        
        Public Property N20c4_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N20c4_2Column), Me.dt750_027.N20c4_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N20c4_2Column), Value, Me.dt750_027.N20c4_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N20c4_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N20c4_2Column), Me.dt750_027.N20c4_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N20c5_2() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.N20c5_2Column), Me.dt750_027.N20c5_2Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N20c5_2Column), Value, Me.dt750_027.N20c5_2Column.ColumnName)
            End Set
        End Property
        
        Public Property N20c6_2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N20c6_2Column), Me.dt750_027.N20c6_2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N20c6_2Column), Value, Me.dt750_027.N20c6_2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N20c6_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N20c6_2Column), Me.dt750_027.N20c6_2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The N16 amounts all share the same plain and signed read pattern. Each overload must
        ''' name the same column as bridator plain property, because a mismatch reads a different field
        ''' with no error.
        ''' </summary>
        Public Property N16SommeTra() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16SommeTraColumn), Me.dt750_027.N16SommeTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N16SommeTraColumn), Value, Me.dt750_027.N16SommeTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16SommeTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16SommeTraColumn), Me.dt750_027.N16SommeTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16ContrTra() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16ContrTraColumn), Me.dt750_027.N16ContrTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N16ContrTraColumn), Value, Me.dt750_027.N16ContrTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16ContrTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16ContrTraColumn), Me.dt750_027.N16ContrTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16IndenTra() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16IndenTraColumn), Me.dt750_027.N16IndenTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N16IndenTraColumn), Value, Me.dt750_027.N16IndenTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16IndenTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16IndenTraColumn), Me.dt750_027.N16IndenTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16EnasarcoTra() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16EnasarcoTraColumn), Me.dt750_027.N16EnasarcoTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N16EnasarcoTraColumn), Value, Me.dt750_027.N16EnasarcoTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16EnasarcoTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16EnasarcoTraColumn), Me.dt750_027.N16EnasarcoTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16c1Tra() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16c1TraColumn), Me.dt750_027.N16c1TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N16c1TraColumn), Value, Me.dt750_027.N16c1TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16c1Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N16c1TraColumn), Me.dt750_027.N16c1TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This amount has only the plain property, so every read of it passes False and there is
        ''' no overload that takes the flag.
        ''' </summary>
        Public Property N17MutuiAgrTra() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.N17MutuiAgrTraColumn), Me.dt750_027.N17MutuiAgrTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.N17MutuiAgrTraColumn), Value, Me.dt750_027.N17MutuiAgrTraColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase


    '! ************************************************************************** !'
    '! ********************** _750_027_Row Typed Row ************************** !'
    '! ************************************************************************** !'
    Partial Public Class _750_027Row
        Inherits DataRowBase

#Region "Typed Fields"

        ''' <summary>
        ''' Numeric boxes come in pairs: a read/write property and a read-only overload of the same
        ''' name that takes bolNegative. Both halves of a pair must name the same column. When
        ''' adding or renaming a box, change the column in the getter, the setter and the overload
        ''' together.
        ''' </summary>
        Public Property S13_c1() As Long
            Get
                ' The parameterless getter always passes False for the negative flag. Callers that
                ' need the value read with the flag set must use the overload instead.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S13_c1Column), dt750_027.S13_c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                ' The setter hands the value to the base helper together with the column name and
                ' applies no sign or range check of bridator own, so a negative Long is passed on
                ' unchanged.
                MyBase.SetField(MyBase.Item(dt750_027.S13_c1Column), Value, dt750_027.S13_c1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Only the getter is overloaded. This form is ReadOnly, so every write goes through the
        ''' parameterless property.
        ''' </summary>
        Public ReadOnly Property S13_c1(ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative is passed straight through, so calling this with False returns the
                ' same as S13_c1().
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S13_c1Column), dt750_027.S13_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S13_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S13_c4Column), dt750_027.S13_c4Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S13_c4Column), Value, dt750_027.S13_c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S13_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S13_c4Column), dt750_027.S13_c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S14_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S14_c1Column), dt750_027.S14_c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S14_c1Column), Value, dt750_027.S14_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S14_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S14_c1Column), dt750_027.S14_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S14_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S14_c4Column), dt750_027.S14_c4Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S14_c4Column), Value, dt750_027.S14_c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S14_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S14_c4Column), dt750_027.S14_c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S15_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S15_c1Column), dt750_027.S15_c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S15_c1Column), Value, dt750_027.S15_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S15_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S15_c1Column), dt750_027.S15_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S15_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S15_c4Column), dt750_027.S15_c4Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S15_c4Column), Value, dt750_027.S15_c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S15_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S15_c4Column), dt750_027.S15_c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S16_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S16_c1Column), dt750_027.S16_c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S16_c1Column), Value, dt750_027.S16_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S16_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S16_c1Column), dt750_027.S16_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S16_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S16_c4Column), dt750_027.S16_c4Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S16_c4Column), Value, dt750_027.S16_c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S16_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S16_c4Column), dt750_027.S16_c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S17_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S17_c1Column), dt750_027.S17_c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S17_c1Column), Value, dt750_027.S17_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S17_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S17_c1Column), dt750_027.S17_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S17_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S17_c4Column), dt750_027.S17_c4Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S17_c4Column), Value, dt750_027.S17_c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S17_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S17_c4Column), dt750_027.S17_c4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Row 18 exposes columns c2, c3 and c5 rather than c1 and c4; the same getter, setter and
        ''' overload pattern applies.
        ''' </summary>
        Public Property S18_c2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c2Column), dt750_027.S18_c2Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S18_c2Column), Value, dt750_027.S18_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S18_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c2Column), dt750_027.S18_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S18_c3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c3Column), dt750_027.S18_c3Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S18_c3Column), Value, dt750_027.S18_c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S18_c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c3Column), dt750_027.S18_c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S18_c5() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c5Column), dt750_027.S18_c5Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S18_c5Column), Value, dt750_027.S18_c5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S18_c5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S18_c5Column), dt750_027.S18_c5Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This field is a Short, not a Long, and has no bolNegative overload. It is read with
        ''' GetFieldShort, so it stays a separate accessor from S19_DaQuadri even though the names
        ''' differ only by the prefix.
        ''' </summary>
        Public Property CalS19_DaQuadri() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(dt750_027.CalS19_DaQuadriColumn), dt750_027.CalS19_DaQuadriColumn.ColumnName)
            End Get
            Set(Value As Short)
                MyBase.SetField(MyBase.Item(dt750_027.CalS19_DaQuadriColumn), Value, dt750_027.CalS19_DaQuadriColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' S19 has S19_DaQuadri and S19_Man beside the c1 to c4 boxes, each in bridator own column.
        ''' Nothing in this row combines them, so any total or choice between them is left to the
        ''' caller.
        ''' </summary>
        Public Property S19_DaQuadri() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_DaQuadriColumn), dt750_027.S19_DaQuadriColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_DaQuadriColumn), Value, dt750_027.S19_DaQuadriColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_DaQuadri(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_DaQuadriColumn), dt750_027.S19_DaQuadriColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S19_Man() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_ManColumn), dt750_027.S19_ManColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_ManColumn), Value, dt750_027.S19_ManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_Man(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_ManColumn), dt750_027.S19_ManColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S19_c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c1Column), dt750_027.S19_c1Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_c1Column), Value, dt750_027.S19_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c1Column), dt750_027.S19_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S19_c2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c2Column), dt750_027.S19_c2Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_c2Column), Value, dt750_027.S19_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c2Column), dt750_027.S19_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S19_c3() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c3Column), dt750_027.S19_c3Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_c3Column), Value, dt750_027.S19_c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c3Column), dt750_027.S19_c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S19_c4() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c4Column), dt750_027.S19_c4Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S19_c4Column), Value, dt750_027.S19_c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S19_c4Column), dt750_027.S19_c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S20() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S20Column), dt750_027.S20Column.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.S20Column), Value, dt750_027.S20Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S20(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.S20Column), dt750_027.S20Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the only string field. It is read through GetFieldString with no sign flag and
        ''' written as given, so an empty or Nothing value reaches SetField unchanged.
        ''' </summary>
        Public Property SoggOp() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_027.SoggOpColumn), dt750_027.SoggOpColumn.ColumnName)
            End Get
            Set(Value As String)
                MyBase.SetField(MyBase.Item(dt750_027.SoggOpColumn), Value, dt750_027.SoggOpColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' N1NoAde and N2NoAde follow the same pair pattern as the S boxes, with False as the
        ''' default flag in the parameterless getter.
        ''' </summary>
        Public Property N1NoAde() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N1NoAdeColumn), dt750_027.N1NoAdeColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N1NoAdeColumn), Value, dt750_027.N1NoAdeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N1NoAde(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N1NoAdeColumn), dt750_027.N1NoAdeColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N2NoAde() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N2NoAdeColumn), dt750_027.N2NoAdeColumn.ColumnName, False)
            End Get
            Set(Value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N2NoAdeColumn), Value, dt750_027.N2NoAdeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N2NoAde(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N2NoAdeColumn), dt750_027.N2NoAdeColumn.ColumnName, bolNegative)
            End Get
        End Property


#End Region

    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each amount is a pair: this read-write property and a read-only overload that takes
        ''' bolNegative. VB picks between them by argument count, so S18_c5_Ires uses the
        ''' default read and S18_c5_Ires(True) reads with negatives allowed. Writes go only
        ''' through this form without arguments.
        ''' </summary>
        Public Property S18_c5_Ires() As Long
            Get
                ' The plain getter always passes False for the negative flag, so a caller that
                ' needs a figure below zero must use the overload. Changing this literal
                ' changes every plain read of the column. Me(column) indexes the row by the
                ' DataColumn object, not by ordinal, so reordering the table's columns does
                ' not move the value.
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S18_c5_IresColumn), Me.dt750_027.S18_c5_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The setter takes no sign flag. Whether a stored negative comes back depends
                ' on which getter the caller uses.
                MyBase.SetField(Of Long)(Me(Me.dt750_027.S18_c5_IresColumn), value, Me.dt750_027.S18_c5_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S18_c5_Ires(ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative goes straight to the helper, so passing False gives the same
                ' result as the plain getter above.
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S18_c5_IresColumn), Me.dt750_027.S18_c5_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The S19 amounts c1 to c4 are four separate columns. This row neither sums them nor
        ''' checks them against S20_Ires, so any relation between them is up to the caller.
        ''' </summary>
        Public Property S19_c1_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S19_c1_IresColumn), Me.dt750_027.S19_c1_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.S19_c1_IresColumn), value, Me.dt750_027.S19_c1_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_c1_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S19_c1_IresColumn), Me.dt750_027.S19_c1_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S19_c2_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S19_c2_IresColumn), Me.dt750_027.S19_c2_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.S19_c2_IresColumn), value, Me.dt750_027.S19_c2_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_c2_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S19_c2_IresColumn), Me.dt750_027.S19_c2_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S19_c3_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S19_c3_IresColumn), Me.dt750_027.S19_c3_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.S19_c3_IresColumn), value, Me.dt750_027.S19_c3_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_c3_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S19_c3_IresColumn), Me.dt750_027.S19_c3_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S19_c4_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S19_c4_IresColumn), Me.dt750_027.S19_c4_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.S19_c4_IresColumn), value, Me.dt750_027.S19_c4_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S19_c4_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S19_c4_IresColumn), Me.dt750_027.S19_c4_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S20_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S20_IresColumn), Me.dt750_027.S20_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.S20_IresColumn), value, Me.dt750_027.S20_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S20_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S20_IresColumn), Me.dt750_027.S20_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The RF, Tra and Man amounts are three independent columns. Nothing in this row keeps
        ''' them consistent with each other, so a total across them must be built by the caller.
        ''' </summary>
        Public Property ImpSosDedExRF() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ImpSosDedExRFColumn), Me.dt750_027.ImpSosDedExRFColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.ImpSosDedExRFColumn), value, Me.dt750_027.ImpSosDedExRFColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSosDedExRF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ImpSosDedExRFColumn), Me.dt750_027.ImpSosDedExRFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSosDedExTra() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ImpSosDedExTraColumn), Me.dt750_027.ImpSosDedExTraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.ImpSosDedExTraColumn), value, Me.dt750_027.ImpSosDedExTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSosDedExTra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ImpSosDedExTraColumn), Me.dt750_027.ImpSosDedExTraColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSosDedExMan() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ImpSosDedExManColumn), Me.dt750_027.ImpSosDedExManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.ImpSosDedExManColumn), value, Me.dt750_027.ImpSosDedExManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSosDedExMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ImpSosDedExManColumn), Me.dt750_027.ImpSosDedExManColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' N3DaRE and N3DaRE_Ires are separate columns. Writing one never updates the other.
        ''' </summary>
        Public Property N3DaRE() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N3DaREColumn), Me.dt750_027.N3DaREColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N3DaREColumn), value, Me.dt750_027.N3DaREColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N3DaRE(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N3DaREColumn), Me.dt750_027.N3DaREColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N3DaRE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N3DaRE_IresColumn), Me.dt750_027.N3DaRE_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N3DaRE_IresColumn), value, Me.dt750_027.N3DaRE_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N3DaRE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N3DaRE_IresColumn), Me.dt750_027.N3DaRE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The base, Tra and Man erogation amounts are stored independently, like the
        ''' ImpSosDedEx group. Setting one leaves the others unchanged.
        ''' </summary>
        Public Property N17ErogCalam() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N17ErogCalamColumn), Me.dt750_027.N17ErogCalamColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N17ErogCalamColumn), value, Me.dt750_027.N17ErogCalamColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogCalam(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N17ErogCalamColumn), Me.dt750_027.N17ErogCalamColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogCalamTra() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N17ErogCalamTraColumn), Me.dt750_027.N17ErogCalamTraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N17ErogCalamTraColumn), value, Me.dt750_027.N17ErogCalamTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogCalamTra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N17ErogCalamTraColumn), Me.dt750_027.N17ErogCalamTraColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogCalamMan() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N17ErogCalamManColumn), Me.dt750_027.N17ErogCalamManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.N17ErogCalamManColumn), value, Me.dt750_027.N17ErogCalamManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogCalamMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N17ErogCalamManColumn), Me.dt750_027.N17ErogCalamManColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' NumRighiS45 is a Short counter read through GetFieldShort, which takes no negative
        ''' flag. For that reason it has no bolNegative overload, unlike the Long amounts.
        ''' Callers holding an Integer count must narrow it to Short; CShort throws
        ''' OverflowException above 32767 or below -32768.
        ''' </summary>
        Public Property NumRighiS45() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.NumRighiS45Column), Me.dt750_027.NumRighiS45Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Of Short)(Me(Me.dt750_027.NumRighiS45Column), value, Me.dt750_027.NumRighiS45Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' CI_RedE, F, G and D follow the same pair pattern. D being declared after G has no
        ''' effect, because each property targets bridator column by member and not by position.
        ''' </summary>
        Public Property CI_RedE() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.CI_RedEColumn), Me.dt750_027.CI_RedEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.CI_RedEColumn), value, Me.dt750_027.CI_RedEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CI_RedE(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.CI_RedEColumn), Me.dt750_027.CI_RedEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CI_RedF() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.CI_RedFColumn), Me.dt750_027.CI_RedFColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.CI_RedFColumn), value, Me.dt750_027.CI_RedFColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CI_RedF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.CI_RedFColumn), Me.dt750_027.CI_RedFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CI_RedG() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.CI_RedGColumn), Me.dt750_027.CI_RedGColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.CI_RedGColumn), value, Me.dt750_027.CI_RedGColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CI_RedG(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.CI_RedGColumn), Me.dt750_027.CI_RedGColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CI_RedD() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.CI_RedDColumn), Me.dt750_027.CI_RedDColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.CI_RedDColumn), value, Me.dt750_027.CI_RedDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CI_RedD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.CI_RedDColumn), Me.dt750_027.CI_RedDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ReddImmEsIVIE() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddImmEsIVIEColumn), Me.dt750_027.ReddImmEsIVIEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.ReddImmEsIVIEColumn), value, Me.dt750_027.ReddImmEsIVIEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddImmEsIVIE(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddImmEsIVIEColumn), Me.dt750_027.ReddImmEsIVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The two S124 totals use the same Long pair pattern. Reading either without the flag
        ''' uses the default negative handling.
        ''' </summary>
        Public Property S124DetrTotStartUpc3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S124DetrTotStartUpc3Column), Me.dt750_027.S124DetrTotStartUpc3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.S124DetrTotStartUpc3Column), value, Me.dt750_027.S124DetrTotStartUpc3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S124DetrTotStartUpc3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S124DetrTotStartUpc3Column), Me.dt750_027.S124DetrTotStartUpc3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S124DetrTotPMc4() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S124DetrTotPMc4Column), Me.dt750_027.S124DetrTotPMc4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.S124DetrTotPMc4Column), value, Me.dt750_027.S124DetrTotPMc4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S124DetrTotPMc4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S124DetrTotPMc4Column), Me.dt750_027.S124DetrTotPMc4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpDaPDS is stored as Short, like NumRighiS45, not as Long like the other amounts.
        ''' It is therefore limited to -32768 to 32767 and has no negative-read overload; a Long
        ''' value must be narrowed before it can be assigned here.
        ''' </summary>
        Public Property ImpDaPDS() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.ImpDaPDSColumn), Me.dt750_027.ImpDaPDSColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Of Short)(Me(Me.dt750_027.ImpDaPDSColumn), value, Me.dt750_027.ImpDaPDSColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_027Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each accessor passes the helper both the cell and the column name. The name comes from
        ''' the DataColumn itself, so renaming a column needs no edit here.
        ''' </summary>
        Public Property NumRighiS45c15() As Short
            Get
                Return GetFieldShort(Me(dt750_027.NumRighiS45c15Column), dt750_027.NumRighiS45c15Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Of Short)(Me(dt750_027.NumRighiS45c15Column), value, dt750_027.NumRighiS45c15Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The parameterless getter always passes False for bolNegative. Callers that need True use
        ''' the read-only overload below, and writes always go through this property.
        ''' </summary>
        Public Property S45RecACEInn_Tot() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45RecACEInn_TotColumn), dt750_027.S45RecACEInn_TotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Of Long)(Me(dt750_027.S45RecACEInn_TotColumn), value, dt750_027.S45RecACEInn_TotColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overloads the same property by parameter. It has no setter, so it only changes how
        ''' the value is read. N26DiCui30Tra, N26DiCui60Tra and ReddImmEsSeq follow the same
        ''' pattern.
        ''' </summary>
        Public ReadOnly Property S45RecACEInn_Tot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45RecACEInn_TotColumn), dt750_027.S45RecACEInn_TotColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26DiCui30Tra() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N26DiCui30TraColumn), dt750_027.N26DiCui30TraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Of Long)(Me(dt750_027.N26DiCui30TraColumn), value, dt750_027.N26DiCui30TraColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26DiCui30Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N26DiCui30TraColumn), dt750_027.N26DiCui30TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26DiCui60Tra() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N26DiCui60TraColumn), dt750_027.N26DiCui60TraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Of Long)(Me(dt750_027.N26DiCui60TraColumn), value, dt750_027.N26DiCui60TraColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26DiCui60Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N26DiCui60TraColumn), dt750_027.N26DiCui60TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddImmEsSeq() As Long
            Get
                Return GetFieldlong(Me(dt750_027.ReddImmEsSeqColumn), dt750_027.ReddImmEsSeqColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Of Long)(Me(dt750_027.ReddImmEsSeqColumn), value, dt750_027.ReddImmEsSeqColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddImmEsSeq(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.ReddImmEsSeqColumn), dt750_027.ReddImmEsSeqColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The Sys_ accessors have no bolNegative overload. The same three Sys_ names also appear
        ''' as columns of 750_034 below.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return GetFieldString(Me(dt750_027.Sys_NumArcColumn), dt750_027.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_027.Sys_NumArcColumn), value, dt750_027.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_Identity() As Integer
            Get
                Return GetFieldInt(Me(dt750_027.Sys_IdentityColumn), dt750_027.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                SetField(Of Integer)(Me(dt750_027.Sys_IdentityColumn), value, dt750_027.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_NumDic() As Integer
            Get
                Return GetFieldInt(Me(dt750_027.Sys_NumDicColumn), dt750_027.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                SetField(Of Integer)(Me(dt750_027.Sys_NumDicColumn), value, dt750_027.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

    <DebuggerStepThrough()>
    Partial Public Class _750_034DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' There is one field per column of 750_034, and the order does not follow the X row
        ''' numbers. For example, the X20 and X19 fields come near the end.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcCalc_X As DataColumn
        Private dcForzaQuadro As DataColumn
        Private dcIniUtiCre As DataColumn
        ''' <summary>
        ''' The X rows do not share one suffix set. Only X1, X2, X14, X20, X24 and X25 carry Cred,
        ''' and X4, X4A, X5, X7, X15, X19 and X21 have no Comp.
        ''' </summary>
        Private dcX1_DI As DataColumn
        ''' <summary>
        ''' X1, X14, X24 and X25 each pair a _DI column with a _Da column named after another row
        ''' code (RT, RQ, RW).
        ''' </summary>
        Private dcX1_DaRT As DataColumn
        Private dcX1Debito As DataColumn
        Private dcX1Cred As DataColumn
        Private dcX1Ecc As DataColumn
        Private dcX1Rimb As DataColumn
        Private dcX1Comp As DataColumn
        Private dcX2Debito As DataColumn
        Private dcX2Cred As DataColumn
        Private dcX2Ecc As DataColumn
        Private dcX2Rimb As DataColumn
        Private dcX2Comp As DataColumn
        Private dcX3Debito As DataColumn
        Private dcX3Ecc As DataColumn
        Private dcX3Rimb As DataColumn
        Private dcX3Comp As DataColumn
        Private dcX4Debito As DataColumn
        Private dcX4Ecc As DataColumn
        Private dcX4Rimb As DataColumn
        Private dcX4ADebito As DataColumn
        Private dcX4AEcc As DataColumn
        Private dcX4ARimb As DataColumn
        Private dcX5Debito As DataColumn
        Private dcX5Ecc As DataColumn
        Private dcX5Rimb As DataColumn
        Private dcX6Debito As DataColumn
        Private dcX6Ecc As DataColumn
        Private dcX6Rimb As DataColumn
        Private dcX6Comp As DataColumn
        Private dcX7Debito As DataColumn
        Private dcX7Ecc As DataColumn
        Private dcX7Rimb As DataColumn
        Private dcX8Debito As DataColumn
        Private dcX8Ecc As DataColumn
        Private dcX8Rimb As DataColumn
        Private dcX8Comp As DataColumn
        Private dcX9Debito As DataColumn
        Private dcX9Ecc As DataColumn
        Private dcX9Rimb As DataColumn
        Private dcX9Comp As DataColumn
        Private dcX10Debito As DataColumn
        Private dcX10Ecc As DataColumn
        Private dcX10Rimb As DataColumn
        Private dcX10Comp As DataColumn
        Private dcX11Debito As DataColumn
        Private dcX11Ecc As DataColumn
        Private dcX11Rimb As DataColumn
        Private dcX11Comp As DataColumn
        Private dcX12Debito As DataColumn
        Private dcX12Ecc As DataColumn
        Private dcX12Rimb As DataColumn
        Private dcX12Comp As DataColumn
        Private dcX13Debito As DataColumn
        Private dcX13Ecc As DataColumn
        Private dcX13Rimb As DataColumn
        Private dcX13Comp As DataColumn
        Private dcX14_DI As DataColumn
        Private dcX14_DaRQ As DataColumn
        Private dcX14Debito As DataColumn
        Private dcX14Cred As DataColumn
        Private dcX14Ecc As DataColumn
        Private dcX14Rimb As DataColumn
        Private dcX14Comp As DataColumn
        Private dcX15Debito As DataColumn
        Private dcX15Ecc As DataColumn
        Private dcX15Rimb As DataColumn
        Private dcX16Debito As DataColumn
        Private dcX16Ecc As DataColumn
        Private dcX16Rimb As DataColumn
        Private dcX16Comp As DataColumn
        Private dcX17Debito As DataColumn
        Private dcX17Ecc As DataColumn
        Private dcX17Rimb As DataColumn
        Private dcX17Comp As DataColumn
        Private dcX18Debito As DataColumn
        Private dcX18Ecc As DataColumn
        Private dcX18Rimb As DataColumn
        Private dcX18Comp As DataColumn
        Private dcX21Debito As DataColumn
        Private dcX21Ecc As DataColumn
        Private dcX21Rimb As DataColumn
        Private dcX24_DI As DataColumn
        Private dcX24_DaRW As DataColumn
        Private dcX24Debito As DataColumn
        Private dcX24Cred As DataColumn
        Private dcX24Ecc As DataColumn
        Private dcX24Rimb As DataColumn
        Private dcX24Comp As DataColumn
        Private dcX25_DI As DataColumn
        Private dcX25_DaRW As DataColumn
        Private dcX25Debito As DataColumn
        Private dcX25Cred As DataColumn
        Private dcX25Ecc As DataColumn
        Private dcX25Rimb As DataColumn
        Private dcX25Comp As DataColumn
        Private dcSezIITotComp As DataColumn
        Private dcNumRighi_SezII As DataColumn
        Private dcUtiCreQuaRQ As DataColumn
        Private dcUtiCreAltri_I As DataColumn
        Private dcUtiCreAltri_III As DataColumn
        Private dcModCompInt As DataColumn
        Private dcSezII_EccCre As DataColumn
        Private dcSezII_Rimb As DataColumn
        Private dcX35EsoneroGar As DataColumn
        Private dcX35Firma As DataColumn
        Private dcX35Interpello As DataColumn
        Private dcX35_A As DataColumn
        Private dcX35_B As DataColumn
        Private dcX35_C As DataColumn
        Private dcX35Firma_2 As DataColumn
        Private dcNumModSezIV As DataColumn
        Private dcTotSez_IV As DataColumn
        Private dcX51Ecc As DataColumn
        Private dcX51DiCui As DataColumn
        Private dcX51Rit As DataColumn
        Private dcX51CreRimb As DataColumn
        Private dcX51CreUt As DataColumn
        Private dcIrap_Cred As DataColumn
        Private dcIrap_Ecc As DataColumn
        Private dcIrap_Rimb As DataColumn
        Private dcIrap_Comp As DataColumn
        Private dcRipTributi As DataColumn
        Private dcTotCreF24_RX As DataColumn
        Private dcTotCreF24_IQ As DataColumn
        Private dcIS90 As DataColumn
        Private dcTotCreF24 As DataColumn
        Private dcImpSosRidEsPrec As DataColumn
        Private dcImpSosRidEsCorr As DataColumn
        Private dcImpSosRidRate As DataColumn
        Private dcFlagUtiCre As DataColumn
        Private dcSalIrap As DataColumn
        Private dcAcc1Irap As DataColumn
        Private dcImpSostQ49 As DataColumn
        Private dcAcc1Etica As DataColumn
        Private dcSalIVAFE As DataColumn
        Private dcAcc1IVAFE As DataColumn
        Private dcSalIVIE As DataColumn
        Private dcAcc1IVIE As DataColumn
        Private dcDirCamPrinc As DataColumn
        Private dcDirCamUniLoc As DataColumn
        Private dcDirCamTot As DataColumn
        Private dcIvaStuE As DataColumn
        Private dcIvaStuF As DataColumn
        Private dcIvaStuG As DataColumn
        Private dcIvaStu As DataColumn
        Private dcSalSostQ8 As DataColumn
        Private dcImpSostQ14 As DataColumn
        Private dcImpSostQ19Man As DataColumn
        Private dcImpSostQ19 As DataColumn
        Private dcImpSostQ24 As DataColumn
        Private dcImpSostQ25c4 As DataColumn
        Private dcImpSostQ25c6 As DataColumn
        Private dcImpSostQ28 As DataColumn
        Private dcImpSostQ69_1 As DataColumn
        Private dcImpSosNoleggio As DataColumn
        Private dcImpSostQ97 As DataColumn
        Private dcImpSostQ98 As DataColumn
        Private dcDataScad As DataColumn
        Private dcImpAdegEsIni_Giu As DataColumn
        Private dcSalSostT10 As DataColumn
        Private dcSalSostT29 As DataColumn
        Private dcSalSostT39 As DataColumn
        Private dcSalSostT105T106_II As DataColumn
        Private dcSalSostT107T108 As DataColumn
        Private dcImpUtiliAssogRM As DataColumn
        Private dcSalSostM17 As DataColumn
        Private dcSalSostM18 As DataColumn
        Private dcSostM_SezVII As DataColumn
        Private dcSostM_SezVII_I As DataColumn
        Private dcImpSost20_Q14_5 As DataColumn
        Private dcImpSost20_Q92_5 As DataColumn
        Private dcImpSost20_Q93_5 As DataColumn
        Private dcImpSost21_Q14_4 As DataColumn
        Private dcImpSost22_Q14_3 As DataColumn
        Private dcImpSost22_Q19_3 As DataColumn
        Private dcImpSost22_Q19_3Rid As DataColumn
        Private dcImpSost22_Q24_3 As DataColumn
        Private dcImpSost22_Q92_III As DataColumn
        Private dcImpSost22_Q93_3 As DataColumn
        Private dcImpSost22_Q100_3 As DataColumn
        Private dcImpSost22_Q110_3 As DataColumn
        Private dcTotSaldo As DataColumn
        Private dcTotCreDimI As DataColumn
        Private dcTotVersI As DataColumn
        Private dcAcc2Irap As DataColumn
        Private dcAcc2Etica As DataColumn
        Private dcAcc2IVAFE As DataColumn
        Private dcAcc2IVIE As DataColumn
        Private dcAcc2Cripto As DataColumn
        Private dcTot2Acc As DataColumn
        Private dcTotCreDimII As DataColumn
        Private dcTotVersII As DataColumn
        Private dcTotVers As DataColumn
        Private dcImpSost21_Q14_5 As DataColumn
        Private dcImpSost22_Q14_4 As DataColumn
        Private dcImpSost22_Q14_5 As DataColumn
        Private dcImpSost22_Q92_5 As DataColumn
        Private dcImpSost22_Q92_6 As DataColumn
        Private dcImpSost22_Q93_5 As DataColumn
        Private dcImpSost22_Q93_6 As DataColumn
        Private dcImpSost22_Q110_5 As DataColumn
        Private dcImpSost22_Q110_6 As DataColumn
        Private dcImpSost23_Q14_3 As DataColumn
        Private dcImpSost23_Q14_4 As DataColumn
        Private dcImpSost23_Q14_5 As DataColumn
        Private dcImpSost23_Q19_3 As DataColumn
        Private dcImpSost23_Q19_3Rid As DataColumn
        Private dcImpSost23_Q24_3 As DataColumn
        Private dcImpSost23_RM_3NovNew As DataColumn
        Private dcImpSost23_RT_3NovNew As DataColumn
        Private dcImpSost23_RT_3GiuNew As DataColumn
        Private dcImpSosResidua As DataColumn
        Private dcAnnotazioni As DataColumn
        Private dcCalc_Cam As DataColumn
        Private dcTipoSez As DataColumn
        Private dcCodEnteLoc As DataColumn
        Private dcPercMagg As DataColumn
        Private dcImpMagg As DataColumn
        Private dcTipoSogg As DataColumn
        Private dcTipoCateg As DataColumn
        Private dcConfFatt As DataColumn
        Private dcCalc_Fatt As DataColumn
        Private dcE_Fatturato As DataColumn
        Private dcIscritto As DataColumn
        Private dcIscrittoREA As DataColumn
        Private dcDirCamDovuto As DataColumn
        Private dcDirCamVers As DataColumn
        Private dcNumUniLoc As DataColumn
        Private dcDirCamDovLoc As DataColumn
        Private dcDirCamVersSede As DataColumn
        Private dcDirCamAnnoRif As DataColumn
        Private dcDirAnnuo As DataColumn
        Private dcDirAnnuoTot As DataColumn
        Private dcPagato As DataColumn
        ''' <summary>
        ''' The columns ending in P and those ending in D repeat much of the same totals layout
        ''' (SalIrap, Acc1Irap, SalAltreImp, TotSal, TotCreDimI, TotVersI and the second-instalment
        ''' totals). The D group adds IvaParD, IvaStuD and TotMagStudiD.
        ''' </summary>
        Private dcSalIrapP As DataColumn
        Private dcAcc1IrapP As DataColumn
        Private dcSalAltreImpP As DataColumn
        Private dcTotSalP As DataColumn
        Private dcTotCreDimIP As DataColumn
        Private dcTotVersIP As DataColumn
        Private dcAcc2IrapP As DataColumn
        Private dcAcc2EticaP As DataColumn
        Private dcTot2AccP As DataColumn
        Private dcTotCreDimIIP As DataColumn
        Private dcTotVersIIP As DataColumn
        Private dcTotVersP As DataColumn
        Private dcSalIrapD As DataColumn
        Private dcAcc1IrapD As DataColumn
        Private dcIvaParD As DataColumn
        Private dcIvaStuD As DataColumn
        Private dcTotMagStudiD As DataColumn
        Private dcSalAltreImpD As DataColumn
        Private dcTotSalD As DataColumn
        Private dcTotCreDimID As DataColumn
        Private dcTotVersID As DataColumn
        Private dcAcc2IrapD As DataColumn
        Private dcAcc2EticaD As DataColumn
        Private dcTot2AccD As DataColumn
        Private dcTotCreDimIID As DataColumn
        Private dcTotVersIID As DataColumn
        Private dcTotVersD As DataColumn
        Private dcSaldoDebCred As DataColumn
        Private dcIva_No241 As DataColumn
        Private dcIva_NoVistoConf As DataColumn
        Private dcCreImp As DataColumn
        Private dcIR30 As DataColumn
        Private dcPrato As DataColumn
        Private dcW2_CalcCredIRES As DataColumn
        Private dcW_CalcCredIRES As DataColumn
        Private dcW8_CalcCredIRES As DataColumn
        Private dcTipoCalcolo As DataColumn
        Private dcCalc_RavvAcc As DataColumn
        Private dcIAccIrap_Prec As DataColumn
        Private dcIIAccIrap_Prec As DataColumn
        Private dcIAccIrapVers_Prec As DataColumn
        Private dcIIAccIrapVers_Prec As DataColumn
        Private dcIAccIrap_Ric As DataColumn
        Private dcIIAccIrap_Ric As DataColumn
        Private dcR_IAccIrap_Prec As DataColumn
        Private dcR_IIAccIrap_Prec As DataColumn
        Private dcImpSostQ96 As DataColumn
        Private dcImpSost24_Q96 As DataColumn
        Private dcImpSost24_Q97 As DataColumn
        Private dcImpSost23_Q92Min3_3 As DataColumn
        Private dcImpSost23_Q92Sup3_5 As DataColumn
        Private dcImpSost23_Q92Sup3_6 As DataColumn
        Private dcImpSost23_Q93Min3_3 As DataColumn
        Private dcImpSost23_Q93Sup3_5 As DataColumn
        Private dcImpSost23_Q93Sup3_6 As DataColumn
        Private dcImpSost24_Q14_2 As DataColumn
        Private dcImpSost24_Q14_3 As DataColumn
        Private dcImpSost24_Q14_4 As DataColumn
        Private dcImpSost24_Q14_5 As DataColumn
        Private dcImpSost24_Q19_2 As DataColumn
        Private dcImpSost24_Q19_2Rid As DataColumn
        Private dcImpSost24_Q19_3 As DataColumn
        Private dcImpSost24_Q19_3Rid As DataColumn
        Private dcImpSost24_Q24_2 As DataColumn
        Private dcImpSost24_Q24_3 As DataColumn
        Private dcImpSost24_RM_3Nov As DataColumn
        Private dcImpSost24_RM_2Giu As DataColumn
        Private dcImpSost24_RM_3Giu As DataColumn
        Private dcImpSost24_RT105 As DataColumn
        Private dcImpSost24_RT107 As DataColumn
        Private dcImpAdegEsIni As DataColumn
        Private dcX20Debito As DataColumn
        Private dcX20Cred As DataColumn
        Private dcX20Ecc As DataColumn
        Private dcX20Rimb As DataColumn
        Private dcX20Comp As DataColumn
        Private dcImpCripto As DataColumn
        Private dcAcc1Cripto As DataColumn
        Private dcImpSost23_Q14_2 As DataColumn
        Private dcImpSost23_Q19_2 As DataColumn
        Private dcImpSost23_Q19_2Rid As DataColumn
        Private dcImpSost23_Q24_2 As DataColumn
        Private dcDaVers23_RM_Nov_2 As DataColumn
        Private dcDaVers23_RT105_Nov_2 As DataColumn
        Private dcDaVers23_RT107_Set_2 As DataColumn
        Private dcImpSost23_Q92_2 As DataColumn
        Private dcImpSost23_Q92_3 As DataColumn
        Private dcImpSost23_Q93_2 As DataColumn
        Private dcImpSost23_Q93_3 As DataColumn
        Private dcImpSost23_Q92_4 As DataColumn
        Private dcImpSost23_Q93_4 As DataColumn
        Private dcX19Debito As DataColumn
        Private dcX19Ecc As DataColumn
        Private dcX19Rimb As DataColumn
        ''' <summary>
        ''' Sys_NumArc, Sys_Identity and Sys_NumDic are also exposed by the 750_027 row above.
        ''' </summary>
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Because this constructor is Friend, only code in this assembly can create the table. It
        ''' fixes the table name and builds the columns through InitClass before the base properties
        ''' are assigned.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_034")
            InitClass()
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            ' Both constructors assign the same values to the same properties. A change to one
            ' must be copied to the other, or tables built through different paths will disagree.
            OrdineAggiornamento = 2
            ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Only the name is taken from the given table. Bridator columns and rows are not copied, and
        ''' InitClass is not called here, so this constructor leaves the column fields unset.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 2
            ProgramNs = "obbedor"
        End Sub

    End Class

End Class

Partial Public Class ds750_Obbligatori
	Inherits DataSetBase


	Partial Public Class _750_034DataTable
		Inherits DataTableBase
		Implements IEnumerable

		''' <summary>
		''' Builds the whole schema of this table in one pass. Columns get their ordinals in the
		''' order they are added here, so ItemArray, ordinal indexers and any code that reads
		''' columns by position depend on this sequence. Put a new column at the end rather than
		''' in the middle, or every later ordinal moves by one. Every column is created with a
		''' null expression, so each value here is stored rather than computed. No column gets a
		''' DefaultValue, so a new row holds DBNull everywhere except Sys_Identity.
		''' </summary>
		Private Sub InitClass()

			' MappingType.Element makes WriteXml and ReadXml carry each column as a child
			' element named after the column. Renaming a column therefore changes the XML
			' shape, and earlier XML no longer maps onto it by name.
			dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, MappingType.Element)
			' MaxLength applies only to string columns. Assigning a longer string throws
			' instead of truncating, so a two-character value here fails. An empty string fits
			' and is a different value from DBNull.
			dcFLAG.MaxLength = 1
			Me.Columns.Add(dcFLAG)

			dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, MappingType.Element)
			' The six-character limit is checked on assignment; the column does not check the
			' content or format of the text, only bridator length.
			dcDatVar.MaxLength = 6
			Me.Columns.Add(dcDatVar)

			dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, MappingType.Element)
			dcOraVar.MaxLength = 4
			Me.Columns.Add(dcOraVar)

			dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, MappingType.Element)
			dcFlagEdit.MaxLength = 1
			Me.Columns.Add(dcFlagEdit)

			' ChiavePadre is one of the three columns in the table key added at the end of
			' this method. Setting that key also makes this column refuse DBNull. Bridator
			' four-character limit applies to every key value, so keys taken from a parent
			' table must fit within it.
			dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, MappingType.Element)
			dcChiavePadre.MaxLength = 4
			' ExtendedProperties is a free-form bag. ADO.NET enforces nothing from the PK
			' entry and only carries it along, for example when the schema is written out.
			' Only code that reads this entry sees it. The key that is actually enforced is
			' the UniqueConstraint at the end of this method, and that key also includes
			' Sys_NumArc.
			dcChiavePadre.ExtendedProperties.Add("PK", True)
			Me.Columns.Add(dcChiavePadre)

			' ChiaveCustom is the second key column. With ChiavePadre and Sys_NumArc, it must
			' form a combination that no other row in the table has.
			dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, MappingType.Element)
			dcChiaveCustom.MaxLength = 3
			dcChiaveCustom.ExtendedProperties.Add("PK", True)
			Me.Columns.Add(dcChiaveCustom)

			' Int16 holds -32768 to 32767. An assigned value outside that range fails
			' conversion and throws, with no wrapping. The same limit applies to every Int16
			' column below.
			dcCalc_X = New DataColumn("Calc_X", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcCalc_X)

			dcForzaQuadro = New DataColumn("ForzaQuadro", GetType(String), Nothing, MappingType.Element)
			dcForzaQuadro.MaxLength = 1
			Me.Columns.Add(dcForzaQuadro)

			dcIniUtiCre = New DataColumn("IniUtiCre", GetType(String), Nothing, MappingType.Element)
			dcIniUtiCre.MaxLength = 6
			Me.Columns.Add(dcIniUtiCre)

			' The Int64 columns hold whole numbers only. An assigned value is converted to
			' Int64, so a fractional part does not survive, and a value beyond the Int64 range
			' throws. Use the Decimal columns further down for amounts that need fractions.
			dcX1_DI = New DataColumn("X1_DI", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX1_DI)

			dcX1_DaRT = New DataColumn("X1_DaRT", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX1_DaRT)

			' Not every numbered group gets the same set of columns: X1 has Cred, while X3 has
			' no Cred column. Code that loops over the groups by building column names must
			' skip names that are not defined here, or the lookup fails.
			dcX1Debito = New DataColumn("X1Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX1Debito)

			dcX1Cred = New DataColumn("X1Cred", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX1Cred)

			dcX1Ecc = New DataColumn("X1Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX1Ecc)

			dcX1Rimb = New DataColumn("X1Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX1Rimb)

			dcX1Comp = New DataColumn("X1Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX1Comp)

			dcX2Debito = New DataColumn("X2Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX2Debito)

			dcX2Cred = New DataColumn("X2Cred", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX2Cred)

			dcX2Ecc = New DataColumn("X2Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX2Ecc)

			dcX2Rimb = New DataColumn("X2Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX2Rimb)

			dcX2Comp = New DataColumn("X2Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX2Comp)

			dcX3Debito = New DataColumn("X3Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX3Debito)

			dcX3Ecc = New DataColumn("X3Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX3Ecc)

			dcX3Rimb = New DataColumn("X3Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX3Rimb)

			dcX3Comp = New DataColumn("X3Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX3Comp)

			dcX4Debito = New DataColumn("X4Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX4Debito)

			dcX4Ecc = New DataColumn("X4Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX4Ecc)

			dcX4Rimb = New DataColumn("X4Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX4Rimb)

			dcX4ADebito = New DataColumn("X4ADebito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX4ADebito)

			dcX4AEcc = New DataColumn("X4AEcc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX4AEcc)

			dcX4ARimb = New DataColumn("X4ARimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX4ARimb)

			dcX5Debito = New DataColumn("X5Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX5Debito)

			dcX5Ecc = New DataColumn("X5Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX5Ecc)

			dcX5Rimb = New DataColumn("X5Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX5Rimb)

			dcX6Debito = New DataColumn("X6Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX6Debito)

			dcX6Ecc = New DataColumn("X6Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX6Ecc)

			dcX6Rimb = New DataColumn("X6Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX6Rimb)

			dcX6Comp = New DataColumn("X6Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX6Comp)

			dcX7Debito = New DataColumn("X7Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX7Debito)

			dcX7Ecc = New DataColumn("X7Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX7Ecc)

			dcX7Rimb = New DataColumn("X7Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX7Rimb)

			dcX8Debito = New DataColumn("X8Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX8Debito)

			dcX8Ecc = New DataColumn("X8Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX8Ecc)

			dcX8Rimb = New DataColumn("X8Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX8Rimb)

			dcX8Comp = New DataColumn("X8Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX8Comp)

			dcX9Debito = New DataColumn("X9Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX9Debito)

			dcX9Ecc = New DataColumn("X9Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX9Ecc)

			dcX9Rimb = New DataColumn("X9Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX9Rimb)

			dcX9Comp = New DataColumn("X9Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX9Comp)

			dcX10Debito = New DataColumn("X10Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX10Debito)

			dcX10Ecc = New DataColumn("X10Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX10Ecc)

			dcX10Rimb = New DataColumn("X10Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX10Rimb)

			dcX10Comp = New DataColumn("X10Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX10Comp)

			dcX11Debito = New DataColumn("X11Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX11Debito)

			dcX11Ecc = New DataColumn("X11Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX11Ecc)

			dcX11Rimb = New DataColumn("X11Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX11Rimb)

			dcX11Comp = New DataColumn("X11Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX11Comp)

			dcX12Debito = New DataColumn("X12Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX12Debito)

			dcX12Ecc = New DataColumn("X12Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX12Ecc)

			dcX12Rimb = New DataColumn("X12Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX12Rimb)

			dcX12Comp = New DataColumn("X12Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX12Comp)

			dcX13Debito = New DataColumn("X13Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX13Debito)

			dcX13Ecc = New DataColumn("X13Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX13Ecc)

			dcX13Rimb = New DataColumn("X13Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX13Rimb)

			dcX13Comp = New DataColumn("X13Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX13Comp)

			dcX14_DI = New DataColumn("X14_DI", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX14_DI)

			dcX14_DaRQ = New DataColumn("X14_DaRQ", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX14_DaRQ)

			dcX14Debito = New DataColumn("X14Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX14Debito)

			dcX14Cred = New DataColumn("X14Cred", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX14Cred)

			dcX14Ecc = New DataColumn("X14Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX14Ecc)

			dcX14Rimb = New DataColumn("X14Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX14Rimb)

			dcX14Comp = New DataColumn("X14Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX14Comp)

			dcX15Debito = New DataColumn("X15Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX15Debito)

			dcX15Ecc = New DataColumn("X15Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX15Ecc)

			dcX15Rimb = New DataColumn("X15Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX15Rimb)

			dcX16Debito = New DataColumn("X16Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX16Debito)

			dcX16Ecc = New DataColumn("X16Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX16Ecc)

			dcX16Rimb = New DataColumn("X16Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX16Rimb)

			dcX16Comp = New DataColumn("X16Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX16Comp)

			dcX17Debito = New DataColumn("X17Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX17Debito)

			dcX17Ecc = New DataColumn("X17Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX17Ecc)

			dcX17Rimb = New DataColumn("X17Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX17Rimb)

			dcX17Comp = New DataColumn("X17Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX17Comp)

			dcX18Debito = New DataColumn("X18Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX18Debito)

			dcX18Ecc = New DataColumn("X18Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX18Ecc)

			dcX18Rimb = New DataColumn("X18Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX18Rimb)

			dcX18Comp = New DataColumn("X18Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX18Comp)

			' The numbers in these names skip some values; after X18 the next group here is
			' X21. X19 and X20 are added near the end of the method, so their ordinals sit
			' after the Decimal columns and not between X18 and X21.
			dcX21Debito = New DataColumn("X21Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX21Debito)

			dcX21Ecc = New DataColumn("X21Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX21Ecc)

			dcX21Rimb = New DataColumn("X21Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX21Rimb)

			dcX24_DI = New DataColumn("X24_DI", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX24_DI)

			dcX24_DaRW = New DataColumn("X24_DaRW", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX24_DaRW)

			dcX24Debito = New DataColumn("X24Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX24Debito)

			dcX24Cred = New DataColumn("X24Cred", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX24Cred)

			dcX24Ecc = New DataColumn("X24Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX24Ecc)

			dcX24Rimb = New DataColumn("X24Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX24Rimb)

			dcX24Comp = New DataColumn("X24Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX24Comp)

			dcX25_DI = New DataColumn("X25_DI", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX25_DI)

			dcX25_DaRW = New DataColumn("X25_DaRW", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX25_DaRW)

			dcX25Debito = New DataColumn("X25Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX25Debito)

			dcX25Cred = New DataColumn("X25Cred", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX25Cred)

			dcX25Ecc = New DataColumn("X25Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX25Ecc)

			dcX25Rimb = New DataColumn("X25Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX25Rimb)

			dcX25Comp = New DataColumn("X25Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX25Comp)

			' With no expression set, this column is not recomputed from the X columns.
			' Whatever fills it must keep it in step with the values it depends on.
			dcSezIITotComp = New DataColumn("SezIITotComp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcSezIITotComp)

			' This is a count held as Int16, so it is limited to 32767 like the other Int16
			' columns.
			dcNumRighi_SezII = New DataColumn("NumRighi_SezII", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcNumRighi_SezII)

			dcUtiCreQuaRQ = New DataColumn("UtiCreQuaRQ", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcUtiCreQuaRQ)

			dcUtiCreAltri_I = New DataColumn("UtiCreAltri_I", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcUtiCreAltri_I)

			dcUtiCreAltri_III = New DataColumn("UtiCreAltri_III", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcUtiCreAltri_III)

			dcModCompInt = New DataColumn("ModCompInt", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcModCompInt)

			dcSezII_EccCre = New DataColumn("SezII_EccCre", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcSezII_EccCre)

			dcSezII_Rimb = New DataColumn("SezII_Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcSezII_Rimb)

			dcX35EsoneroGar = New DataColumn("X35EsoneroGar", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcX35EsoneroGar)

			dcX35Firma = New DataColumn("X35Firma", GetType(String), Nothing, MappingType.Element)
			dcX35Firma.MaxLength = 1
			Me.Columns.Add(dcX35Firma)

			dcX35Interpello = New DataColumn("X35Interpello", GetType(String), Nothing, MappingType.Element)
			dcX35Interpello.MaxLength = 1
			Me.Columns.Add(dcX35Interpello)

			dcX35_A = New DataColumn("X35_A", GetType(String), Nothing, MappingType.Element)
			dcX35_A.MaxLength = 1
			Me.Columns.Add(dcX35_A)

			dcX35_B = New DataColumn("X35_B", GetType(String), Nothing, MappingType.Element)
			dcX35_B.MaxLength = 1
			Me.Columns.Add(dcX35_B)

			dcX35_C = New DataColumn("X35_C", GetType(String), Nothing, MappingType.Element)
			dcX35_C.MaxLength = 1
			Me.Columns.Add(dcX35_C)

			dcX35Firma_2 = New DataColumn("X35Firma_2", GetType(String), Nothing, MappingType.Element)
			dcX35Firma_2.MaxLength = 1
			Me.Columns.Add(dcX35Firma_2)

			dcNumModSezIV = New DataColumn("NumModSezIV", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcNumModSezIV)

			dcTotSez_IV = New DataColumn("TotSez_IV", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotSez_IV)

			dcX51Ecc = New DataColumn("X51Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX51Ecc)

			dcX51DiCui = New DataColumn("X51DiCui", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX51DiCui)

			dcX51Rit = New DataColumn("X51Rit", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX51Rit)

			dcX51CreRimb = New DataColumn("X51CreRimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX51CreRimb)

			dcX51CreUt = New DataColumn("X51CreUt", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX51CreUt)

			dcIrap_Cred = New DataColumn("Irap_Cred", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcIrap_Cred)

			dcIrap_Ecc = New DataColumn("Irap_Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcIrap_Ecc)

			dcIrap_Rimb = New DataColumn("Irap_Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcIrap_Rimb)

			dcIrap_Comp = New DataColumn("Irap_Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcIrap_Comp)

			dcRipTributi = New DataColumn("RipTributi", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcRipTributi)

			' Decimal columns keep the exact value assigned, with up to 28 to 29 significant
			' digits. The column does not round to a fixed number of places, so 10.005 stays
			' 10.005 until code rounds it.
			dcTotCreF24_RX = New DataColumn("TotCreF24_RX", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreF24_RX)

			dcTotCreF24_IQ = New DataColumn("TotCreF24_IQ", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreF24_IQ)

			dcIS90 = New DataColumn("IS90", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIS90)

			dcTotCreF24 = New DataColumn("TotCreF24", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreF24)

			dcImpSosRidEsPrec = New DataColumn("ImpSosRidEsPrec", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSosRidEsPrec)

			dcImpSosRidEsCorr = New DataColumn("ImpSosRidEsCorr", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSosRidEsCorr)

			dcImpSosRidRate = New DataColumn("ImpSosRidRate", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSosRidRate)

			dcFlagUtiCre = New DataColumn("FlagUtiCre", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcFlagUtiCre)

			dcSalIrap = New DataColumn("SalIrap", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalIrap)

			dcAcc1Irap = New DataColumn("Acc1Irap", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc1Irap)

			dcImpSostQ49 = New DataColumn("ImpSostQ49", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ49)

			dcAcc1Etica = New DataColumn("Acc1Etica", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc1Etica)

			dcSalIVAFE = New DataColumn("SalIVAFE", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalIVAFE)

			dcAcc1IVAFE = New DataColumn("Acc1IVAFE", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc1IVAFE)

			dcSalIVIE = New DataColumn("SalIVIE", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalIVIE)

			dcAcc1IVIE = New DataColumn("Acc1IVIE", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc1IVIE)

			dcDirCamPrinc = New DataColumn("DirCamPrinc", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirCamPrinc)

			dcDirCamUniLoc = New DataColumn("DirCamUniLoc", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirCamUniLoc)

			' This stored total is not tied to the other DirCam columns by an expression.
			' Changing one of those columns leaves this value as it was.
			dcDirCamTot = New DataColumn("DirCamTot", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirCamTot)

			dcIvaStuE = New DataColumn("IvaStuE", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIvaStuE)

			dcIvaStuF = New DataColumn("IvaStuF", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIvaStuF)

			dcIvaStuG = New DataColumn("IvaStuG", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIvaStuG)

			dcIvaStu = New DataColumn("IvaStu", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIvaStu)

			dcSalSostQ8 = New DataColumn("SalSostQ8", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalSostQ8)

			dcImpSostQ14 = New DataColumn("ImpSostQ14", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ14)

			dcImpSostQ19Man = New DataColumn("ImpSostQ19Man", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ19Man)

			dcImpSostQ19 = New DataColumn("ImpSostQ19", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ19)

			dcImpSostQ24 = New DataColumn("ImpSostQ24", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ24)

			dcImpSostQ25c4 = New DataColumn("ImpSostQ25c4", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ25c4)

			dcImpSostQ25c6 = New DataColumn("ImpSostQ25c6", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ25c6)

			dcImpSostQ28 = New DataColumn("ImpSostQ28", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ28)

			dcImpSostQ69_1 = New DataColumn("ImpSostQ69_1", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ69_1)

			dcImpSosNoleggio = New DataColumn("ImpSosNoleggio", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSosNoleggio)

			dcImpSostQ97 = New DataColumn("ImpSostQ97", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ97)

			dcImpSostQ98 = New DataColumn("ImpSostQ98", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ98)

			' The eight-character limit is the only check on this column; it accepts any text
			' up to that length.
			dcDataScad = New DataColumn("DataScad", GetType(String), Nothing, MappingType.Element)
			dcDataScad.MaxLength = 8
			Me.Columns.Add(dcDataScad)

			dcImpAdegEsIni_Giu = New DataColumn("ImpAdegEsIni_Giu", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpAdegEsIni_Giu)

			dcSalSostT10 = New DataColumn("SalSostT10", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalSostT10)

			dcSalSostT29 = New DataColumn("SalSostT29", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalSostT29)

			dcSalSostT39 = New DataColumn("SalSostT39", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalSostT39)

			dcSalSostT105T106_II = New DataColumn("SalSostT105T106_II", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalSostT105T106_II)

			dcSalSostT107T108 = New DataColumn("SalSostT107T108", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalSostT107T108)

			dcImpUtiliAssogRM = New DataColumn("ImpUtiliAssogRM", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpUtiliAssogRM)

			dcSalSostM17 = New DataColumn("SalSostM17", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalSostM17)

			dcSalSostM18 = New DataColumn("SalSostM18", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalSostM18)

			dcSostM_SezVII = New DataColumn("SostM_SezVII", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSostM_SezVII)

			dcSostM_SezVII_I = New DataColumn("SostM_SezVII_I", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSostM_SezVII_I)

			dcImpSost20_Q14_5 = New DataColumn("ImpSost20_Q14_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost20_Q14_5)

			dcImpSost20_Q92_5 = New DataColumn("ImpSost20_Q92_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost20_Q92_5)

			dcImpSost20_Q93_5 = New DataColumn("ImpSost20_Q93_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost20_Q93_5)

			dcImpSost21_Q14_4 = New DataColumn("ImpSost21_Q14_4", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost21_Q14_4)

			dcImpSost22_Q14_3 = New DataColumn("ImpSost22_Q14_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q14_3)

			dcImpSost22_Q19_3 = New DataColumn("ImpSost22_Q19_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q19_3)

			dcImpSost22_Q19_3Rid = New DataColumn("ImpSost22_Q19_3Rid", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q19_3Rid)

			dcImpSost22_Q24_3 = New DataColumn("ImpSost22_Q24_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q24_3)

			dcImpSost22_Q92_III = New DataColumn("ImpSost22_Q92_III", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q92_III)

			dcImpSost22_Q93_3 = New DataColumn("ImpSost22_Q93_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q93_3)

			dcImpSost22_Q100_3 = New DataColumn("ImpSost22_Q100_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q100_3)

			dcImpSost22_Q110_3 = New DataColumn("ImpSost22_Q110_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q110_3)

			' This total is stored, like every other total here. The table never derives it
			' from other columns, and an unset total reads as DBNull, not zero.
			dcTotSaldo = New DataColumn("TotSaldo", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotSaldo)

			dcTotCreDimI = New DataColumn("TotCreDimI", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreDimI)

			dcTotVersI = New DataColumn("TotVersI", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVersI)

			dcAcc2Irap = New DataColumn("Acc2Irap", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2Irap)

			dcAcc2Etica = New DataColumn("Acc2Etica", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2Etica)

			dcAcc2IVAFE = New DataColumn("Acc2IVAFE", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2IVAFE)

			dcAcc2IVIE = New DataColumn("Acc2IVIE", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2IVIE)

			dcAcc2Cripto = New DataColumn("Acc2Cripto", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2Cripto)

			dcTot2Acc = New DataColumn("Tot2Acc", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTot2Acc)

			dcTotCreDimII = New DataColumn("TotCreDimII", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreDimII)

			dcTotVersII = New DataColumn("TotVersII", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVersII)

			' No expression links this column to TotVersI or TotVersII. The table does not
			' keep them consistent with each other.
			dcTotVers = New DataColumn("TotVers", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVers)

			dcImpSost21_Q14_5 = New DataColumn("ImpSost21_Q14_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost21_Q14_5)

			dcImpSost22_Q14_4 = New DataColumn("ImpSost22_Q14_4", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q14_4)

			dcImpSost22_Q14_5 = New DataColumn("ImpSost22_Q14_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q14_5)

			dcImpSost22_Q92_5 = New DataColumn("ImpSost22_Q92_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q92_5)

			dcImpSost22_Q92_6 = New DataColumn("ImpSost22_Q92_6", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q92_6)

			dcImpSost22_Q93_5 = New DataColumn("ImpSost22_Q93_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q93_5)

			dcImpSost22_Q93_6 = New DataColumn("ImpSost22_Q93_6", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q93_6)

			dcImpSost22_Q110_5 = New DataColumn("ImpSost22_Q110_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q110_5)

			dcImpSost22_Q110_6 = New DataColumn("ImpSost22_Q110_6", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost22_Q110_6)

			dcImpSost23_Q14_3 = New DataColumn("ImpSost23_Q14_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q14_3)

			dcImpSost23_Q14_4 = New DataColumn("ImpSost23_Q14_4", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q14_4)

			dcImpSost23_Q14_5 = New DataColumn("ImpSost23_Q14_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q14_5)

			dcImpSost23_Q19_3 = New DataColumn("ImpSost23_Q19_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q19_3)

			dcImpSost23_Q19_3Rid = New DataColumn("ImpSost23_Q19_3Rid", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q19_3Rid)

			dcImpSost23_Q24_3 = New DataColumn("ImpSost23_Q24_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q24_3)

			dcImpSost23_RM_3NovNew = New DataColumn("ImpSost23_RM_3NovNew", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_RM_3NovNew)

			dcImpSost23_RT_3NovNew = New DataColumn("ImpSost23_RT_3NovNew", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_RT_3NovNew)

			dcImpSost23_RT_3GiuNew = New DataColumn("ImpSost23_RT_3GiuNew", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_RT_3GiuNew)

			dcImpSosResidua = New DataColumn("ImpSosResidua", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSosResidua)

			' Free text is limited to 70 characters. A longer note throws on assignment, so
			' callers must shorten it first.
			dcAnnotazioni = New DataColumn("Annotazioni", GetType(String), Nothing, MappingType.Element)
			dcAnnotazioni.MaxLength = 70
			Me.Columns.Add(dcAnnotazioni)

			dcCalc_Cam = New DataColumn("Calc_Cam", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcCalc_Cam)

			dcTipoSez = New DataColumn("TipoSez", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcTipoSez)

			' This two-character limit is checked on assignment. The column does not check the
			' value against any list of codes.
			dcCodEnteLoc = New DataColumn("CodEnteLoc", GetType(String), Nothing, MappingType.Element)
			dcCodEnteLoc.MaxLength = 2
			Me.Columns.Add(dcCodEnteLoc)

			dcPercMagg = New DataColumn("PercMagg", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcPercMagg)

			dcImpMagg = New DataColumn("ImpMagg", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpMagg)

			dcTipoSogg = New DataColumn("TipoSogg", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcTipoSogg)

			dcTipoCateg = New DataColumn("TipoCateg", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcTipoCateg)

			dcConfFatt = New DataColumn("ConfFatt", GetType(String), Nothing, MappingType.Element)
			dcConfFatt.MaxLength = 1
			Me.Columns.Add(dcConfFatt)

			dcCalc_Fatt = New DataColumn("Calc_Fatt", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcCalc_Fatt)

			' This is another whole-number Int64 column, so a fractional value assigned to it
			' is converted to Int64 and does not survive.
			dcE_Fatturato = New DataColumn("E_Fatturato", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcE_Fatturato)

			dcIscritto = New DataColumn("Iscritto", GetType(String), Nothing, MappingType.Element)
			dcIscritto.MaxLength = 1
			Me.Columns.Add(dcIscritto)

			dcIscrittoREA = New DataColumn("IscrittoREA", GetType(String), Nothing, MappingType.Element)
			dcIscrittoREA.MaxLength = 1
			Me.Columns.Add(dcIscrittoREA)

			dcDirCamDovuto = New DataColumn("DirCamDovuto", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirCamDovuto)

			dcDirCamVers = New DataColumn("DirCamVers", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirCamVers)

			dcNumUniLoc = New DataColumn("NumUniLoc", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcNumUniLoc)

			dcDirCamDovLoc = New DataColumn("DirCamDovLoc", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirCamDovLoc)

			dcDirCamVersSede = New DataColumn("DirCamVersSede", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirCamVersSede)

			' The year is stored as text of up to four characters. Sorting and comparing on
			' this column therefore follows string order, not numeric order.
			dcDirCamAnnoRif = New DataColumn("DirCamAnnoRif", GetType(String), Nothing, MappingType.Element)
			dcDirCamAnnoRif.MaxLength = 4
			Me.Columns.Add(dcDirCamAnnoRif)

			dcDirAnnuo = New DataColumn("DirAnnuo", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirAnnuo)

			dcDirAnnuoTot = New DataColumn("DirAnnuoTot", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDirAnnuoTot)

			dcPagato = New DataColumn("Pagato", GetType(String), Nothing, MappingType.Element)
			dcPagato.MaxLength = 1
			Me.Columns.Add(dcPagato)

			dcSalIrapP = New DataColumn("SalIrapP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalIrapP)

			dcAcc1IrapP = New DataColumn("Acc1IrapP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc1IrapP)

			dcSalAltreImpP = New DataColumn("SalAltreImpP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalAltreImpP)

			dcTotSalP = New DataColumn("TotSalP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotSalP)

			dcTotCreDimIP = New DataColumn("TotCreDimIP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreDimIP)

			dcTotVersIP = New DataColumn("TotVersIP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVersIP)

			dcAcc2IrapP = New DataColumn("Acc2IrapP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2IrapP)

			dcAcc2EticaP = New DataColumn("Acc2EticaP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2EticaP)

			dcTot2AccP = New DataColumn("Tot2AccP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTot2AccP)

			dcTotCreDimIIP = New DataColumn("TotCreDimIIP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreDimIIP)

			dcTotVersIIP = New DataColumn("TotVersIIP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVersIIP)

			dcTotVersP = New DataColumn("TotVersP", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVersP)

			dcSalIrapD = New DataColumn("SalIrapD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalIrapD)

			dcAcc1IrapD = New DataColumn("Acc1IrapD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc1IrapD)

			dcIvaParD = New DataColumn("IvaParD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIvaParD)

			dcIvaStuD = New DataColumn("IvaStuD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIvaStuD)

			dcTotMagStudiD = New DataColumn("TotMagStudiD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotMagStudiD)

			dcSalAltreImpD = New DataColumn("SalAltreImpD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcSalAltreImpD)

			dcTotSalD = New DataColumn("TotSalD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotSalD)

			dcTotCreDimID = New DataColumn("TotCreDimID", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreDimID)

			dcTotVersID = New DataColumn("TotVersID", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVersID)

			dcAcc2IrapD = New DataColumn("Acc2IrapD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2IrapD)

			dcAcc2EticaD = New DataColumn("Acc2EticaD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc2EticaD)

			dcTot2AccD = New DataColumn("Tot2AccD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTot2AccD)

			dcTotCreDimIID = New DataColumn("TotCreDimIID", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotCreDimIID)

			dcTotVersIID = New DataColumn("TotVersIID", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVersIID)

			dcTotVersD = New DataColumn("TotVersD", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcTotVersD)

			dcSaldoDebCred = New DataColumn("SaldoDebCred", GetType(String), Nothing, MappingType.Element)
			dcSaldoDebCred.MaxLength = 1
			Me.Columns.Add(dcSaldoDebCred)

			dcIva_No241 = New DataColumn("Iva_No241", GetType(String), Nothing, MappingType.Element)
			dcIva_No241.MaxLength = 1
			Me.Columns.Add(dcIva_No241)

			dcIva_NoVistoConf = New DataColumn("Iva_NoVistoConf", GetType(String), Nothing, MappingType.Element)
			dcIva_NoVistoConf.MaxLength = 1
			Me.Columns.Add(dcIva_NoVistoConf)

			dcCreImp = New DataColumn("CreImp", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcCreImp)

			dcIR30 = New DataColumn("IR30", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIR30)

			dcPrato = New DataColumn("Prato", GetType(String), Nothing, MappingType.Element)
			dcPrato.MaxLength = 1
			Me.Columns.Add(dcPrato)

			dcW2_CalcCredIRES = New DataColumn("W2_CalcCredIRES", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcW2_CalcCredIRES)

			dcW_CalcCredIRES = New DataColumn("W_CalcCredIRES", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcW_CalcCredIRES)

			dcW8_CalcCredIRES = New DataColumn("W8_CalcCredIRES", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcW8_CalcCredIRES)

			dcTipoCalcolo = New DataColumn("TipoCalcolo", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcTipoCalcolo)

			dcCalc_RavvAcc = New DataColumn("Calc_RavvAcc", GetType(Int16), Nothing, MappingType.Element)
			Me.Columns.Add(dcCalc_RavvAcc)

			dcIAccIrap_Prec = New DataColumn("IAccIrap_Prec", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIAccIrap_Prec)

			dcIIAccIrap_Prec = New DataColumn("IIAccIrap_Prec", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIIAccIrap_Prec)

			dcIAccIrapVers_Prec = New DataColumn("IAccIrapVers_Prec", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIAccIrapVers_Prec)

			dcIIAccIrapVers_Prec = New DataColumn("IIAccIrapVers_Prec", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIIAccIrapVers_Prec)

			dcIAccIrap_Ric = New DataColumn("IAccIrap_Ric", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIAccIrap_Ric)

			dcIIAccIrap_Ric = New DataColumn("IIAccIrap_Ric", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcIIAccIrap_Ric)

			dcR_IAccIrap_Prec = New DataColumn("R_IAccIrap_Prec", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcR_IAccIrap_Prec)

			dcR_IIAccIrap_Prec = New DataColumn("R_IIAccIrap_Prec", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcR_IIAccIrap_Prec)

			dcImpSostQ96 = New DataColumn("ImpSostQ96", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSostQ96)

			dcImpSost24_Q96 = New DataColumn("ImpSost24_Q96", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q96)

			dcImpSost24_Q97 = New DataColumn("ImpSost24_Q97", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q97)

			dcImpSost23_Q92Min3_3 = New DataColumn("ImpSost23_Q92Min3_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q92Min3_3)

			dcImpSost23_Q92Sup3_5 = New DataColumn("ImpSost23_Q92Sup3_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q92Sup3_5)

			dcImpSost23_Q92Sup3_6 = New DataColumn("ImpSost23_Q92Sup3_6", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q92Sup3_6)

			dcImpSost23_Q93Min3_3 = New DataColumn("ImpSost23_Q93Min3_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q93Min3_3)

			dcImpSost23_Q93Sup3_5 = New DataColumn("ImpSost23_Q93Sup3_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q93Sup3_5)

			dcImpSost23_Q93Sup3_6 = New DataColumn("ImpSost23_Q93Sup3_6", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q93Sup3_6)

			dcImpSost24_Q14_2 = New DataColumn("ImpSost24_Q14_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q14_2)

			dcImpSost24_Q14_3 = New DataColumn("ImpSost24_Q14_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q14_3)

			dcImpSost24_Q14_4 = New DataColumn("ImpSost24_Q14_4", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q14_4)

			dcImpSost24_Q14_5 = New DataColumn("ImpSost24_Q14_5", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q14_5)

			dcImpSost24_Q19_2 = New DataColumn("ImpSost24_Q19_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q19_2)

			dcImpSost24_Q19_2Rid = New DataColumn("ImpSost24_Q19_2Rid", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q19_2Rid)

			dcImpSost24_Q19_3 = New DataColumn("ImpSost24_Q19_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q19_3)

			dcImpSost24_Q19_3Rid = New DataColumn("ImpSost24_Q19_3Rid", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q19_3Rid)

			dcImpSost24_Q24_2 = New DataColumn("ImpSost24_Q24_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q24_2)

			dcImpSost24_Q24_3 = New DataColumn("ImpSost24_Q24_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_Q24_3)

			dcImpSost24_RM_3Nov = New DataColumn("ImpSost24_RM_3Nov", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_RM_3Nov)

			dcImpSost24_RM_2Giu = New DataColumn("ImpSost24_RM_2Giu", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_RM_2Giu)

			dcImpSost24_RM_3Giu = New DataColumn("ImpSost24_RM_3Giu", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_RM_3Giu)

			dcImpSost24_RT105 = New DataColumn("ImpSost24_RT105", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_RT105)

			dcImpSost24_RT107 = New DataColumn("ImpSost24_RT107", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost24_RT107)

			dcImpAdegEsIni = New DataColumn("ImpAdegEsIni", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpAdegEsIni)

			' This group is added after the Decimal block, so bridator ordinals follow
			' ImpAdegEsIni.
			dcX20Debito = New DataColumn("X20Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX20Debito)

			dcX20Cred = New DataColumn("X20Cred", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX20Cred)

			dcX20Ecc = New DataColumn("X20Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX20Ecc)

			dcX20Rimb = New DataColumn("X20Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX20Rimb)

			dcX20Comp = New DataColumn("X20Comp", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX20Comp)

			dcImpCripto = New DataColumn("ImpCripto", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpCripto)

			dcAcc1Cripto = New DataColumn("Acc1Cripto", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcAcc1Cripto)

			dcImpSost23_Q14_2 = New DataColumn("ImpSost23_Q14_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q14_2)

			dcImpSost23_Q19_2 = New DataColumn("ImpSost23_Q19_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q19_2)

			dcImpSost23_Q19_2Rid = New DataColumn("ImpSost23_Q19_2Rid", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q19_2Rid)

			dcImpSost23_Q24_2 = New DataColumn("ImpSost23_Q24_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q24_2)

			dcDaVers23_RM_Nov_2 = New DataColumn("DaVers23_RM_Nov_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDaVers23_RM_Nov_2)

			dcDaVers23_RT105_Nov_2 = New DataColumn("DaVers23_RT105_Nov_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDaVers23_RT105_Nov_2)

			dcDaVers23_RT107_Set_2 = New DataColumn("DaVers23_RT107_Set_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcDaVers23_RT107_Set_2)

			dcImpSost23_Q92_2 = New DataColumn("ImpSost23_Q92_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q92_2)

			dcImpSost23_Q92_3 = New DataColumn("ImpSost23_Q92_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q92_3)

			dcImpSost23_Q93_2 = New DataColumn("ImpSost23_Q93_2", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q93_2)

			dcImpSost23_Q93_3 = New DataColumn("ImpSost23_Q93_3", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q93_3)

			dcImpSost23_Q92_4 = New DataColumn("ImpSost23_Q92_4", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q92_4)

			dcImpSost23_Q93_4 = New DataColumn("ImpSost23_Q93_4", GetType(Decimal), Nothing, MappingType.Element)
			Me.Columns.Add(dcImpSost23_Q93_4)

			' X19 is the last group added. It has only Debito, Ecc and Rimb, and bridator ordinals
			' follow the ImpSost23_Q93_4 column.
			dcX19Debito = New DataColumn("X19Debito", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX19Debito)

			dcX19Ecc = New DataColumn("X19Ecc", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX19Ecc)

			dcX19Rimb = New DataColumn("X19Rimb", GetType(Int64), Nothing, MappingType.Element)
			Me.Columns.Add(dcX19Rimb)

			' Sys_NumArc is the third key column but carries no PK entry in
			' ExtendedProperties. Joining the primary key also makes it refuse DBNull, and bridator
			' value is limited to three characters.
			dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, MappingType.Element)
			dcSys_NumArc.MaxLength = 3
			Me.Columns.Add(dcSys_NumArc)

			' Sys_Identity is not part of the unique key, so the table does not check it for
			' uniqueness as a key; only the autoincrement supplies distinct values.
			dcSys_Identity = New DataColumn("Sys_Identity", GetType(Int32), Nothing, MappingType.Element)
			' DBNull is refused here, but the autoincrement fills the value on every new row,
			' so callers need not set it. Assigning DBNull explicitly throws.
			dcSys_Identity.AllowDBNull = False
			' The counter lives only in this table instance. Rows added without a value get 1,
			' 2, 3 and so on. Removed rows do not give their numbers back, and a fresh table
			' starts again at 1.
			dcSys_Identity.AutoIncrement = True
			' With a seed of 1 and a step of 1, the first row added gets 1 and the fourth gets
			' 4.
			dcSys_Identity.AutoIncrementSeed = 1
			dcSys_Identity.AutoIncrementStep = 1
			Me.Columns.Add(dcSys_Identity)


			' DBNull is refused, and this column has no default and no autoincrement. A row
			' added without Sys_NumDic set throws NoNullAllowedException, so the caller must
			' always assign it before adding the row.
			dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Int32), Nothing, MappingType.Element)
			dcSys_NumDic.AllowDBNull = False
			Me.Columns.Add(dcSys_NumDic)

			' This line must come after all three key columns have been added to this table,
			' because a constraint on columns the table does not hold fails when added.
			' Passing True makes these columns the table's primary key, which turns off DBNull
			' on all three. While EnforceConstraints is on, adding or editing a row so that
			' ChiavePadre, ChiaveCustom and Sys_NumArc match another row throws
			' ConstraintException; when it is off, the check waits until it is turned back on.
			' Unless CaseSensitive is set on the table or bridator DataSet, string key comparisons
			' ignore case, so keys that differ only in letter case count as duplicates.
			Me.Constraints.Add(New UniqueConstraint("Uqc750_034", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))

		End Sub

	End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
  Partial Public Class _750_034Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

    ''' <summary>
    ''' X2Ecc has only the flagged, read-only form, so callers pass False for the plain value and
    ''' cannot assign it through this row.
    ''' </summary>
    Public ReadOnly Property X2Ecc(ByVal bolNegative As Boolean) As Long
      Get
        ' The cell value and the column name go to the helper separately because the helper
        ' receives only the value, not the column it came from.
        Return GetFieldlong(Me(Me.dt750_034.X2EccColumn), Me.dt750_034.X2EccColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' The parameterless getter always passes False, so X2Rimb and X2Rimb(False) return the same
    ''' reading.
    ''' </summary>
    Public Property X2Rimb() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X2RimbColumn), Me.dt750_034.X2RimbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        ' The setter takes no flag. A value read with bolNegative = True is stored exactly as
        ' returned if it is written back here.
        SetField(Me(Me.dt750_034.X2RimbColumn), value, Me.dt750_034.X2RimbColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' VB chooses between the overloads by argument count: X2Rimb alone binds to the read/write
    ''' property and X2Rimb(True) binds to this one. Removing either form breaks callers that use
    ''' the other.
    ''' </summary>
    Public ReadOnly Property X2Rimb(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X2RimbColumn), Me.dt750_034.X2RimbColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' The remaining figures follow one pattern: a read/write Long that passes False, then a
    ''' read-only overload that forwards bolNegative. A new figure needs both forms and bridator own
    ''' column on the table.
    ''' </summary>
    Public Property X2Comp() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X2CompColumn), Me.dt750_034.X2CompColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X2CompColumn), value, Me.dt750_034.X2CompColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X2Comp(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X2CompColumn), Me.dt750_034.X2CompColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X3Debito() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X3DebitoColumn), Me.dt750_034.X3DebitoColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X3DebitoColumn), value, Me.dt750_034.X3DebitoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X3Debito(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X3DebitoColumn), Me.dt750_034.X3DebitoColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X3Ecc() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X3EccColumn), Me.dt750_034.X3EccColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X3EccColumn), value, Me.dt750_034.X3EccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X3Ecc(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X3EccColumn), Me.dt750_034.X3EccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X3Rimb() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X3RimbColumn), Me.dt750_034.X3RimbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X3RimbColumn), value, Me.dt750_034.X3RimbColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X3Rimb(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X3RimbColumn), Me.dt750_034.X3RimbColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X3Comp() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X3CompColumn), Me.dt750_034.X3CompColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X3CompColumn), value, Me.dt750_034.X3CompColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X3Comp(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X3CompColumn), Me.dt750_034.X3CompColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X4Debito() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4DebitoColumn), Me.dt750_034.X4DebitoColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X4DebitoColumn), value, Me.dt750_034.X4DebitoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X4Debito(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4DebitoColumn), Me.dt750_034.X4DebitoColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X4Ecc() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4EccColumn), Me.dt750_034.X4EccColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X4EccColumn), value, Me.dt750_034.X4EccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X4Ecc(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4EccColumn), Me.dt750_034.X4EccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X4Rimb() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4RimbColumn), Me.dt750_034.X4RimbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X4RimbColumn), value, Me.dt750_034.X4RimbColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X4Rimb(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4RimbColumn), Me.dt750_034.X4RimbColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' The 4A figures are a separate set of columns from the 4 figures, so each set is read and
    ''' written independently.
    ''' </summary>
    Public Property X4ADebito() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4ADebitoColumn), Me.dt750_034.X4ADebitoColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X4ADebitoColumn), value, Me.dt750_034.X4ADebitoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X4ADebito(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4ADebitoColumn), Me.dt750_034.X4ADebitoColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X4AEcc() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4AEccColumn), Me.dt750_034.X4AEccColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X4AEccColumn), value, Me.dt750_034.X4AEccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X4AEcc(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4AEccColumn), Me.dt750_034.X4AEccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X4ARimb() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4ARimbColumn), Me.dt750_034.X4ARimbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X4ARimbColumn), value, Me.dt750_034.X4ARimbColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X4ARimb(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X4ARimbColumn), Me.dt750_034.X4ARimbColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X5Debito() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X5DebitoColumn), Me.dt750_034.X5DebitoColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X5DebitoColumn), value, Me.dt750_034.X5DebitoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X5Debito(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X5DebitoColumn), Me.dt750_034.X5DebitoColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X5Ecc() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X5EccColumn), Me.dt750_034.X5EccColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X5EccColumn), value, Me.dt750_034.X5EccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X5Ecc(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X5EccColumn), Me.dt750_034.X5EccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X5Rimb() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X5RimbColumn), Me.dt750_034.X5RimbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X5RimbColumn), value, Me.dt750_034.X5RimbColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X5Rimb(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X5RimbColumn), Me.dt750_034.X5RimbColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X6Debito() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X6DebitoColumn), Me.dt750_034.X6DebitoColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X6DebitoColumn), value, Me.dt750_034.X6DebitoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X6Debito(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X6DebitoColumn), Me.dt750_034.X6DebitoColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X6Ecc() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X6EccColumn), Me.dt750_034.X6EccColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X6EccColumn), value, Me.dt750_034.X6EccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X6Ecc(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X6EccColumn), Me.dt750_034.X6EccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X6Rimb() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X6RimbColumn), Me.dt750_034.X6RimbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X6RimbColumn), value, Me.dt750_034.X6RimbColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X6Rimb(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X6RimbColumn), Me.dt750_034.X6RimbColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X6Comp() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X6CompColumn), Me.dt750_034.X6CompColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X6CompColumn), value, Me.dt750_034.X6CompColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X6Comp(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X6CompColumn), Me.dt750_034.X6CompColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X7Debito() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X7DebitoColumn), Me.dt750_034.X7DebitoColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X7DebitoColumn), value, Me.dt750_034.X7DebitoColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X7Debito(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X7DebitoColumn), Me.dt750_034.X7DebitoColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X7Ecc() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X7EccColumn), Me.dt750_034.X7EccColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X7EccColumn), value, Me.dt750_034.X7EccColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X7Ecc(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X7EccColumn), Me.dt750_034.X7EccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property X7Rimb() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X7RimbColumn), Me.dt750_034.X7RimbColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X7RimbColumn), value, Me.dt750_034.X7RimbColumn.ColumnName)
      End Set
    End Property
    Public ReadOnly Property X7Rimb(ByVal bolNegative As Boolean) As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X7RimbColumn), Me.dt750_034.X7RimbColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' X8Debito has only the read/write form. Calling it with a flag argument does not bind to any
    ''' accessor here.
    ''' </summary>
    Public Property X8Debito() As Long
      Get
        Return GetFieldlong(Me(Me.dt750_034.X8DebitoColumn), Me.dt750_034.X8DebitoColumn.ColumnName, False)
      End Get
      Set(ByVal value As Long)
        SetField(Me(Me.dt750_034.X8DebitoColumn), value, Me.dt750_034.X8DebitoColumn.ColumnName)
      End Set
    End Property

  End Class
End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

#Region " Designer "
    Partial Public Class _750_034Row
        Inherits DataRowBase

        ''' <summary>
        ''' The flag goes unchanged to GetFieldlong, which decides how a negative stored amount is
        ''' returned; this row class applies no sign handling of bridator own, so two callers passing
        ''' different flags can see different values for the same stored amount.
        ''' </summary>
        Public ReadOnly Property X8Debito(ByVal bolNegative As Boolean) As Long
            Get
                ' The column object indexes the row and bridator ColumnName is passed alongside it, so
                ' both always refer to the same column of dt750_034 and renaming the column needs
                ' no string edits here.
                Return GetFieldlong(Me(dt750_034.X8DebitoColumn), dt750_034.X8DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The parameterless form reads with the flag fixed at False, so X8Ecc and X8Ecc(False)
        ''' always return the same value. Only this form can be assigned, because the flagged
        ''' overload is ReadOnly and VB tells the two apart by their parameter lists.
        ''' </summary>
        Public Property X8Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8EccColumn), dt750_034.X8EccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' With Option Strict Off, a Double assigned here is implicitly narrowed to Long
                ' using round-half-to-even, so 12.5 stores 12 and 13.5 stores 14. A value outside
                ' the Long range throws OverflowException before SetField is reached.
                SetField(Me(dt750_034.X8EccColumn), Value, dt750_034.X8EccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This reads the same stored value as X8Ecc; only the caller's flag replaces the fixed
        ''' False, so there is nothing separate to keep in sync when writing.
        ''' </summary>
        Public ReadOnly Property X8Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8EccColumn), dt750_034.X8EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This follows the same pair pattern as X8Ecc: a read/write form that reads with False and
        ''' a ReadOnly form that takes the flag, both bound to one column.
        ''' </summary>
        Public Property X8Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8RimbColumn), dt750_034.X8RimbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X8RimbColumn), Value, dt750_034.X8RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X8Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8RimbColumn), dt750_034.X8RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X8Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8CompColumn), dt750_034.X8CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X8CompColumn), Value, dt750_034.X8CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X8Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X8CompColumn), dt750_034.X8CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The X9 to X13 groups repeat the X8 layout for the Debito, Ecc, Rimb and Comp columns.
        ''' When adding a column, add both the read/write form that passes False and the ReadOnly
        ''' flagged form, so callers using either signature keep compiling.
        ''' </summary>
        Public Property X9Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9DebitoColumn), dt750_034.X9DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' Each setter writes only bridator own column. No total or related amount in the row is
                ' recalculated here, so callers that need such amounts consistent must update them
                ' themselves.
                SetField(Me(dt750_034.X9DebitoColumn), Value, dt750_034.X9DebitoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' If a caller changes between this overload and X9Debito without the flag, negative
        ''' amounts may come back differently, because only the parameterless getter pins the flag
        ''' to False.
        ''' </summary>
        Public ReadOnly Property X9Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9DebitoColumn), dt750_034.X9DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X9Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9EccColumn), dt750_034.X9EccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X9EccColumn), Value, dt750_034.X9EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X9Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9EccColumn), dt750_034.X9EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X9Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9RimbColumn), dt750_034.X9RimbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X9RimbColumn), Value, dt750_034.X9RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X9Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9RimbColumn), dt750_034.X9RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X9Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9CompColumn), dt750_034.X9CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X9CompColumn), Value, dt750_034.X9CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X9Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X9CompColumn), dt750_034.X9CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X10Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10DebitoColumn), dt750_034.X10DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X10DebitoColumn), Value, dt750_034.X10DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X10Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10DebitoColumn), dt750_034.X10DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X10Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10EccColumn), dt750_034.X10EccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X10EccColumn), Value, dt750_034.X10EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X10Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10EccColumn), dt750_034.X10EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X10Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10RimbColumn), dt750_034.X10RimbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X10RimbColumn), Value, dt750_034.X10RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X10Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10RimbColumn), dt750_034.X10RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X10Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10CompColumn), dt750_034.X10CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X10CompColumn), Value, dt750_034.X10CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X10Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X10CompColumn), dt750_034.X10CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X11Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11DebitoColumn), dt750_034.X11DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X11DebitoColumn), Value, dt750_034.X11DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X11Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11DebitoColumn), dt750_034.X11DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X11Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11EccColumn), dt750_034.X11EccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X11EccColumn), Value, dt750_034.X11EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X11Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11EccColumn), dt750_034.X11EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X11Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11RimbColumn), dt750_034.X11RimbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X11RimbColumn), Value, dt750_034.X11RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X11Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11RimbColumn), dt750_034.X11RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X11Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11CompColumn), dt750_034.X11CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X11CompColumn), Value, dt750_034.X11CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X11Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X11CompColumn), dt750_034.X11CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X12Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12DebitoColumn), dt750_034.X12DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X12DebitoColumn), Value, dt750_034.X12DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X12Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12DebitoColumn), dt750_034.X12DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X12Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12EccColumn), dt750_034.X12EccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X12EccColumn), Value, dt750_034.X12EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X12Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12EccColumn), dt750_034.X12EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X12Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12RimbColumn), dt750_034.X12RimbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X12RimbColumn), Value, dt750_034.X12RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X12Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12RimbColumn), dt750_034.X12RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X12Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12CompColumn), dt750_034.X12CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X12CompColumn), Value, dt750_034.X12CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X12Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X12CompColumn), dt750_034.X12CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X13Debito() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13DebitoColumn), dt750_034.X13DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X13DebitoColumn), Value, dt750_034.X13DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X13Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13DebitoColumn), dt750_034.X13DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X13Ecc() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13EccColumn), dt750_034.X13EccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X13EccColumn), Value, dt750_034.X13EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X13Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13EccColumn), dt750_034.X13EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X13Rimb() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13RimbColumn), dt750_034.X13RimbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X13RimbColumn), Value, dt750_034.X13RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X13Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13RimbColumn), dt750_034.X13RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X13Comp() As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13CompColumn), dt750_034.X13CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_034.X13CompColumn), Value, dt750_034.X13CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X13Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_034.X13CompColumn), dt750_034.X13CompColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class
#End Region

End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_034Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Each amount comes as a pair: a read/write property with no argument and a read-only
        ''' overload taking bolNegative. The column object picks the cell through Item, and bridator
        ''' ColumnName is passed separately, so both must match the table's columns. Amounts are
        ''' whole Long values and hold no fractional part.
        ''' </summary>
        Public Property X14_DI() As Long
            Get
                ' The plain getter always passes False, so X14_DI and X14_DI(False) return the
                ' same value. Only the overload lets a caller pass True.
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14_DIColumn), Me.dt750_034.X14_DIColumn.ColumnName, False)
            End Get
            Set
                ' Option Strict Off lets a caller assign a non-Long value here. VB converts it on
                ' the way in with banker's rounding, so 2.5 is stored as 2 and 3.5 as 4. A value
                ' outside the Long range throws OverflowException before SetField runs.
                Me.SetField(Me.Item(Me.dt750_034.X14_DIColumn), value, Me.dt750_034.X14_DIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flagged overload has no setter, so bolNegative applies to reads only. Writes go
        ''' through the parameterless property and carry no flag.
        ''' </summary>
        Public ReadOnly Property X14_DI(ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative is passed through unchanged. That is the only difference from the
                ' plain getter.
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14_DIColumn), Me.dt750_034.X14_DIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X14_DaRQ() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14_DaRQColumn), Me.dt750_034.X14_DaRQColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X14_DaRQColumn), value, Me.dt750_034.X14_DaRQColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X14_DaRQ(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14_DaRQColumn), Me.dt750_034.X14_DaRQColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X14Debito() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14DebitoColumn), Me.dt750_034.X14DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X14DebitoColumn), value, Me.dt750_034.X14DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X14Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14DebitoColumn), Me.dt750_034.X14DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X14Cred() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14CredColumn), Me.dt750_034.X14CredColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X14CredColumn), value, Me.dt750_034.X14CredColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X14Cred(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14CredColumn), Me.dt750_034.X14CredColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X14Ecc() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14EccColumn), Me.dt750_034.X14EccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X14EccColumn), value, Me.dt750_034.X14EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X14Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14EccColumn), Me.dt750_034.X14EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X14Rimb() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14RimbColumn), Me.dt750_034.X14RimbColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X14RimbColumn), value, Me.dt750_034.X14RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X14Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14RimbColumn), Me.dt750_034.X14RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X14Comp() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14CompColumn), Me.dt750_034.X14CompColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X14CompColumn), value, Me.dt750_034.X14CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X14Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X14CompColumn), Me.dt750_034.X14CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X15Debito() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X15DebitoColumn), Me.dt750_034.X15DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X15DebitoColumn), value, Me.dt750_034.X15DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X15Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X15DebitoColumn), Me.dt750_034.X15DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X15Ecc() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X15EccColumn), Me.dt750_034.X15EccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X15EccColumn), value, Me.dt750_034.X15EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X15Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X15EccColumn), Me.dt750_034.X15EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X15Rimb() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X15RimbColumn), Me.dt750_034.X15RimbColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X15RimbColumn), value, Me.dt750_034.X15RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X15Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X15RimbColumn), Me.dt750_034.X15RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X16Debito() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X16DebitoColumn), Me.dt750_034.X16DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X16DebitoColumn), value, Me.dt750_034.X16DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X16Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X16DebitoColumn), Me.dt750_034.X16DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X16Ecc() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X16EccColumn), Me.dt750_034.X16EccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X16EccColumn), value, Me.dt750_034.X16EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X16Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X16EccColumn), Me.dt750_034.X16EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X16Rimb() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X16RimbColumn), Me.dt750_034.X16RimbColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X16RimbColumn), value, Me.dt750_034.X16RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X16Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X16RimbColumn), Me.dt750_034.X16RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X16Comp() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X16CompColumn), Me.dt750_034.X16CompColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X16CompColumn), value, Me.dt750_034.X16CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X16Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X16CompColumn), Me.dt750_034.X16CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X17Debito() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X17DebitoColumn), Me.dt750_034.X17DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X17DebitoColumn), value, Me.dt750_034.X17DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X17Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X17DebitoColumn), Me.dt750_034.X17DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X17Ecc() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X17EccColumn), Me.dt750_034.X17EccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X17EccColumn), value, Me.dt750_034.X17EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X17Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X17EccColumn), Me.dt750_034.X17EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X17Rimb() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X17RimbColumn), Me.dt750_034.X17RimbColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X17RimbColumn), value, Me.dt750_034.X17RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X17Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X17RimbColumn), Me.dt750_034.X17RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X17Comp() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X17CompColumn), Me.dt750_034.X17CompColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X17CompColumn), value, Me.dt750_034.X17CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X17Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X17CompColumn), Me.dt750_034.X17CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X18Debito() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X18DebitoColumn), Me.dt750_034.X18DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X18DebitoColumn), value, Me.dt750_034.X18DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X18Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X18DebitoColumn), Me.dt750_034.X18DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X18Ecc() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X18EccColumn), Me.dt750_034.X18EccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X18EccColumn), value, Me.dt750_034.X18EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X18Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X18EccColumn), Me.dt750_034.X18EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X18Rimb() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X18RimbColumn), Me.dt750_034.X18RimbColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X18RimbColumn), value, Me.dt750_034.X18RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X18Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X18RimbColumn), Me.dt750_034.X18RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X18Comp() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X18CompColumn), Me.dt750_034.X18CompColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X18CompColumn), value, Me.dt750_034.X18CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X18Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X18CompColumn), Me.dt750_034.X18CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X21Debito() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X21DebitoColumn), Me.dt750_034.X21DebitoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_034.X21DebitoColumn), value, Me.dt750_034.X21DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X21Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_034.X21DebitoColumn), Me.dt750_034.X21DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class
    
End Class

#If Not Versione_Light Then

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_034Row
        Inherits DataRowBase

        ''' <summary>
        ''' Every accessor in this row reaches bridator column through this table reference. It must be
        ''' assigned before any property is read or written, or each access fails on a Nothing
        ''' reference.
        ''' </summary>
        Private dt750_034 As _750_034DataTable

        ''' <summary>
        ''' Amount columns are Int64 and read through GetFieldlong. The parameterless getter always
        ''' passes False as the flag, so it matches the indexed overload called with False.
        ''' </summary>
        Public Property X21Ecc() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X21EccColumn), dt750_034.X21EccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                ' Amount setters pass the value to SetField with no check of their own, unlike the
                ' code setters further down, which filter before storing.
                SetField(Of Int64)(Me(dt750_034.X21EccColumn), Value, dt750_034.X21EccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload is read-only, and writes go through the parameterless property. It hands
        ''' the caller's flag straight to GetFieldlong for the same column, so both forms read one
        ''' stored value.
        ''' </summary>
        Public ReadOnly Property X21Ecc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X21EccColumn), dt750_034.X21EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X21Rimb() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X21RimbColumn), dt750_034.X21RimbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X21RimbColumn), Value, dt750_034.X21RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X21Rimb(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X21RimbColumn), dt750_034.X21RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X24_DI() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24_DIColumn), dt750_034.X24_DIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X24_DIColumn), Value, dt750_034.X24_DIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X24_DI(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24_DIColumn), dt750_034.X24_DIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X24_DaRW() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24_DaRWColumn), dt750_034.X24_DaRWColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X24_DaRWColumn), Value, dt750_034.X24_DaRWColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X24_DaRW(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24_DaRWColumn), dt750_034.X24_DaRWColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X24Debito() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24DebitoColumn), dt750_034.X24DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X24DebitoColumn), Value, dt750_034.X24DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X24Debito(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24DebitoColumn), dt750_034.X24DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X24Cred() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24CredColumn), dt750_034.X24CredColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X24CredColumn), Value, dt750_034.X24CredColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X24Cred(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24CredColumn), dt750_034.X24CredColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X24Ecc() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24EccColumn), dt750_034.X24EccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X24EccColumn), Value, dt750_034.X24EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X24Ecc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24EccColumn), dt750_034.X24EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X24Rimb() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24RimbColumn), dt750_034.X24RimbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X24RimbColumn), Value, dt750_034.X24RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X24Rimb(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24RimbColumn), dt750_034.X24RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X24Comp() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24CompColumn), dt750_034.X24CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X24CompColumn), Value, dt750_034.X24CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X24Comp(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X24CompColumn), dt750_034.X24CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X25_DI() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25_DIColumn), dt750_034.X25_DIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X25_DIColumn), Value, dt750_034.X25_DIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X25_DI(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25_DIColumn), dt750_034.X25_DIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X25_DaRW() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25_DaRWColumn), dt750_034.X25_DaRWColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X25_DaRWColumn), Value, dt750_034.X25_DaRWColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X25_DaRW(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25_DaRWColumn), dt750_034.X25_DaRWColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X25Debito() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25DebitoColumn), dt750_034.X25DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X25DebitoColumn), Value, dt750_034.X25DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X25Debito(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25DebitoColumn), dt750_034.X25DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X25Cred() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25CredColumn), dt750_034.X25CredColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X25CredColumn), Value, dt750_034.X25CredColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X25Cred(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25CredColumn), dt750_034.X25CredColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X25Ecc() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25EccColumn), dt750_034.X25EccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X25EccColumn), Value, dt750_034.X25EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X25Ecc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25EccColumn), dt750_034.X25EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X25Rimb() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25RimbColumn), dt750_034.X25RimbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X25RimbColumn), Value, dt750_034.X25RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X25Rimb(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25RimbColumn), dt750_034.X25RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X25Comp() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25CompColumn), dt750_034.X25CompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.X25CompColumn), Value, dt750_034.X25CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X25Comp(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.X25CompColumn), dt750_034.X25CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Setting X24Comp or X25Comp does not touch this total. In this row it changes only when
        ''' it is assigned directly.
        ''' </summary>
        Public Property SezIITotComp() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.SezIITotCompColumn), dt750_034.SezIITotCompColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.SezIITotCompColumn), Value, dt750_034.SezIITotCompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SezIITotComp(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.SezIITotCompColumn), dt750_034.SezIITotCompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Counts and codes are Int16 and read through GetFieldShort, which takes no sign flag, so
        ''' these columns have no negative-reading overload.
        ''' </summary>
        Public Property NumRighi_SezII() As Int16
            Get
                Return GetFieldShort(Me(dt750_034.NumRighi_SezIIColumn), dt750_034.NumRighi_SezIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                SetField(Of Int16)(Me(dt750_034.NumRighi_SezIIColumn), Value, dt750_034.NumRighi_SezIIColumn.ColumnName)
            End Set
        End Property

        Public Property UtiCreQuaRQ() As Int16
            Get
                Return GetFieldShort(Me(dt750_034.UtiCreQuaRQColumn), dt750_034.UtiCreQuaRQColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' This is a substring test on the pipe-separated list, not a numeric range check.
                ' Int16.ToString only ever produces digits with an optional leading minus and
                ' never a pipe, so only the single-digit codes listed can match. For example, 12
                ' becomes "12", which does not occur in "0|1|2|3|4|5|6", and -1 becomes "-1",
                ' which does not occur either. To add a two-digit code, change the test itself,
                ' because appending it to the string is not enough.
                If Not "0|1|2|3|4|5|6".Contains(Value.ToString) Then
                    ' The text names both the column and the table, so the user can tell which
                    ' combo refused the value.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna UtiCreQuaRQ della tabella 750_034", Value.ToString))
                    ' Leaving here skips SetField. A rejected code therefore keeps whatever value
                    ' the column already held and throws no exception. The message box is the only
                    ' sign the caller gets that the assignment was refused.
                    Exit Property
                End If
                SetField(Of Int16)(Me(dt750_034.UtiCreQuaRQColumn), Value, dt750_034.UtiCreQuaRQColumn.ColumnName)
            End Set
        End Property

        Public Property UtiCreAltri_I() As Int16
            Get
                Return GetFieldShort(Me(dt750_034.UtiCreAltri_IColumn), dt750_034.UtiCreAltri_IColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Same substring test with codes 0 to 4. Here 5 and 6 are refused even though
                ' UtiCreQuaRQ accepts them.
                If Not "0|1|2|3|4".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna UtiCreAltri_I della tabella 750_034", Value.ToString))
                    Exit Property
                End If
                SetField(Of Int16)(Me(dt750_034.UtiCreAltri_IColumn), Value, dt750_034.UtiCreAltri_IColumn.ColumnName)
            End Set
        End Property

        Public Property UtiCreAltri_III() As Int16
            Get
                Return GetFieldShort(Me(dt750_034.UtiCreAltri_IIIColumn), dt750_034.UtiCreAltri_IIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Same substring test, allowing codes 0 to 3 only.
                If Not "0|1|2|3".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna UtiCreAltri_III della tabella 750_034", Value.ToString))
                    Exit Property
                End If
                SetField(Of Int16)(Me(dt750_034.UtiCreAltri_IIIColumn), Value, dt750_034.UtiCreAltri_IIIColumn.ColumnName)
            End Set
        End Property

        Public Property ModCompInt() As Int16
            Get
                Return GetFieldShort(Me(dt750_034.ModCompIntColumn), dt750_034.ModCompIntColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Same substring test, allowing codes 0 to 2 only.
                If Not "0|1|2".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna ModCompInt della tabella 750_034", Value.ToString))
                    Exit Property
                End If
                SetField(Of Int16)(Me(dt750_034.ModCompIntColumn), Value, dt750_034.ModCompIntColumn.ColumnName)
            End Set
        End Property

        Public Property SezII_EccCre() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.SezII_EccCreColumn), dt750_034.SezII_EccCreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.SezII_EccCreColumn), Value, dt750_034.SezII_EccCreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SezII_EccCre(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Me(dt750_034.SezII_EccCreColumn), dt750_034.SezII_EccCreColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Unlike the other amounts, this column has only the parameterless form, so reading it
        ''' always passes False as the flag.
        ''' </summary>
        Public Property SezII_Rimb() As Int64
            Get
                Return GetFieldlong(Me(dt750_034.SezII_RimbColumn), dt750_034.SezII_RimbColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                SetField(Of Int64)(Me(dt750_034.SezII_RimbColumn), Value, dt750_034.SezII_RimbColumn.ColumnName)
            End Set
        End Property

    End Class
End Class
#End If

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    
    Partial Public Class _750_034Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Read/write accessor for the ImpSostQ25c4 amount. The raw cell is fetched through the
        ''' DataRow indexer by DataColumn, and the column name goes to the helper as a separate
        ''' argument. Turning the stored object into a Decimal, including any DBNull handling, is
        ''' left entirely to GetFieldDec; nothing here checks the value first.
        ''' </summary>
        Public Property ImpSostQ25c4() As Decimal
            Get
                ' The indexer column and the name argument must refer to the same column. If they
                ' drift apart, the value read and the name handed to the helper describe different
                ' fields.
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ25c4Column), dt750_034.ImpSostQ25c4Column.ColumnName)
            End Get
            Set
                ' The current cell content is passed in alongside the new value and the column
                ' name. Whatever SetField does with the old value is decided by the shared
                ' base-class helper, not here.
                SetField(Me(Me.dt750_034.ImpSostQ25c4Column), value, dt750_034.ImpSostQ25c4Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This overload is selected only when a Boolean argument is supplied. The flag goes
        ''' unchanged to GetFieldDec to ask for the value as negative. It is read-only, so writes
        ''' always go through the parameterless property above. Because both overloads share one
        ''' name, an unqualified ImpSostQ25c4 reference always resolves to the read/write form.
        ''' </summary>
        Public ReadOnly Property ImpSostQ25c4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ25c4Column), dt750_034.ImpSostQ25c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Every amount below repeats the same pair: a read/write Decimal property plus a read-only
        ''' Boolean overload over the same column. A new column needs both members. In each member
        ''' the column is named twice, once in the indexer and once through ColumnName.
        ''' </summary>
        Public Property ImpSostQ25c6() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ25c6Column), dt750_034.ImpSostQ25c6Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ25c6Column), value, dt750_034.ImpSostQ25c6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ25c6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ25c6Column), dt750_034.ImpSostQ25c6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ28() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ28Column), dt750_034.ImpSostQ28Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ28Column), value, dt750_034.ImpSostQ28Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ28(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ28Column), dt750_034.ImpSostQ28Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ69_1() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ69_1Column), dt750_034.ImpSostQ69_1Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ69_1Column), value, dt750_034.ImpSostQ69_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ69_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ69_1Column), dt750_034.ImpSostQ69_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSosNoleggio() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSosNoleggioColumn), dt750_034.ImpSosNoleggioColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSosNoleggioColumn), value, dt750_034.ImpSosNoleggioColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSosNoleggio(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSosNoleggioColumn), dt750_034.ImpSosNoleggioColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ97() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ97Column), dt750_034.ImpSostQ97Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ97Column), value, dt750_034.ImpSostQ97Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ97(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ97Column), dt750_034.ImpSostQ97Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ98() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ98Column), dt750_034.ImpSostQ98Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ98Column), value, dt750_034.ImpSostQ98Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ98(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ98Column), dt750_034.ImpSostQ98Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' DataScad is the only field held as String and read through GetFieldString. No date
        ''' parsing or format check happens in this accessor, so callers get exactly what the column
        ''' stores. It has no negative overload.
        ''' </summary>
        Public Property DataScad() As String
            Get
                Return GetFieldString(Me(Me.dt750_034.DataScadColumn), dt750_034.DataScadColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.DataScadColumn), value, dt750_034.DataScadColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Like the amounts above, this column has both a read/write form and a read-only form that
        ''' takes the negative flag. A caller that needs the negated value must use the Boolean
        ''' overload rather than negating the result itself, to stay consistent with the other
        ''' fields.
        ''' </summary>
        Public Property ImpAdegEsIni_Giu() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpAdegEsIni_GiuColumn), dt750_034.ImpAdegEsIni_GiuColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpAdegEsIni_GiuColumn), value, dt750_034.ImpAdegEsIni_GiuColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpAdegEsIni_Giu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpAdegEsIni_GiuColumn), dt750_034.ImpAdegEsIni_GiuColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalSostT10() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT10Column), dt750_034.SalSostT10Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalSostT10Column), value, dt750_034.SalSostT10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostT10(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT10Column), dt750_034.SalSostT10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalSostT29() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT29Column), dt750_034.SalSostT29Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalSostT29Column), value, dt750_034.SalSostT29Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostT29(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT29Column), dt750_034.SalSostT29Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalSostT39() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT39Column), dt750_034.SalSostT39Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalSostT39Column), value, dt750_034.SalSostT39Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostT39(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT39Column), dt750_034.SalSostT39Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The property and column names are used exactly as the table defines them. A rename must
        ''' change the property, the indexer column and the ColumnName reference together.
        ''' </summary>
        Public Property SalSostT105T106_II() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT105T106_IIColumn), dt750_034.SalSostT105T106_IIColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalSostT105T106_IIColumn), value, dt750_034.SalSostT105T106_IIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostT105T106_II(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT105T106_IIColumn), dt750_034.SalSostT105T106_IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalSostT107T108() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT107T108Column), dt750_034.SalSostT107T108Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalSostT107T108Column), value, dt750_034.SalSostT107T108Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostT107T108(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostT107T108Column), dt750_034.SalSostT107T108Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpUtiliAssogRM() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpUtiliAssogRMColumn), dt750_034.ImpUtiliAssogRMColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpUtiliAssogRMColumn), value, dt750_034.ImpUtiliAssogRMColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpUtiliAssogRM(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpUtiliAssogRMColumn), dt750_034.ImpUtiliAssogRMColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalSostM17() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostM17Column), dt750_034.SalSostM17Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalSostM17Column), value, dt750_034.SalSostM17Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostM17(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostM17Column), dt750_034.SalSostM17Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalSostM18() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostM18Column), dt750_034.SalSostM18Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalSostM18Column), value, dt750_034.SalSostM18Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostM18(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostM18Column), dt750_034.SalSostM18Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SostM_SezVII() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SostM_SezVIIColumn), dt750_034.SostM_SezVIIColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SostM_SezVIIColumn), value, dt750_034.SostM_SezVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SostM_SezVII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SostM_SezVIIColumn), dt750_034.SostM_SezVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SostM_SezVII_I() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SostM_SezVII_IColumn), dt750_034.SostM_SezVII_IColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dt750_034.SostM_SezVII_IColumn), value, dt750_034.SostM_SezVII_IColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SostM_SezVII_I(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SostM_SezVII_IColumn), dt750_034.SostM_SezVII_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' From here on the setters declare their parameter explicitly as Value As Decimal. This
        ''' behaves the same as the implicit value parameter used above, because Visual Basic names
        ''' are case-insensitive and the property type is already Decimal.
        ''' </summary>
        Public Property ImpSost20_Q14_5() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost20_Q14_5Column), dt750_034.ImpSost20_Q14_5Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost20_Q14_5Column), Value, dt750_034.ImpSost20_Q14_5Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same read-only negative-flag overload as the earlier amounts. Only the getter exists, so
        ''' assigning through this signature does not compile.
        ''' </summary>
        Public ReadOnly Property ImpSost20_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost20_Q14_5Column), dt750_034.ImpSost20_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost20_Q92_5() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost20_Q92_5Column), dt750_034.ImpSost20_Q92_5Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost20_Q92_5Column), Value, dt750_034.ImpSost20_Q92_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost20_Q92_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost20_Q92_5Column), dt750_034.ImpSost20_Q92_5Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Last pair in the row. Each accessor of a new column added after it must reference that
        ''' column's own entries on dt750_034.
        ''' </summary>
        Public Property ImpSost20_Q93_5() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost20_Q93_5Column), dt750_034.ImpSost20_Q93_5Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost20_Q93_5Column), Value, dt750_034.ImpSost20_Q93_5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost20_Q93_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost20_Q93_5Column), dt750_034.ImpSost20_Q93_5Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_034Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each amount column in this row has the same pair of members: a read-write property whose
        ''' getter passes False as the negative-value flag, and a read-only overload that takes the
        ''' flag from the caller. When a column is renamed or retyped, change both members together,
        ''' since each names the column twice.
        ''' </summary>
        Public Property ImpSost21_Q14_4 As Decimal
            Get
                ' The row indexer returns the stored object, which can be DBNull. This getter has
                ' no null check of bridator own; conversion to Decimal and handling of that case are
                ' left to GetFieldDec.
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost21_Q14_4Column), Me.dt750_034.ImpSost21_Q14_4Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                ' The current cell value goes first, the new value second and the column name
                ' third. If SetField declares bridator first parameter ByRef, Visual Basic copies the
                ' result back through the row indexer after the call.
                Me.SetField(Me(Me.dt750_034.ImpSost21_Q14_4Column), value, Me.dt750_034.ImpSost21_Q14_4Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Overload of the property above on the same column. The plain getter is the same as
        ''' calling this one with False. Visual Basic chooses between the two by argument count, so
        ''' ImpSost21_Q14_4 with no argument always reaches the read-write form.
        ''' </summary>
        Public ReadOnly Property ImpSost21_Q14_4(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost21_Q14_4Column), Me.dt750_034.ImpSost21_Q14_4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q14_3 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q14_3Column), Me.dt750_034.ImpSost22_Q14_3Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost22_Q14_3Column), value, Me.dt750_034.ImpSost22_Q14_3Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload has no setter, like every flag overload here. Writes to the column go only
        ''' through the plain property.
        ''' </summary>
        Public ReadOnly Property ImpSost22_Q14_3(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q14_3Column), Me.dt750_034.ImpSost22_Q14_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q19_3 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q19_3Column), Me.dt750_034.ImpSost22_Q19_3Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost22_Q19_3Column), value, Me.dt750_034.ImpSost22_Q19_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q19_3(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q19_3Column), Me.dt750_034.ImpSost22_Q19_3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This column is separate from ImpSost22_Q19_3. The two properties read and write
        ''' different cells, and nothing in this class copies a value from one to the other.
        ''' </summary>
        Public Property ImpSost22_Q19_3Rid As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q19_3RidColumn), Me.dt750_034.ImpSost22_Q19_3RidColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost22_Q19_3RidColumn), value, Me.dt750_034.ImpSost22_Q19_3RidColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q19_3Rid(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q19_3RidColumn), Me.dt750_034.ImpSost22_Q19_3RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q24_3 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q24_3Column), Me.dt750_034.ImpSost22_Q24_3Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost22_Q24_3Column), value, Me.dt750_034.ImpSost22_Q24_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q24_3(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q24_3Column), Me.dt750_034.ImpSost22_Q24_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q92_III As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q92_IIIColumn), Me.dt750_034.ImpSost22_Q92_IIIColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost22_Q92_IIIColumn), value, Me.dt750_034.ImpSost22_Q92_IIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q92_III(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q92_IIIColumn), Me.dt750_034.ImpSost22_Q92_IIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q93_3 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q93_3Column), Me.dt750_034.ImpSost22_Q93_3Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost22_Q93_3Column), value, Me.dt750_034.ImpSost22_Q93_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q93_3(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q93_3Column), Me.dt750_034.ImpSost22_Q93_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q100_3 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q100_3Column), Me.dt750_034.ImpSost22_Q100_3Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost22_Q100_3Column), value, Me.dt750_034.ImpSost22_Q100_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q100_3(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q100_3Column), Me.dt750_034.ImpSost22_Q100_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost22_Q110_3 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q110_3Column), Me.dt750_034.ImpSost22_Q110_3Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost22_Q110_3Column), value, Me.dt750_034.ImpSost22_Q110_3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost22_Q110_3(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q110_3Column), Me.dt750_034.ImpSost22_Q110_3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This value is stored like any other column. Nothing in this class sums the amount
        ''' columns into it, so the code that fills the row must keep it consistent with them.
        ''' </summary>
        Public Property TotSaldo As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotSaldoColumn), Me.dt750_034.TotSaldoColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.TotSaldoColumn), value, Me.dt750_034.TotSaldoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotSaldo(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotSaldoColumn), Me.dt750_034.TotSaldoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' TotCreDimI and TotCreDimII are separate columns. Neither property reads or derives the
        ''' other.
        ''' </summary>
        Public Property TotCreDimI As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotCreDimIColumn), Me.dt750_034.TotCreDimIColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.TotCreDimIColumn), value, Me.dt750_034.TotCreDimIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotCreDimI(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotCreDimIColumn), Me.dt750_034.TotCreDimIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersI As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotVersIColumn), Me.dt750_034.TotVersIColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.TotVersIColumn), value, Me.dt750_034.TotVersIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotVersI(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotVersIColumn), Me.dt750_034.TotVersIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2Irap As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2IrapColumn), Me.dt750_034.Acc2IrapColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.Acc2IrapColumn), value, Me.dt750_034.Acc2IrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc2Irap(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2IrapColumn), Me.dt750_034.Acc2IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2Etica As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2EticaColumn), Me.dt750_034.Acc2EticaColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.Acc2EticaColumn), value, Me.dt750_034.Acc2EticaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc2Etica(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2EticaColumn), Me.dt750_034.Acc2EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2IVAFE As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2IVAFEColumn), Me.dt750_034.Acc2IVAFEColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.Acc2IVAFEColumn), value, Me.dt750_034.Acc2IVAFEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc2IVAFE(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2IVAFEColumn), Me.dt750_034.Acc2IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2IVIE As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2IVIEColumn), Me.dt750_034.Acc2IVIEColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.Acc2IVIEColumn), value, Me.dt750_034.Acc2IVIEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc2IVIE(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2IVIEColumn), Me.dt750_034.Acc2IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2Cripto As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2CriptoColumn), Me.dt750_034.Acc2CriptoColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.Acc2CriptoColumn), value, Me.dt750_034.Acc2CriptoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc2Cripto(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2CriptoColumn), Me.dt750_034.Acc2CriptoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Tot2Acc is stored, not computed from the Acc2 columns above it. Changing an Acc2 amount
        ''' leaves this value as it was until someone sets it.
        ''' </summary>
        Public Property Tot2Acc As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Tot2AccColumn), Me.dt750_034.Tot2AccColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.Tot2AccColumn), value, Me.dt750_034.Tot2AccColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Tot2Acc(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Tot2AccColumn), Me.dt750_034.Tot2AccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCreDimII As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotCreDimIIColumn), Me.dt750_034.TotCreDimIIColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.TotCreDimIIColumn), value, Me.dt750_034.TotCreDimIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotCreDimII(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotCreDimIIColumn), Me.dt750_034.TotCreDimIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersII As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotVersIIColumn), Me.dt750_034.TotVersIIColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.TotVersIIColumn), value, Me.dt750_034.TotVersIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotVersII(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotVersIIColumn), Me.dt750_034.TotVersIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' TotVers, TotVersI and TotVersII are independent columns here. No property derives one
        ''' from the others, so updating a part does not update the total.
        ''' </summary>
        Public Property TotVers As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotVersColumn), Me.dt750_034.TotVersColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.TotVersColumn), value, Me.dt750_034.TotVersColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotVers(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotVersColumn), Me.dt750_034.TotVersColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This column is exposed only through the read-write property, so every read of it through
        ''' this class passes False as the flag.
        ''' </summary>
        Public Property ImpSost21_Q14_5 As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost21_Q14_5Column), Me.dt750_034.ImpSost21_Q14_5Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                Me.SetField(Me(Me.dt750_034.ImpSost21_Q14_5Column), value, Me.dt750_034.ImpSost21_Q14_5Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    Partial Public Class _750_034Row
        Inherits DataRowBase

        Public Property CodEnteLoc() As String
            Get
                ' Each accessor passes the helper both the column's cell and the column's name,
                ' taken from the same table member, so the two always refer to the same column.
                Return Me.GetFieldString(Me(Me.dt750_034.CodEnteLocColumn), Me.dt750_034.CodEnteLocColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Text is passed to SetField as given. This class applies no length, format or
                ' empty-value check to CodEnteLoc, ConfFatt, Iscritto, IscrittoREA, DirCamAnnoRif
                ' or Pagato.
                Me.SetField(Of String)(Me(Me.dt750_034.CodEnteLocColumn), Value, Me.dt750_034.CodEnteLocColumn.ColumnName)
            End Set
        End Property

        Public Property PercMagg() As Decimal
            Get
                ' The parameterless getter always passes False as the sign flag. Callers that need
                ' the other behaviour use the read-only overload, which forwards their flag
                ' unchanged. The same pairing repeats for every Decimal field here, and for
                ' E_Fatturato.
                Return Me.GetFieldDec(Me(Me.dt750_034.PercMaggColumn), Me.dt750_034.PercMaggColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.PercMaggColumn), Value, Me.dt750_034.PercMaggColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flag exists only for reading. There is no setter taking it, so every write goes
        ''' through the parameterless property.
        ''' </summary>
        Public ReadOnly Property PercMagg(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.PercMaggColumn), Me.dt750_034.PercMaggColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpMagg() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpMaggColumn), Me.dt750_034.ImpMaggColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.ImpMaggColumn), Value, Me.dt750_034.ImpMaggColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpMagg(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpMaggColumn), Me.dt750_034.ImpMaggColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TipoSogg() As Short
            Get
                ' The allowed codes are enforced only in the setter. A value placed in the column
                ' by any other route is returned as it is, without the 0 to 4 check.
                Return Me.GetFieldShort(Me(Me.dt750_034.TipoSoggColumn), Me.dt750_034.TipoSoggColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Value.ToString is searched as a substring of the pipe-separated list, so only
                ' the single digits 0 to 4 match. Values such as -1 or 12 fail because the list
                ' holds no minus sign and a pipe separates every pair of digits.
                If "0|1|2|3|4".Contains(Value.ToString) = False Then
                    ' A rejected value shows a message box and the setter returns without writing.
                    ' The column keeps bridator previous value, and the caller gets no exception that
                    ' would tell it the assignment was refused.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoSogg della tabella 750_034", Value.ToString))
                Else
                    Me.SetField(Of Short)(Me(Me.dt750_034.TipoSoggColumn), Value, Me.dt750_034.TipoSoggColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property TipoCateg() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_034.TipoCategColumn), Me.dt750_034.TipoCategColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' This uses the same substring check as TipoSogg, widened to 0 to 5. For example,
                ' 5 is stored here but refused by TipoSogg.
                If "0|1|2|3|4|5".Contains(Value.ToString) = False Then
                    ' As with TipoSogg, a rejected value leaves the column unchanged and raises no
                    ' exception.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoCateg della tabella 750_034", Value.ToString))
                Else
                    Me.SetField(Of Short)(Me(Me.dt750_034.TipoCategColumn), Value, Me.dt750_034.TipoCategColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property ConfFatt() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_034.ConfFattColumn), Me.dt750_034.ConfFattColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_034.ConfFattColumn), Value, Me.dt750_034.ConfFattColumn.ColumnName)
            End Set
        End Property

        Public Property Calc_Fatt() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_034.Calc_FattColumn), Me.dt750_034.Calc_FattColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Unlike TipoSogg and TipoCateg, this setter checks nothing, so any Short value is
                ' written.
                Me.SetField(Of Short)(Me(Me.dt750_034.Calc_FattColumn), Value, Me.dt750_034.Calc_FattColumn.ColumnName)
            End Set
        End Property

        Public Property E_Fatturato() As Long
            Get
                ' This follows the same flag pattern as the Decimal amounts, but goes through
                ' GetFieldlong because the column holds a Long.
                Return Me.GetFieldlong(Me(Me.dt750_034.E_FatturatoColumn), Me.dt750_034.E_FatturatoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_034.E_FatturatoColumn), Value, Me.dt750_034.E_FatturatoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property E_Fatturato(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.E_FatturatoColumn), Me.dt750_034.E_FatturatoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Iscritto() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_034.IscrittoColumn), Me.dt750_034.IscrittoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_034.IscrittoColumn), Value, Me.dt750_034.IscrittoColumn.ColumnName)
            End Set
        End Property

        Public Property IscrittoREA() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_034.IscrittoREAColumn), Me.dt750_034.IscrittoREAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_034.IscrittoREAColumn), Value, Me.dt750_034.IscrittoREAColumn.ColumnName)
            End Set
        End Property

        Public Property DirCamDovuto() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirCamDovutoColumn), Me.dt750_034.DirCamDovutoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.DirCamDovutoColumn), Value, Me.dt750_034.DirCamDovutoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DirCamDovuto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirCamDovutoColumn), Me.dt750_034.DirCamDovutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirCamVers() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirCamVersColumn), Me.dt750_034.DirCamVersColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.DirCamVersColumn), Value, Me.dt750_034.DirCamVersColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DirCamVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirCamVersColumn), Me.dt750_034.DirCamVersColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumUniLoc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_034.NumUniLocColumn), Me.dt750_034.NumUniLocColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_034.NumUniLocColumn), Value, Me.dt750_034.NumUniLocColumn.ColumnName)
            End Set
        End Property

        Public Property DirCamDovLoc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirCamDovLocColumn), Me.dt750_034.DirCamDovLocColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.DirCamDovLocColumn), Value, Me.dt750_034.DirCamDovLocColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DirCamDovLoc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirCamDovLocColumn), Me.dt750_034.DirCamDovLocColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirCamVersSede() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirCamVersSedeColumn), Me.dt750_034.DirCamVersSedeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.DirCamVersSedeColumn), Value, Me.dt750_034.DirCamVersSedeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DirCamVersSede(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirCamVersSedeColumn), Me.dt750_034.DirCamVersSedeColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirCamAnnoRif() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_034.DirCamAnnoRifColumn), Me.dt750_034.DirCamAnnoRifColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_034.DirCamAnnoRifColumn), Value, Me.dt750_034.DirCamAnnoRifColumn.ColumnName)
            End Set
        End Property

        Public Property DirAnnuo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirAnnuoColumn), Me.dt750_034.DirAnnuoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.DirAnnuoColumn), Value, Me.dt750_034.DirAnnuoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DirAnnuo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirAnnuoColumn), Me.dt750_034.DirAnnuoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirAnnuoTot() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirAnnuoTotColumn), Me.dt750_034.DirAnnuoTotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.DirAnnuoTotColumn), Value, Me.dt750_034.DirAnnuoTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DirAnnuoTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirAnnuoTotColumn), Me.dt750_034.DirAnnuoTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Pagato() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_034.PagatoColumn), Me.dt750_034.PagatoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_034.PagatoColumn), Value, Me.dt750_034.PagatoColumn.ColumnName)
            End Set
        End Property

        Public Property SalIrapP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.SalIrapPColumn), Me.dt750_034.SalIrapPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.SalIrapPColumn), Value, Me.dt750_034.SalIrapPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalIrapP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.SalIrapPColumn), Me.dt750_034.SalIrapPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1IrapP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc1IrapPColumn), Me.dt750_034.Acc1IrapPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.Acc1IrapPColumn), Value, Me.dt750_034.Acc1IrapPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc1IrapP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc1IrapPColumn), Me.dt750_034.Acc1IrapPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalAltreImpP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.SalAltreImpPColumn), Me.dt750_034.SalAltreImpPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.SalAltreImpPColumn), Value, Me.dt750_034.SalAltreImpPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalAltreImpP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.SalAltreImpPColumn), Me.dt750_034.SalAltreImpPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotSalP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotSalPColumn), Me.dt750_034.TotSalPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.TotSalPColumn), Value, Me.dt750_034.TotSalPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotSalP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotSalPColumn), Me.dt750_034.TotSalPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCreDimIP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotCreDimIPColumn), Me.dt750_034.TotCreDimIPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.TotCreDimIPColumn), Value, Me.dt750_034.TotCreDimIPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCreDimIP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotCreDimIPColumn), Me.dt750_034.TotCreDimIPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersIP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotVersIPColumn), Me.dt750_034.TotVersIPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.TotVersIPColumn), Value, Me.dt750_034.TotVersIPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVersIP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotVersIPColumn), Me.dt750_034.TotVersIPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2IrapP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2IrapPColumn), Me.dt750_034.Acc2IrapPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.Acc2IrapPColumn), Value, Me.dt750_034.Acc2IrapPColumn.ColumnName)
            End Set
        End Property
    End Class
End Class

Partial Public Class ds750_Obbligatori
    Inherits Serv_DefBase.DataSetBase

    Partial Public Class _750_034Row
        Inherits Serv_DefBase.DataRowBase
        'StartFold

        ''' <summary>
        ''' Every accessor below reaches bridator column through dt750_034, so that field must refer to
        ''' this row's _750_034DataTable before any property is read or written. Acc2IrapP appears
        ''' here only in the read-only form, so callers must supply bolNegative.
        ''' </summary>
        Public ReadOnly Property [Acc2IrapP](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc2IrapPColumn), dt750_034.Acc2IrapPColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each amount is a pair of overloads: this read/write one and a read-only one that takes
        ''' bolNegative. This getter passes False, so Acc2EticaP and Acc2EticaP(False) return the
        ''' same value.
        ''' </summary>
        Public Property [Acc2EticaP]() As System.Decimal
            Get
                ' The column object picks the cell and bridator ColumnName goes along as a separate
                ' argument. When copying this pattern, take both arguments from the same column.
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc2EticaPColumn), dt750_034.Acc2EticaPColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                ' The value goes to SetField as given, with no sign flag, whatever flag is used
                ' when reading. Writes are possible only through this parameterless overload.
                Me.SetField(Me.Item(dt750_034.Acc2EticaPColumn), value, dt750_034.Acc2EticaPColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' bolNegative is passed unchanged to GetFieldDec. It is the only argument that differs
        ''' from the parameterless getter above.
        ''' </summary>
        Public ReadOnly Property [Acc2EticaP](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc2EticaPColumn), dt750_034.Acc2EticaPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [Tot2AccP]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Tot2AccPColumn), dt750_034.Tot2AccPColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.Tot2AccPColumn), value, dt750_034.Tot2AccPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [Tot2AccP](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Tot2AccPColumn), dt750_034.Tot2AccPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [TotCreDimIIP]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotCreDimIIPColumn), dt750_034.TotCreDimIIPColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotCreDimIIPColumn), value, dt750_034.TotCreDimIIPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotCreDimIIP](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotCreDimIIPColumn), dt750_034.TotCreDimIIPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [TotVersIIP]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersIIPColumn), dt750_034.TotVersIIPColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotVersIIPColumn), value, dt750_034.TotVersIIPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotVersIIP](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersIIPColumn), dt750_034.TotVersIIPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [TotVersP]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersPColumn), dt750_034.TotVersPColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotVersPColumn), value, dt750_034.TotVersPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotVersP](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersPColumn), dt750_034.TotVersPColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [SalIrapD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.SalIrapDColumn), dt750_034.SalIrapDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.SalIrapDColumn), value, dt750_034.SalIrapDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [SalIrapD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.SalIrapDColumn), dt750_034.SalIrapDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [Acc1IrapD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc1IrapDColumn), dt750_034.Acc1IrapDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.Acc1IrapDColumn), value, dt750_034.Acc1IrapDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [Acc1IrapD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc1IrapDColumn), dt750_034.Acc1IrapDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [IvaParD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.IvaParDColumn), dt750_034.IvaParDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.IvaParDColumn), value, dt750_034.IvaParDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [IvaParD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.IvaParDColumn), dt750_034.IvaParDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [IvaStuD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.IvaStuDColumn), dt750_034.IvaStuDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.IvaStuDColumn), value, dt750_034.IvaStuDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [IvaStuD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.IvaStuDColumn), dt750_034.IvaStuDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [TotMagStudiD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotMagStudiDColumn), dt750_034.TotMagStudiDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotMagStudiDColumn), value, dt750_034.TotMagStudiDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotMagStudiD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotMagStudiDColumn), dt750_034.TotMagStudiDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [SalAltreImpD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.SalAltreImpDColumn), dt750_034.SalAltreImpDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.SalAltreImpDColumn), value, dt750_034.SalAltreImpDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [SalAltreImpD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.SalAltreImpDColumn), dt750_034.SalAltreImpDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [TotSalD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotSalDColumn), dt750_034.TotSalDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotSalDColumn), value, dt750_034.TotSalDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotSalD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotSalDColumn), dt750_034.TotSalDColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' TotCreDimID, TotCreDimIID and TotCreDimIIP differ only by letters in their suffix and
        ''' each maps to bridator own column. Check the column reference on every line of the pair when
        ''' editing one of them.
        ''' </summary>
        Public Property [TotCreDimID]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotCreDimIDColumn), dt750_034.TotCreDimIDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotCreDimIDColumn), value, dt750_034.TotCreDimIDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotCreDimID](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotCreDimIDColumn), dt750_034.TotCreDimIDColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' TotVersID, TotVersIID, TotVersD and their P counterparts are separate columns with
        ''' near-identical names. A wrong column here still compiles and silently reads or writes
        ''' the wrong amount.
        ''' </summary>
        Public Property [TotVersID]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersIDColumn), dt750_034.TotVersIDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotVersIDColumn), value, dt750_034.TotVersIDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotVersID](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersIDColumn), dt750_034.TotVersIDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [Acc2IrapD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc2IrapDColumn), dt750_034.Acc2IrapDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.Acc2IrapDColumn), value, dt750_034.Acc2IrapDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [Acc2IrapD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc2IrapDColumn), dt750_034.Acc2IrapDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [Acc2EticaD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc2EticaDColumn), dt750_034.Acc2EticaDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.Acc2EticaDColumn), value, dt750_034.Acc2EticaDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [Acc2EticaD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Acc2EticaDColumn), dt750_034.Acc2EticaDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [Tot2AccD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Tot2AccDColumn), dt750_034.Tot2AccDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.Tot2AccDColumn), value, dt750_034.Tot2AccDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [Tot2AccD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.Tot2AccDColumn), dt750_034.Tot2AccDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [TotCreDimIID]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotCreDimIIDColumn), dt750_034.TotCreDimIIDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotCreDimIIDColumn), value, dt750_034.TotCreDimIIDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotCreDimIID](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotCreDimIIDColumn), dt750_034.TotCreDimIIDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [TotVersIID]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersIIDColumn), dt750_034.TotVersIIDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotVersIIDColumn), value, dt750_034.TotVersIIDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotVersIID](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersIIDColumn), dt750_034.TotVersIIDColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property [TotVersD]() As System.Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersDColumn), dt750_034.TotVersDColumn.ColumnName, False)
            End Get
            Set(ByVal value As System.Decimal)
                Me.SetField(Me.Item(dt750_034.TotVersDColumn), value, dt750_034.TotVersDColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property [TotVersD](ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(dt750_034.TotVersDColumn), dt750_034.TotVersDColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The remaining fields are strings read through GetFieldString, which takes no sign flag,
        ''' so they have no bolNegative overload.
        ''' </summary>
        Public Property [SaldoDebCred]() As System.String
            Get
                Return Me.GetFieldString(Me.Item(dt750_034.SaldoDebCredColumn), dt750_034.SaldoDebCredColumn.ColumnName)
            End Get
            Set(ByVal value As System.String)
                Me.SetField(Me.Item(dt750_034.SaldoDebCredColumn), value, dt750_034.SaldoDebCredColumn.ColumnName)
            End Set
        End Property
        Public Property [Iva_No241]() As System.String
            Get
                Return Me.GetFieldString(Me.Item(dt750_034.Iva_No241Column), dt750_034.Iva_No241Column.ColumnName)
            End Get
            Set(ByVal value As System.String)
                Me.SetField(Me.Item(dt750_034.Iva_No241Column), value, dt750_034.Iva_No241Column.ColumnName)
            End Set
        End Property
        Public Property [Iva_NoVistoConf]() As System.String
            Get
                Return Me.GetFieldString(Me.Item(dt750_034.Iva_NoVistoConfColumn), dt750_034.Iva_NoVistoConfColumn.ColumnName)
            End Get
            Set(ByVal value As System.String)
                Me.SetField(Me.Item(dt750_034.Iva_NoVistoConfColumn), value, dt750_034.Iva_NoVistoConfColumn.ColumnName)
            End Set
        End Property
        'EndFold
    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_034Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


        ''' <summary>
        ''' This is the read/write form of a whole-number column. The plain getter is equivalent to
        ''' X20Ecc(False), so callers who want the flagged reading must use the overload below.
        ''' </summary>
        Public Property X20Ecc() As Long
            Get
                ' False is passed as the negative flag, so this read never asks the base class for
                ' the flagged handling.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X20EccColumn), dt750_034.X20EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The setter takes no flag, so the flag only shapes reads. The value is handed to
                ' the base together with the column name and nothing else.
                MyBase.SetField(MyBase.Item(dt750_034.X20EccColumn), value, dt750_034.X20EccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB overloads the property on bridator parameter. This read-only form differs only in
        ''' forwarding the caller's flag, and it has no setter because writes carry no flag.
        ''' </summary>
        Public ReadOnly Property X20Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X20EccColumn), dt750_034.X20EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Follows the same pattern as X20Ecc: a Long column, with the flag only on the read-only
        ''' overload.
        ''' </summary>
        Public Property X20Rimb() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X20RimbColumn), dt750_034.X20RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X20RimbColumn), value, dt750_034.X20RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X20Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X20RimbColumn), dt750_034.X20RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each accessor repeats the column reference in three places: getter, setter and overload.
        ''' When copying a pair, all three must name the same column, or one column would be read
        ''' and another written.
        ''' </summary>
        Public Property X20Comp() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X20CompColumn), dt750_034.X20CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X20CompColumn), value, dt750_034.X20CompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X20Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X20CompColumn), dt750_034.X20CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' From here the amounts are Decimal and go through GetFieldDec. The X20 and X19 columns
        ''' use Long and GetFieldlong, so values cannot move between the two kinds without a
        ''' conversion.
        ''' </summary>
        Public Property ImpCripto() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpCriptoColumn), dt750_034.ImpCriptoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpCriptoColumn), value, dt750_034.ImpCriptoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flag is forwarded to GetFieldDec exactly as the Long overloads forward it to
        ''' GetFieldlong. The same pair shape repeats for every Decimal column below.
        ''' </summary>
        Public ReadOnly Property ImpCripto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpCriptoColumn), dt750_034.ImpCriptoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1Cripto() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.Acc1CriptoColumn), dt750_034.Acc1CriptoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.Acc1CriptoColumn), value, dt750_034.Acc1CriptoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc1Cripto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.Acc1CriptoColumn), dt750_034.Acc1CriptoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The _2, _3 and _4 suffixes pick different columns, and the pairs share no state. Writing
        ''' one never changes another.
        ''' </summary>
        Public Property ImpSost23_Q14_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q14_2Column), dt750_034.ImpSost23_Q14_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q14_2Column), value, dt750_034.ImpSost23_Q14_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q14_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q14_2Column), dt750_034.ImpSost23_Q14_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q19_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q19_2Column), dt750_034.ImpSost23_Q19_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q19_2Column), value, dt750_034.ImpSost23_Q19_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q19_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q19_2Column), dt750_034.ImpSost23_Q19_2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The Rid form is a separate column from ImpSost23_Q19_2. It is read and written
        ''' independently, and setting one leaves the other as it was.
        ''' </summary>
        Public Property ImpSost23_Q19_2Rid() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q19_2RidColumn), dt750_034.ImpSost23_Q19_2RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q19_2RidColumn), value, dt750_034.ImpSost23_Q19_2RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q19_2Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q19_2RidColumn), dt750_034.ImpSost23_Q19_2RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q24_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q24_2Column), dt750_034.ImpSost23_Q24_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q24_2Column), value, dt750_034.ImpSost23_Q24_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q24_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q24_2Column), dt750_034.ImpSost23_Q24_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DaVers23_RM_Nov_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.DaVers23_RM_Nov_2Column), dt750_034.DaVers23_RM_Nov_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.DaVers23_RM_Nov_2Column), value, dt750_034.DaVers23_RM_Nov_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DaVers23_RM_Nov_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.DaVers23_RM_Nov_2Column), dt750_034.DaVers23_RM_Nov_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DaVers23_RT105_Nov_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.DaVers23_RT105_Nov_2Column), dt750_034.DaVers23_RT105_Nov_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.DaVers23_RT105_Nov_2Column), value, dt750_034.DaVers23_RT105_Nov_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DaVers23_RT105_Nov_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.DaVers23_RT105_Nov_2Column), dt750_034.DaVers23_RT105_Nov_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DaVers23_RT107_Set_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.DaVers23_RT107_Set_2Column), dt750_034.DaVers23_RT107_Set_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.DaVers23_RT107_Set_2Column), value, dt750_034.DaVers23_RT107_Set_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DaVers23_RT107_Set_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.DaVers23_RT107_Set_2Column), dt750_034.DaVers23_RT107_Set_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q92_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q92_2Column), dt750_034.ImpSost23_Q92_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q92_2Column), value, dt750_034.ImpSost23_Q92_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q92_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q92_2Column), dt750_034.ImpSost23_Q92_2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The _3 and _4 columns of Q92 and Q93 are declared in this interleaved order. Position
        ''' here does not matter, because each property addresses bridator column by reference, not by
        ''' index.
        ''' </summary>
        Public Property ImpSost23_Q92_3() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q92_3Column), dt750_034.ImpSost23_Q92_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q92_3Column), value, dt750_034.ImpSost23_Q92_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q92_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q92_3Column), dt750_034.ImpSost23_Q92_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q93_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q93_2Column), dt750_034.ImpSost23_Q93_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q93_2Column), value, dt750_034.ImpSost23_Q93_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q93_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q93_2Column), dt750_034.ImpSost23_Q93_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q93_3() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q93_3Column), dt750_034.ImpSost23_Q93_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q93_3Column), value, dt750_034.ImpSost23_Q93_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q93_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q93_3Column), dt750_034.ImpSost23_Q93_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q92_4() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q92_4Column), dt750_034.ImpSost23_Q92_4Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q92_4Column), value, dt750_034.ImpSost23_Q92_4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q92_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q92_4Column), dt750_034.ImpSost23_Q92_4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q93_4() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q93_4Column), dt750_034.ImpSost23_Q93_4Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_034.ImpSost23_Q93_4Column), value, dt750_034.ImpSost23_Q93_4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q93_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_034.ImpSost23_Q93_4Column), dt750_034.ImpSost23_Q93_4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The X19 columns return to Long and GetFieldlong, with the same split between a plain
        ''' read/write pair and a flagged read-only overload.
        ''' </summary>
        Public Property X19Debito() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X19DebitoColumn), dt750_034.X19DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X19DebitoColumn), value, dt750_034.X19DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X19Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X19DebitoColumn), dt750_034.X19DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X19Ecc() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X19EccColumn), dt750_034.X19EccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X19EccColumn), value, dt750_034.X19EccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X19Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X19EccColumn), dt750_034.X19EccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X19Rimb() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X19RimbColumn), dt750_034.X19RimbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_034.X19RimbColumn), value, dt750_034.X19RimbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X19Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_034.X19RimbColumn), dt750_034.X19RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the only text member. GetFieldString takes no negative flag, so there is no
        ''' overload with a Boolean parameter.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_034.Sys_NumArcColumn), dt750_034.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The same SetField call is used here as for the numeric columns, with a String
                ' argument. How the value is stored depends on the base class, not on this row.
                MyBase.SetField(MyBase.Item(dt750_034.Sys_NumArcColumn), value, dt750_034.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    
    Partial Public Class _750_035DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Builds the column schema in a fixed order. Each column's ordinal is bridator place in this
        ''' sequence, so inserting or moving a line shifts the index of every later column for code
        ''' that reads by position. Every column gets Nothing as bridator expression, so all values are
        ''' stored and none is computed by the table. MappingType.Element writes each column as a
        ''' child element when the table is written as XML. Running this a second time on the same
        ''' table throws DuplicateNameException, because the column names are already taken.
        ''' </summary>
        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            ' A string column with MaxLength rejects a longer value with ArgumentException when
            ' the value is set. These lengths are hard limits on input, not display widths. With
            ' 1, FLAG holds a single character.
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
            ' DatVar, OraVar, DatPre and DataVer hold text, not DateTime. The table checks only
            ' their length, not whether the content forms a valid date or time.
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            ' ChiavePadre and ChiaveCustom are two of the three key columns. Once the constraint
            ' is added, neither accepts DBNull, and each is limited to bridator MaxLength.
            Me.dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadre.MaxLength = 4
            ' ADO.NET does not act on ExtendedProperties, so this "PK" entry is only a marker for
            ' code that reads it. The key the table enforces comes from the constraint at the end,
            ' and that key also includes Sys_NumArc.
            Me.dcChiavePadre.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiavePadre)
            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            Me.dcDicOrig = New DataColumn("DicOrig", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDicOrig.MaxLength = 1
            MyBase.Columns.Add(Me.dcDicOrig)
            ' Calc_X is a Short, so it holds only whole numbers from -32,768 to 32,767.
            Me.dcCalc_X = New DataColumn("Calc_X", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalc_X)
            Me.dcDatPre = New DataColumn("DatPre", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatPre.MaxLength = 8
            MyBase.Columns.Add(Me.dcDatPre)
            Me.dcDataVer = New DataColumn("DataVer", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDataVer.MaxLength = 6
            MyBase.Columns.Add(Me.dcDataVer)
            ' NumVer is text of up to 2 characters, so it compares and sorts as a string. For
            ' example, "10" sorts before "9".
            Me.dcNumVer = New DataColumn("NumVer", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcNumVer.MaxLength = 2
            MyBase.Columns.Add(Me.dcNumVer)
            ' From here the amounts are Decimal with no length limit and no default. An unset
            ' amount reads as DBNull, not zero, so code that sums them must handle DBNull
            ' explicitly.
            Me.dcSalIrap = New DataColumn("SalIrap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalIrap)
            Me.dcAcc1Irap = New DataColumn("Acc1Irap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc1Irap)
            Me.dcAcc2Irap = New DataColumn("Acc2Irap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2Irap)
            Me.dcImpSostQ49 = New DataColumn("ImpSostQ49", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ49)
            Me.dcAcc1Etica = New DataColumn("Acc1Etica", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc1Etica)
            Me.dcDirCamPrinc = New DataColumn("DirCamPrinc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirCamPrinc)
            Me.dcDirCamUniLoc = New DataColumn("DirCamUniLoc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirCamUniLoc)
            Me.dcDirCamTot = New DataColumn("DirCamTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirCamTot)
            Me.dcIvaStuE = New DataColumn("IvaStuE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIvaStuE)
            Me.dcIvaStuF = New DataColumn("IvaStuF", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIvaStuF)
            Me.dcIvaStuG = New DataColumn("IvaStuG", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIvaStuG)
            Me.dcIvaStu = New DataColumn("IvaStu", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIvaStu)
            Me.dcSalSostQ8 = New DataColumn("SalSostQ8", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostQ8)
            Me.dcImpSostQ14 = New DataColumn("ImpSostQ14", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ14)
            Me.dcImpSostQ19 = New DataColumn("ImpSostQ19", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ19)
            Me.dcImpSostQ24 = New DataColumn("ImpSostQ24", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ24)
            Me.dcImpSostQ25c4 = New DataColumn("ImpSostQ25c4", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ25c4)
            Me.dcImpSostQ25c6 = New DataColumn("ImpSostQ25c6", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ25c6)
            Me.dcImpSostQ28 = New DataColumn("ImpSostQ28", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ28)
            Me.dcImpSostQ69_1 = New DataColumn("ImpSostQ69_1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ69_1)
            Me.dcImpSosNoleggio = New DataColumn("ImpSosNoleggio", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSosNoleggio)
            Me.dcImpSostQ92 = New DataColumn("ImpSostQ92", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ92)
            Me.dcImpSostQ93 = New DataColumn("ImpSostQ93", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ93)
            Me.dcSalSostT10 = New DataColumn("SalSostT10", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT10)
            Me.dcSalSostT29 = New DataColumn("SalSostT29", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT29)
            Me.dcSalSostT105T106 = New DataColumn("SalSostT105T106", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT105T106)
            Me.dcSalSostM17 = New DataColumn("SalSostM17", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostM17)
            Me.dcSalSostM18 = New DataColumn("SalSostM18", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostM18)
            Me.dcSostM_SezVII = New DataColumn("SostM_SezVII", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSostM_SezVII)
            ' TotSaldo is a stored column, not an expression over the amounts above. The table
            ' does nothing to keep it equal to their sum, so whoever writes the parts must also
            ' write the total. DirCamTot, IvaStu and Tot2Acc work the same way.
            Me.dcTotSaldo = New DataColumn("TotSaldo", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTotSaldo)
            Me.dcAcc2Etica = New DataColumn("Acc2Etica", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2Etica)
            Me.dcAcc2IVAFE = New DataColumn("Acc2IVAFE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2IVAFE)
            Me.dcAcc2IVIE = New DataColumn("Acc2IVIE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc2IVIE)
            Me.dcTot2Acc = New DataColumn("Tot2Acc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTot2Acc)
            Me.dcDirCamVersSede = New DataColumn("DirCamVersSede", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcDirCamVersSede)
            ' Each I_ column repeats a name from the block above with an I_ prefix. It is a
            ' separate stored value, and setting one never changes the other.
            Me.dcI_SalIrap = New DataColumn("I_SalIrap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalIrap)
            Me.dcI_Acc1Irap = New DataColumn("I_Acc1Irap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Acc1Irap)
            Me.dcI_Acc2Irap = New DataColumn("I_Acc2Irap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Acc2Irap)
            Me.dcI_ImpSostQ49 = New DataColumn("I_ImpSostQ49", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ49)
            Me.dcI_Acc1Etica = New DataColumn("I_Acc1Etica", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Acc1Etica)
            Me.dcI_DirCamPrinc = New DataColumn("I_DirCamPrinc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_DirCamPrinc)
            Me.dcI_DirCamUniLoc = New DataColumn("I_DirCamUniLoc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_DirCamUniLoc)
            Me.dcI_DirCamTot = New DataColumn("I_DirCamTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_DirCamTot)
            Me.dcI_IvaStuE = New DataColumn("I_IvaStuE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_IvaStuE)
            Me.dcI_IvaStuF = New DataColumn("I_IvaStuF", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_IvaStuF)
            Me.dcI_IvaStuG = New DataColumn("I_IvaStuG", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_IvaStuG)
            Me.dcI_IvaStu = New DataColumn("I_IvaStu", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_IvaStu)
            Me.dcI_SalSostQ8 = New DataColumn("I_SalSostQ8", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostQ8)
            Me.dcI_ImpSostQ14 = New DataColumn("I_ImpSostQ14", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ14)
            Me.dcI_ImpSostQ19 = New DataColumn("I_ImpSostQ19", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ19)
            Me.dcI_ImpSostQ24 = New DataColumn("I_ImpSostQ24", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ24)
            Me.dcI_ImpSostQ25c4 = New DataColumn("I_ImpSostQ25c4", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ25c4)
            Me.dcI_ImpSostQ25c6 = New DataColumn("I_ImpSostQ25c6", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ25c6)
            Me.dcI_ImpSostQ28 = New DataColumn("I_ImpSostQ28", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ28)
            Me.dcI_ImpSostQ69_1 = New DataColumn("I_ImpSostQ69_1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ69_1)
            Me.dcI_ImpSosNoleggio = New DataColumn("I_ImpSosNoleggio", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSosNoleggio)
            Me.dcI_ImpSostQ92 = New DataColumn("I_ImpSostQ92", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ92)
            Me.dcI_ImpSostQ93 = New DataColumn("I_ImpSostQ93", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ93)
            Me.dcI_SalSostT10 = New DataColumn("I_SalSostT10", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostT10)
            Me.dcI_SalSostT29 = New DataColumn("I_SalSostT29", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostT29)
            Me.dcI_SalSostT105T106 = New DataColumn("I_SalSostT105T106", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostT105T106)
            Me.dcI_SalSostM17 = New DataColumn("I_SalSostM17", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostM17)
            Me.dcI_SalSostM18 = New DataColumn("I_SalSostM18", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostM18)
            Me.dcI_SostM_SezVII = New DataColumn("I_SostM_SezVII", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SostM_SezVII)
            ' These four I_EccVers columns have no unprefixed counterpart in this table.
            Me.dcI_EccVers09 = New DataColumn("I_EccVers09", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_EccVers09)
            Me.dcI_EccVersVS = New DataColumn("I_EccVersVS", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_EccVersVS)
            Me.dcI_EccVersTS = New DataColumn("I_EccVersTS", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_EccVersTS)
            Me.dcI_EccVers50 = New DataColumn("I_EccVers50", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_EccVers50)
            Me.dcI_TotSaldo = New DataColumn("I_TotSaldo", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_TotSaldo)
            Me.dcI_Acc2Etica = New DataColumn("I_Acc2Etica", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Acc2Etica)
            Me.dcI_Acc2IVAFE = New DataColumn("I_Acc2IVAFE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Acc2IVAFE)
            Me.dcI_Acc2IVIE = New DataColumn("I_Acc2IVIE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Acc2IVIE)
            Me.dcI_Tot2Acc = New DataColumn("I_Tot2Acc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Tot2Acc)
            Me.dcI_DirCamVersSede = New DataColumn("I_DirCamVersSede", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_DirCamVersSede)
            Me.dcIrap_Comp = New DataColumn("Irap_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIrap_Comp)
            Me.dcT_Comp = New DataColumn("T_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcT_Comp)
            Me.dcTSez7_Comp = New DataColumn("TSez7_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTSez7_Comp)
            Me.dcMSez7_Comp = New DataColumn("MSez7_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcMSez7_Comp)
            Me.dcQSez3_Comp = New DataColumn("QSez3_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez3_Comp)
            Me.dcQSez4_Comp = New DataColumn("QSez4_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez4_Comp)
            Me.dcQSez6A_Comp = New DataColumn("QSez6A_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez6A_Comp)
            Me.dcQSez6BQ25c4_Comp = New DataColumn("QSez6BQ25c4_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez6BQ25c4_Comp)
            Me.dcQSez6BQ25c6_Comp = New DataColumn("QSez6BQ25c6_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez6BQ25c6_Comp)
            Me.dcQSez6BQ28_Comp = New DataColumn("QSez6BQ28_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez6BQ28_Comp)
            Me.dcEtica_Comp = New DataColumn("Etica_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcEtica_Comp)
            Me.dcQSez20_Comp = New DataColumn("QSez20_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez20_Comp)
            Me.dcQSez23AB = New DataColumn("QSez23AB", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez23AB)
            Me.dcQSez23C = New DataColumn("QSez23C", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez23C)
            ' Ecc_Comp is a Long, not a Decimal like the columns around it, so it holds whole
            ' numbers only. I_Ecc_Comp follows the same rule.
            Me.dcEcc_Comp = New DataColumn("Ecc_Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcEcc_Comp)
            Me.dcI_Irap_Comp = New DataColumn("I_Irap_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Irap_Comp)
            Me.dcI_T_Comp = New DataColumn("I_T_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_T_Comp)
            Me.dcI_TSez7_Comp = New DataColumn("I_TSez7_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_TSez7_Comp)
            Me.dcI_MSez7_Comp = New DataColumn("I_MSez7_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_MSez7_Comp)
            Me.dcI_QSez3_Comp = New DataColumn("I_QSez3_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez3_Comp)
            Me.dcI_QSez4_Comp = New DataColumn("I_QSez4_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez4_Comp)
            Me.dcI_QSez6A_Comp = New DataColumn("I_QSez6A_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez6A_Comp)
            Me.dcI_QSez6BQ25c4_Comp = New DataColumn("I_QSez6BQ25c4_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez6BQ25c4_Comp)
            Me.dcI_QSez6BQ25c6_Comp = New DataColumn("I_QSez6BQ25c6_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez6BQ25c6_Comp)
            Me.dcI_QSez6BQ28_Comp = New DataColumn("I_QSez6BQ28_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez6BQ28_Comp)
            Me.dcI_Etica_Comp = New DataColumn("I_Etica_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Etica_Comp)
            Me.dcI_QSez20_Comp = New DataColumn("I_QSez20_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez20_Comp)
            Me.dcI_QSez23AB = New DataColumn("I_QSez23AB", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez23AB)
            Me.dcI_QSez23C = New DataColumn("I_QSez23C", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez23C)
            Me.dcI_Ecc_Comp = New DataColumn("I_Ecc_Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Ecc_Comp)
            Me.dcSalIVAFE = New DataColumn("SalIVAFE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalIVAFE)
            Me.dcAcc1IVAFE = New DataColumn("Acc1IVAFE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc1IVAFE)
            Me.dcSalIVIE = New DataColumn("SalIVIE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalIVIE)
            Me.dcAcc1IVIE = New DataColumn("Acc1IVIE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAcc1IVIE)
            Me.dcQSez24Q102 = New DataColumn("QSez24Q102", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQSez24Q102)
            Me.dcIVAFE_Comp = New DataColumn("IVAFE_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIVAFE_Comp)
            Me.dcIVIE_Comp = New DataColumn("IVIE_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIVIE_Comp)
            Me.dcI_SalIVAFE = New DataColumn("I_SalIVAFE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalIVAFE)
            Me.dcI_Acc1IVAFE = New DataColumn("I_Acc1IVAFE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Acc1IVAFE)
            Me.dcI_SalIVIE = New DataColumn("I_SalIVIE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalIVIE)
            Me.dcI_Acc1IVIE = New DataColumn("I_Acc1IVIE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_Acc1IVIE)
            Me.dcI_QSez24Q102 = New DataColumn("I_QSez24Q102", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_QSez24Q102)
            Me.dcI_IVAFE_Comp = New DataColumn("I_IVAFE_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_IVAFE_Comp)
            Me.dcI_IVIE_Comp = New DataColumn("I_IVIE_Comp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_IVIE_Comp)
            ' The X..Comp columns and their I_ forms are also Long, so they store whole numbers
            ' only.
            Me.dcX2Comp = New DataColumn("X2Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX2Comp)
            Me.dcX4Comp = New DataColumn("X4Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX4Comp)
            Me.dcX20Comp = New DataColumn("X20Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX20Comp)
            Me.dcX23Comp = New DataColumn("X23Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcX23Comp)
            ' The I_X columns are added in the order 2, 20, 23, 4, not in the order X2Comp,
            ' X4Comp, X20Comp, X23Comp used above. Their ordinals do not line up with the
            ' unprefixed set, so code that pairs columns by position must allow for this.
            Me.dcI_X2Comp = New DataColumn("I_X2Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_X2Comp)
            Me.dcI_X20Comp = New DataColumn("I_X20Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_X20Comp)
            Me.dcI_X23Comp = New DataColumn("I_X23Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_X23Comp)
            Me.dcI_X4Comp = New DataColumn("I_X4Comp", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_X4Comp)
            Me.dcImpSostQ96 = New DataColumn("ImpSostQ96", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ96)
            Me.dcImpSostQ97 = New DataColumn("ImpSostQ97", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ97)
            Me.dcImpSostQ101_1 = New DataColumn("ImpSostQ101_1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ101_1)
            Me.dcImpSostQ101_2 = New DataColumn("ImpSostQ101_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ101_2)
            Me.dcImpSostQ105 = New DataColumn("ImpSostQ105", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ105)
            Me.dcSalSostT39 = New DataColumn("SalSostT39", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT39)
            Me.dcSalSostT105T106_II = New DataColumn("SalSostT105T106_II", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT105T106_II)
            Me.dcSalSostT107T108 = New DataColumn("SalSostT107T108", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSalSostT107T108)
            Me.dcSostM_SezVII_I = New DataColumn("SostM_SezVII_I", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSostM_SezVII_I)
            Me.dcI_ImpSostQ96 = New DataColumn("I_ImpSostQ96", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ96)
            Me.dcI_ImpSostQ97 = New DataColumn("I_ImpSostQ97", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ97)
            Me.dcI_ImpSostQ101_1 = New DataColumn("I_ImpSostQ101_1", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ101_1)
            Me.dcI_ImpSostQ101_2 = New DataColumn("I_ImpSostQ101_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ101_2)
            Me.dcI_ImpSostQ105 = New DataColumn("I_ImpSostQ105", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ105)
            Me.dcI_SalSostT39 = New DataColumn("I_SalSostT39", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostT39)
            Me.dcI_SalSostT105T106_II = New DataColumn("I_SalSostT105T106_II", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostT105T106_II)
            Me.dcI_SalSostT107T108 = New DataColumn("I_SalSostT107T108", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SalSostT107T108)
            Me.dcI_SostM_SezVII_I = New DataColumn("I_SostM_SezVII_I", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_SostM_SezVII_I)
            ' ImpSost23_Q96 and ImpSost23_Q97 are separate from ImpSostQ96 and ImpSostQ97 added
            ' earlier. The table does not link their values, and the same holds for the Sup3_2
            ' columns that follow.
            Me.dcImpSost23_Q96 = New DataColumn("ImpSost23_Q96", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q96)
            Me.dcImpSost23_Q97 = New DataColumn("ImpSost23_Q97", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSost23_Q97)
            Me.dcI_ImpSost23_Q96 = New DataColumn("I_ImpSost23_Q96", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSost23_Q96)
            Me.dcI_ImpSost23_Q97 = New DataColumn("I_ImpSost23_Q97", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSost23_Q97)
            Me.dcImpSostQ92Sup3_2 = New DataColumn("ImpSostQ92Sup3_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ92Sup3_2)
            Me.dcImpSostQ93Sup3_2 = New DataColumn("ImpSostQ93Sup3_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpSostQ93Sup3_2)
            Me.dcI_ImpSostQ92Sup3_2 = New DataColumn("I_ImpSostQ92Sup3_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ92Sup3_2)
            Me.dcI_ImpSostQ93Sup3_2 = New DataColumn("I_ImpSostQ93Sup3_2", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcI_ImpSostQ93Sup3_2)
            ' Sys_NumArc has no "PK" marker, but it is the third key column in the constraint
            ' below. It must always be set, and it can hold at most 3 characters.
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            ' The table fills Sys_Identity itself. With seed 1 and step 1, a fresh table gives new
            ' rows 1, 2, 3 and so on. It is an Integer, so no value can exceed 2,147,483,647. It
            ' is not part of the unique constraint below, so nothing in the table rejects two rows
            ' with the same Sys_Identity.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            ' AllowDBNull false does not burden callers here, because AutoIncrement assigns a
            ' value when the row is created.
            Me.dcSys_Identity.AllowDBNull = false
            Me.dcSys_Identity.AutoIncrement = true
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            ' Sys_NumDic has no default and does not accept DBNull. A caller must set it on every
            ' new row before Rows.Add, or the add throws NoNullAllowedException.
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = false
            MyBase.Columns.Add(Me.dcSys_NumDic)
            ' The last argument makes these three columns the table's primary key, which also sets
            ' AllowDBNull to false on ChiavePadre, ChiaveCustom and Sys_NumArc. Adding or editing
            ' a row so that all three values match another row throws ConstraintException, so one
            ' ChiavePadre and ChiaveCustom pair can appear only once per Sys_NumArc. String
            ' matching follows the table's CaseSensitive setting, which is false unless changed.
            ' The columns must already be in the collection, which is why this comes after every
            ' Columns.Add. A second constraint named Uqc750_035 on this table throws
            ' DuplicateNameException.
            MyBase.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_035", New DataColumn() {Me.dcChiavePadre, Me.dcChiaveCustom, Me.dcSys_NumArc}, true))
        End Sub
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_035DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable


#Region " strongly typed column variables"

        ''' <summary>
        ''' Each ...Column property below returns the column object held in bridator dc field. The row
        ''' accessors find their cells only through these properties, so if a field is still
        ''' Nothing, every get and set for that column fails with ArgumentNullException from the row
        ''' indexer.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
            Get
                Return dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreColumn() As System.Data.DataColumn
            Get
                Return dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property DicOrigColumn() As System.Data.DataColumn
            Get
                Return dcDicOrig
            End Get
        End Property

        Public ReadOnly Property Calc_XColumn() As System.Data.DataColumn
            Get
                Return dcCalc_X
            End Get
        End Property

        Public ReadOnly Property DatPreColumn() As System.Data.DataColumn
            Get
                Return dcDatPre
            End Get
        End Property

        Public ReadOnly Property DataVerColumn() As System.Data.DataColumn
            Get
                Return dcDataVer
            End Get
        End Property

        Public ReadOnly Property NumVerColumn() As System.Data.DataColumn
            Get
                Return dcNumVer
            End Get
        End Property

        Public ReadOnly Property SalIrapColumn() As System.Data.DataColumn
            Get
                Return dcSalIrap
            End Get
        End Property

        Public ReadOnly Property Acc1IrapColumn() As System.Data.DataColumn
            Get
                Return dcAcc1Irap
            End Get
        End Property

        Public ReadOnly Property Acc2IrapColumn() As System.Data.DataColumn
            Get
                Return dcAcc2Irap
            End Get
        End Property

        Public ReadOnly Property ImpSostQ49Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ49
            End Get
        End Property

        Public ReadOnly Property Acc1EticaColumn() As System.Data.DataColumn
            Get
                Return dcAcc1Etica
            End Get
        End Property

        Public ReadOnly Property DirCamPrincColumn() As System.Data.DataColumn
            Get
                Return dcDirCamPrinc
            End Get
        End Property

        Public ReadOnly Property DirCamUniLocColumn() As System.Data.DataColumn
            Get
                Return dcDirCamUniLoc
            End Get
        End Property

        Public ReadOnly Property DirCamTotColumn() As System.Data.DataColumn
            Get
                Return dcDirCamTot
            End Get
        End Property

        Public ReadOnly Property IvaStuEColumn() As System.Data.DataColumn
            Get
                Return dcIvaStuE
            End Get
        End Property

        Public ReadOnly Property IvaStuFColumn() As System.Data.DataColumn
            Get
                Return dcIvaStuF
            End Get
        End Property

        Public ReadOnly Property IvaStuGColumn() As System.Data.DataColumn
            Get
                Return dcIvaStuG
            End Get
        End Property

        Public ReadOnly Property IvaStuColumn() As System.Data.DataColumn
            Get
                Return dcIvaStu
            End Get
        End Property

        Public ReadOnly Property SalSostQ8Column() As System.Data.DataColumn
            Get
                Return dcSalSostQ8
            End Get
        End Property

        Public ReadOnly Property ImpSostQ14Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ14
            End Get
        End Property

        Public ReadOnly Property ImpSostQ19Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ19
            End Get
        End Property

        Public ReadOnly Property ImpSostQ24Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ24
            End Get
        End Property

        Public ReadOnly Property ImpSostQ25c4Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ25c4
            End Get
        End Property

        Public ReadOnly Property ImpSostQ25c6Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ25c6
            End Get
        End Property

        Public ReadOnly Property ImpSostQ28Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ28
            End Get
        End Property

        Public ReadOnly Property ImpSostQ69_1Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ69_1
            End Get
        End Property

        Public ReadOnly Property ImpSosNoleggioColumn() As System.Data.DataColumn
            Get
                Return dcImpSosNoleggio
            End Get
        End Property

        Public ReadOnly Property ImpSostQ92Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ92
            End Get
        End Property

        Public ReadOnly Property ImpSostQ93Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ93
            End Get
        End Property

        Public ReadOnly Property SalSostT10Column() As System.Data.DataColumn
            Get
                Return dcSalSostT10
            End Get
        End Property

        Public ReadOnly Property SalSostT29Column() As System.Data.DataColumn
            Get
                Return dcSalSostT29
            End Get
        End Property

        Public ReadOnly Property SalSostT105T106Column() As System.Data.DataColumn
            Get
                Return dcSalSostT105T106
            End Get
        End Property

        Public ReadOnly Property SalSostM17Column() As System.Data.DataColumn
            Get
                Return dcSalSostM17
            End Get
        End Property

        Public ReadOnly Property SalSostM18Column() As System.Data.DataColumn
            Get
                Return dcSalSostM18
            End Get
        End Property

        Public ReadOnly Property SostM_SezVIIColumn() As System.Data.DataColumn
            Get
                Return dcSostM_SezVII
            End Get
        End Property

        Public ReadOnly Property TotSaldoColumn() As System.Data.DataColumn
            Get
                Return dcTotSaldo
            End Get
        End Property

        Public ReadOnly Property Acc2EticaColumn() As System.Data.DataColumn
            Get
                Return dcAcc2Etica
            End Get
        End Property

        Public ReadOnly Property Acc2IVAFEColumn() As System.Data.DataColumn
            Get
                Return dcAcc2IVAFE
            End Get
        End Property

        Public ReadOnly Property Acc2IVIEColumn() As System.Data.DataColumn
            Get
                Return dcAcc2IVIE
            End Get
        End Property

        Public ReadOnly Property Tot2AccColumn() As System.Data.DataColumn
            Get
                Return dcTot2Acc
            End Get
        End Property

        Public ReadOnly Property DirCamVersSedeColumn() As System.Data.DataColumn
            Get
                Return dcDirCamVersSede
            End Get
        End Property

        Public ReadOnly Property I_SalIrapColumn() As System.Data.DataColumn
            Get
                Return dcI_SalIrap
            End Get
        End Property

        Public ReadOnly Property I_Acc1IrapColumn() As System.Data.DataColumn
            Get
                Return dcI_Acc1Irap
            End Get
        End Property

        Public ReadOnly Property I_Acc2IrapColumn() As System.Data.DataColumn
            Get
                Return dcI_Acc2Irap
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ49Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ49
            End Get
        End Property

        Public ReadOnly Property I_Acc1EticaColumn() As System.Data.DataColumn
            Get
                Return dcI_Acc1Etica
            End Get
        End Property

        Public ReadOnly Property I_DirCamPrincColumn() As System.Data.DataColumn
            Get
                Return dcI_DirCamPrinc
            End Get
        End Property

        Public ReadOnly Property I_DirCamUniLocColumn() As System.Data.DataColumn
            Get
                Return dcI_DirCamUniLoc
            End Get
        End Property

        Public ReadOnly Property I_DirCamTotColumn() As System.Data.DataColumn
            Get
                Return dcI_DirCamTot
            End Get
        End Property

        Public ReadOnly Property I_IvaStuEColumn() As System.Data.DataColumn
            Get
                Return dcI_IvaStuE
            End Get
        End Property

        Public ReadOnly Property I_IvaStuFColumn() As System.Data.DataColumn
            Get
                Return dcI_IvaStuF
            End Get
        End Property

        Public ReadOnly Property I_IvaStuGColumn() As System.Data.DataColumn
            Get
                Return dcI_IvaStuG
            End Get
        End Property

        Public ReadOnly Property I_IvaStuColumn() As System.Data.DataColumn
            Get
                Return dcI_IvaStu
            End Get
        End Property

        Public ReadOnly Property I_SalSostQ8Column() As System.Data.DataColumn
            Get
                Return dcI_SalSostQ8
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ14Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ14
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ19Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ19
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ24Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ24
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ25c4Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ25c4
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ25c6Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ25c6
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ28Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ28
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ69_1Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ69_1
            End Get
        End Property

        Public ReadOnly Property I_ImpSosNoleggioColumn() As System.Data.DataColumn
            Get
                Return dcI_ImpSosNoleggio
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ92Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ92
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ93Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ93
            End Get
        End Property

        Public ReadOnly Property I_SalSostT10Column() As System.Data.DataColumn
            Get
                Return dcI_SalSostT10
            End Get
        End Property

        Public ReadOnly Property I_SalSostT29Column() As System.Data.DataColumn
            Get
                Return dcI_SalSostT29
            End Get
        End Property

        Public ReadOnly Property I_SalSostT105T106Column() As System.Data.DataColumn
            Get
                Return dcI_SalSostT105T106
            End Get
        End Property

        Public ReadOnly Property I_SalSostM17Column() As System.Data.DataColumn
            Get
                Return dcI_SalSostM17
            End Get
        End Property

        Public ReadOnly Property I_SalSostM18Column() As System.Data.DataColumn
            Get
                Return dcI_SalSostM18
            End Get
        End Property

        Public ReadOnly Property I_SostM_SezVIIColumn() As System.Data.DataColumn
            Get
                Return dcI_SostM_SezVII
            End Get
        End Property

        Public ReadOnly Property I_EccVers09Column() As System.Data.DataColumn
            Get
                Return dcI_EccVers09
            End Get
        End Property

        Public ReadOnly Property I_EccVersVSColumn() As System.Data.DataColumn
            Get
                Return dcI_EccVersVS
            End Get
        End Property

        Public ReadOnly Property I_EccVersTSColumn() As System.Data.DataColumn
            Get
                Return dcI_EccVersTS
            End Get
        End Property

        Public ReadOnly Property I_EccVers50Column() As System.Data.DataColumn
            Get
                Return dcI_EccVers50
            End Get
        End Property

        Public ReadOnly Property I_TotSaldoColumn() As System.Data.DataColumn
            Get
                Return dcI_TotSaldo
            End Get
        End Property

        Public ReadOnly Property I_Acc2EticaColumn() As System.Data.DataColumn
            Get
                Return dcI_Acc2Etica
            End Get
        End Property

        Public ReadOnly Property I_Acc2IVAFEColumn() As System.Data.DataColumn
            Get
                Return dcI_Acc2IVAFE
            End Get
        End Property

        Public ReadOnly Property I_Acc2IVIEColumn() As System.Data.DataColumn
            Get
                Return dcI_Acc2IVIE
            End Get
        End Property

        Public ReadOnly Property I_Tot2AccColumn() As System.Data.DataColumn
            Get
                Return dcI_Tot2Acc
            End Get
        End Property

        Public ReadOnly Property I_DirCamVersSedeColumn() As System.Data.DataColumn
            Get
                Return dcI_DirCamVersSede
            End Get
        End Property

        Public ReadOnly Property Irap_CompColumn() As System.Data.DataColumn
            Get
                Return dcIrap_Comp
            End Get
        End Property

        Public ReadOnly Property T_CompColumn() As System.Data.DataColumn
            Get
                Return dcT_Comp
            End Get
        End Property

        Public ReadOnly Property TSez7_CompColumn() As System.Data.DataColumn
            Get
                Return dcTSez7_Comp
            End Get
        End Property

        Public ReadOnly Property MSez7_CompColumn() As System.Data.DataColumn
            Get
                Return dcMSez7_Comp
            End Get
        End Property

        Public ReadOnly Property QSez3_CompColumn() As System.Data.DataColumn
            Get
                Return dcQSez3_Comp
            End Get
        End Property

        Public ReadOnly Property QSez4_CompColumn() As System.Data.DataColumn
            Get
                Return dcQSez4_Comp
            End Get
        End Property

        Public ReadOnly Property QSez6A_CompColumn() As System.Data.DataColumn
            Get
                Return dcQSez6A_Comp
            End Get
        End Property

        Public ReadOnly Property QSez6BQ25c4_CompColumn() As System.Data.DataColumn
            Get
                Return dcQSez6BQ25c4_Comp
            End Get
        End Property

        Public ReadOnly Property QSez6BQ25c6_CompColumn() As System.Data.DataColumn
            Get
                Return dcQSez6BQ25c6_Comp
            End Get
        End Property

        Public ReadOnly Property QSez6BQ28_CompColumn() As System.Data.DataColumn
            Get
                Return dcQSez6BQ28_Comp
            End Get
        End Property

        Public ReadOnly Property Etica_CompColumn() As System.Data.DataColumn
            Get
                Return dcEtica_Comp
            End Get
        End Property

        Public ReadOnly Property QSez20_CompColumn() As System.Data.DataColumn
            Get
                Return dcQSez20_Comp
            End Get
        End Property

        Public ReadOnly Property QSez23ABColumn() As System.Data.DataColumn
            Get
                Return dcQSez23AB
            End Get
        End Property

        Public ReadOnly Property QSez23CColumn() As System.Data.DataColumn
            Get
                Return dcQSez23C
            End Get
        End Property

        Public ReadOnly Property Ecc_CompColumn() As System.Data.DataColumn
            Get
                Return dcEcc_Comp
            End Get
        End Property

        Public ReadOnly Property I_Irap_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_Irap_Comp
            End Get
        End Property

        Public ReadOnly Property I_T_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_T_Comp
            End Get
        End Property

        Public ReadOnly Property I_TSez7_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_TSez7_Comp
            End Get
        End Property

        Public ReadOnly Property I_MSez7_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_MSez7_Comp
            End Get
        End Property

        Public ReadOnly Property I_QSez3_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez3_Comp
            End Get
        End Property

        Public ReadOnly Property I_QSez4_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez4_Comp
            End Get
        End Property

        Public ReadOnly Property I_QSez6A_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez6A_Comp
            End Get
        End Property

        Public ReadOnly Property I_QSez6BQ25c4_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez6BQ25c4_Comp
            End Get
        End Property

        Public ReadOnly Property I_QSez6BQ25c6_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez6BQ25c6_Comp
            End Get
        End Property

        Public ReadOnly Property I_QSez6BQ28_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez6BQ28_Comp
            End Get
        End Property

        Public ReadOnly Property I_Etica_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_Etica_Comp
            End Get
        End Property

        Public ReadOnly Property I_QSez20_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez20_Comp
            End Get
        End Property

        Public ReadOnly Property I_QSez23ABColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez23AB
            End Get
        End Property

        Public ReadOnly Property I_QSez23CColumn() As System.Data.DataColumn
            Get
                Return dcI_QSez23C
            End Get
        End Property

        Public ReadOnly Property I_Ecc_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_Ecc_Comp
            End Get
        End Property

        Public ReadOnly Property SalIVAFEColumn() As System.Data.DataColumn
            Get
                Return dcSalIVAFE
            End Get
        End Property

        Public ReadOnly Property Acc1IVAFEColumn() As System.Data.DataColumn
            Get
                Return dcAcc1IVAFE
            End Get
        End Property

        Public ReadOnly Property SalIVIEColumn() As System.Data.DataColumn
            Get
                Return dcSalIVIE
            End Get
        End Property

        Public ReadOnly Property Acc1IVIEColumn() As System.Data.DataColumn
            Get
                Return dcAcc1IVIE
            End Get
        End Property

        Public ReadOnly Property QSez24Q102Column() As System.Data.DataColumn
            Get
                Return dcQSez24Q102
            End Get
        End Property

        Public ReadOnly Property IVAFE_CompColumn() As System.Data.DataColumn
            Get
                Return dcIVAFE_Comp
            End Get
        End Property

        Public ReadOnly Property IVIE_CompColumn() As System.Data.DataColumn
            Get
                Return dcIVIE_Comp
            End Get
        End Property

        Public ReadOnly Property I_SalIVAFEColumn() As System.Data.DataColumn
            Get
                Return dcI_SalIVAFE
            End Get
        End Property

        Public ReadOnly Property I_Acc1IVAFEColumn() As System.Data.DataColumn
            Get
                Return dcI_Acc1IVAFE
            End Get
        End Property

        Public ReadOnly Property I_SalIVIEColumn() As System.Data.DataColumn
            Get
                Return dcI_SalIVIE
            End Get
        End Property

        Public ReadOnly Property I_Acc1IVIEColumn() As System.Data.DataColumn
            Get
                Return dcI_Acc1IVIE
            End Get
        End Property

        Public ReadOnly Property I_QSez24Q102Column() As System.Data.DataColumn
            Get
                Return dcI_QSez24Q102
            End Get
        End Property

        Public ReadOnly Property I_IVAFE_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_IVAFE_Comp
            End Get
        End Property

        Public ReadOnly Property I_IVIE_CompColumn() As System.Data.DataColumn
            Get
                Return dcI_IVIE_Comp
            End Get
        End Property

        Public ReadOnly Property X2CompColumn() As System.Data.DataColumn
            Get
                Return dcX2Comp
            End Get
        End Property

        Public ReadOnly Property X4CompColumn() As System.Data.DataColumn
            Get
                Return dcX4Comp
            End Get
        End Property

        Public ReadOnly Property X20CompColumn() As System.Data.DataColumn
            Get
                Return dcX20Comp
            End Get
        End Property

        Public ReadOnly Property X23CompColumn() As System.Data.DataColumn
            Get
                Return dcX23Comp
            End Get
        End Property

        Public ReadOnly Property I_X2CompColumn() As System.Data.DataColumn
            Get
                Return dcI_X2Comp
            End Get
        End Property

        Public ReadOnly Property I_X20CompColumn() As System.Data.DataColumn
            Get
                Return dcI_X20Comp
            End Get
        End Property

        Public ReadOnly Property I_X23CompColumn() As System.Data.DataColumn
            Get
                Return dcI_X23Comp
            End Get
        End Property

        Public ReadOnly Property I_X4CompColumn() As System.Data.DataColumn
            Get
                Return dcI_X4Comp
            End Get
        End Property


        Public ReadOnly Property ImpSostQ96Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ96
            End Get
        End Property

        Public ReadOnly Property ImpSostQ97Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ97
            End Get
        End Property

        Public ReadOnly Property ImpSostQ101_1Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ101_1
            End Get
        End Property

        Public ReadOnly Property ImpSostQ101_2Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ101_2
            End Get
        End Property

        Public ReadOnly Property ImpSostQ105Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ105
            End Get
        End Property

        Public ReadOnly Property SalSostT39Column() As System.Data.DataColumn
            Get
                Return dcSalSostT39
            End Get
        End Property

        Public ReadOnly Property SalSostT105T106_IIColumn() As System.Data.DataColumn
            Get
                Return dcSalSostT105T106_II
            End Get
        End Property

        Public ReadOnly Property SalSostT107T108Column() As System.Data.DataColumn
            Get
                Return dcSalSostT107T108
            End Get
        End Property

        Public ReadOnly Property SostM_SezVII_IColumn() As System.Data.DataColumn
            Get
                Return dcSostM_SezVII_I
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ96Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ96
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ97Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ97
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ101_1Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ101_1
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ101_2Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ101_2
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ105Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ105
            End Get
        End Property

        Public ReadOnly Property I_SalSostT39Column() As System.Data.DataColumn
            Get
                Return dcI_SalSostT39
            End Get
        End Property

        Public ReadOnly Property I_SalSostT105T106_IIColumn() As System.Data.DataColumn
            Get
                Return dcI_SalSostT105T106_II
            End Get
        End Property

        Public ReadOnly Property I_SalSostT107T108Column() As System.Data.DataColumn
            Get
                Return dcI_SalSostT107T108
            End Get
        End Property

        Public ReadOnly Property I_SostM_SezVII_IColumn() As System.Data.DataColumn
            Get
                Return dcI_SostM_SezVII_I
            End Get
        End Property


        Public ReadOnly Property ImpSost23_Q96Column() As System.Data.DataColumn
            Get
                Return dcImpSost23_Q96
            End Get
        End Property

        Public ReadOnly Property ImpSost23_Q97Column() As System.Data.DataColumn
            Get
                Return dcImpSost23_Q97
            End Get
        End Property

        Public ReadOnly Property I_ImpSost23_Q96Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSost23_Q96
            End Get
        End Property

        Public ReadOnly Property I_ImpSost23_Q97Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSost23_Q97
            End Get
        End Property

        Public ReadOnly Property ImpSostQ92Sup3_2Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ92Sup3_2
            End Get
        End Property

        Public ReadOnly Property ImpSostQ93Sup3_2Column() As System.Data.DataColumn
            Get
                Return dcImpSostQ93Sup3_2
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ92Sup3_2Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ92Sup3_2
            End Get
        End Property

        Public ReadOnly Property I_ImpSostQ93Sup3_2Column() As System.Data.DataColumn
            Get
                Return dcI_ImpSostQ93Sup3_2
            End Get
        End Property

        Public ReadOnly Property Sys_NumArcColumn() As System.Data.DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As System.Data.DataColumn
            Get
                Return dcSys_NumDic
            End Get
        End Property


#End Region

        ''' <summary>
        ''' Rows.Count includes rows marked Deleted until AcceptChanges runs, so this is not the
        ''' number of live rows. Reading a field of such a row through Item throws
        ''' DeletedRowInaccessibleException.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The index is zero-based; an index outside 0 to Count - 1 throws rather than returning
        ''' Nothing. The cast holds because NewRowFromBuilder makes every row of this table a
        ''' _750_035Row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_035Row
            Get
                Return DirectCast(Rows(index), _750_035Row)
            End Get
        End Property

        ''' <summary>
        ''' The copy has the same columns and constraints as this table but none of bridator rows.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_035DataTable = DirectCast(MyBase.Clone, _750_035DataTable)
            ' InitVars runs on the copy so that the dc fields read by every ...Column property and
            ' row accessor are set for that instance. It has to follow MyBase.Clone, because the
            ' copy's columns exist only once the clone has been made.
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The new row is detached. It has the table's columns and default values, but it is not in
        ''' Rows, is not counted, and is not found by FindByKey until it is passed to
        ''' Add_750_035Row.
        ''' </summary>
        Public Function New_750_035Row() As _750_035Row
            Return DirectCast(MyBase.NewRow, _750_035Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out at once instead of marking it Deleted. No deletion is left
        ''' among the pending changes for a later save to apply; the row's own Delete is the call
        ''' that keeps such a record.
        ''' </summary>
        Public Sub Remove_750_035Row(ByVal row As _750_035Row)
            Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' The row must come from New_750_035Row on this table and must not already be in Rows.
        ''' Rows.Add throws for a row of another table or one already added, and also throws when
        ''' the table's constraints reject bridator values, leaving the table unchanged. An added row
        ''' stays in the Added state until changes are accepted.
        ''' </summary>
        Public Sub Add_750_035Row(ByVal row As _750_035Row)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates the DataRow objects typed as Object, including rows marked Deleted, so
        ''' callers cast each item to _750_035Row. Adding or removing rows while the enumeration is
        ''' running throws InvalidOperationException on the next step.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Every row the table creates goes through here, whether through NewRow, importing or
        ''' loading data. This is what keeps the DirectCast calls in Item, New_750_035Row and
        ''' FindByKey from throwing InvalidCastException.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_035Row(builder)
        End Function

        ''' <summary>
        ''' DataTable uses this type when it builds typed row arrays, so it has to match the class
        ''' returned by NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_035Row)
        End Function

        ''' <summary>
        ''' Rows.Find matches the array against the table's primary key by position, so the key must
        ''' be exactly ChiavePadre, ChiaveCustom and Sys_NumArc in that order. With no primary key
        ''' it throws MissingPrimaryKeyException, and with a key of a different length it throws
        ''' ArgumentException. A miss returns Nothing, which DirectCast passes through, so the
        ''' result needs a check before use.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_035Row
            Return DirectCast(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_035Row)
        End Function

    End Class

    <System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class _750_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Friend, so rows are made only through the table's NewRowFromBuilder. The cast cannot
        ''' fail there, because the builder passed in comes from a _750_035DataTable.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_035 = DirectCast(Me.Table, _750_035DataTable)
        End Sub

        ''' <summary>
        ''' Each accessor below reads and writes the current value through the table's column
        ''' property, and passes the column name on to the base-class helpers. On a row marked
        ''' Deleted, the indexer throws DeletedRowInaccessibleException before any helper runs.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.FLAGColumn), Me.dt750_035.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.FLAGColumn), value, Me.dt750_035.FLAGColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' DatVar and OraVar are held as String. Nothing here checks the text's format before it is
        ''' handed to SetField.
        ''' </summary>
        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.DatVarColumn), Me.dt750_035.DatVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.DatVarColumn), value, Me.dt750_035.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.OraVarColumn), Me.dt750_035.OraVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.OraVarColumn), value, Me.dt750_035.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.FlagEditColumn), Me.dt750_035.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.FlagEditColumn), value, Me.dt750_035.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' FindByKey looks a row up by ChiavePadre together with ChiaveCustom and Sys_NumArc.
        ''' Changing one of them on a row already in the table changes which key finds it. If these
        ''' columns form the primary key, a change that duplicates another row's key is rejected by
        ''' the table.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.ChiavePadreColumn), Me.dt750_035.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.ChiavePadreColumn), value, Me.dt750_035.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.ChiaveCustomColumn), Me.dt750_035.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.ChiaveCustomColumn), value, Me.dt750_035.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property DicOrig() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.DicOrigColumn), Me.dt750_035.DicOrigColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.DicOrigColumn), value, Me.dt750_035.DicOrigColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Calc_X is a Short whose only accepted codes are 0 and 1; the getter goes through
        ''' GetFieldShort, and the setter checks the code first.
        ''' </summary>
        Public Property Calc_X() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_035.Calc_XColumn), Me.dt750_035.Calc_XColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' The test is a substring search in "0|1", not a list lookup. 0 gives "0" and 1
                ' gives "1", both found; 10 gives "10", -1 gives "-1" and 2 gives "2", none found.
                ' Extending the string keeps that substring effect: with "0|1|12", both 2 and 12
                ' would pass.
                If Not "0|1".Contains(value.ToString) Then
                    ' A rejected value shows a modal message box and leaves the stored Calc_X
                    ' unchanged. No exception reaches the caller, so code that sets this property
                    ' cannot tell from the call itself that the value was refused.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_X della tabella 750_035", value.ToString))
                    Exit Property
                End If
                ' This runs only after the check, so this setter never writes a value other than 0
                ' or 1 to the column.
                Me.SetField(Me(Me.dt750_035.Calc_XColumn), value, Me.dt750_035.Calc_XColumn.ColumnName)
            End Set
        End Property

        Public Property DatPre() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.DatPreColumn), Me.dt750_035.DatPreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.DatPreColumn), value, Me.dt750_035.DatPreColumn.ColumnName)
            End Set
        End Property

        Public Property DataVer() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.DataVerColumn), Me.dt750_035.DataVerColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.DataVerColumn), value, Me.dt750_035.DataVerColumn.ColumnName)
            End Set
        End Property

        Public Property NumVer() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_035.NumVerColumn), Me.dt750_035.NumVerColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_035.NumVerColumn), value, Me.dt750_035.NumVerColumn.ColumnName)
            End Set
        End Property


    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_035Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each amount has two accessors. This read-write property always passes False as the
        ''' third argument of GetFieldDec. The one-argument overload below is read-only and
        ''' forwards the caller's flag unchanged. Writes can only go through this form.
        ''' </summary>
        Public Overloads Property ImpSostQ93() As Decimal
            Get
                ' The column object supplies both the cell value and the name passed with it,
                ' so the two cannot drift apart if the column is renamed in the table. Reading
                ' Me(column) on a row in the Deleted state throws in ADO.NET, so callers must
                ' not use these getters on deleted rows.
                Return GetFieldDec(Me(dt750_035.ImpSostQ93Column), dt750_035.ImpSostQ93Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                ' The current cell value is read as the first argument before SetField runs.
                ' Because of that, the setter also throws on a deleted row, even though it
                ' only writes.
                SetField(Me(dt750_035.ImpSostQ93Column), Value, dt750_035.ImpSostQ93Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' No access modifier is given, so this overload is Public by default in Visual Basic.
        ''' It differs from the property above only by the Boolean parameter. Any value other
        ''' than False is forwarded as is; this class applies no sign change itself.
        ''' </summary>
        Overloads ReadOnly Property ImpSostQ93(ByVal bolNegative As Boolean) As Decimal
            Get
                ' The result depends only on the stored cell and the flag. Calling this with
                ' False gives the same value as the parameterless ImpSostQ93.
                Return GetFieldDec(Me(dt750_035.ImpSostQ93Column), dt750_035.ImpSostQ93Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property SalSostT10() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT10Column), dt750_035.SalSostT10Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.SalSostT10Column), Value, dt750_035.SalSostT10Column.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property SalSostT10(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT10Column), dt750_035.SalSostT10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property SalSostT29() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT29Column), dt750_035.SalSostT29Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.SalSostT29Column), Value, dt750_035.SalSostT29Column.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property SalSostT29(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT29Column), dt750_035.SalSostT29Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property SalSostT105T106() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT105T106Column), dt750_035.SalSostT105T106Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.SalSostT105T106Column), Value, dt750_035.SalSostT105T106Column.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property SalSostT105T106(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostT105T106Column), dt750_035.SalSostT105T106Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property SalSostM17() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostM17Column), dt750_035.SalSostM17Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.SalSostM17Column), Value, dt750_035.SalSostM17Column.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property SalSostM17(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostM17Column), dt750_035.SalSostM17Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property SalSostM18() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostM18Column), dt750_035.SalSostM18Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.SalSostM18Column), Value, dt750_035.SalSostM18Column.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property SalSostM18(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SalSostM18Column), dt750_035.SalSostM18Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property SostM_SezVII() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SostM_SezVIIColumn), dt750_035.SostM_SezVIIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.SostM_SezVIIColumn), Value, dt750_035.SostM_SezVIIColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property SostM_SezVII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.SostM_SezVIIColumn), dt750_035.SostM_SezVIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' TotSaldo is stored in bridator own column and is not computed here. None of the setters
        ''' in this class touch any column but their own, so changing SalSost* or ImpSost*
        ''' values leaves this total as it was. The code that fills the row must keep it
        ''' consistent.
        ''' </summary>
        Public Overloads Property TotSaldo() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.TotSaldoColumn), dt750_035.TotSaldoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.TotSaldoColumn), Value, dt750_035.TotSaldoColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property TotSaldo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.TotSaldoColumn), dt750_035.TotSaldoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property Acc2Etica() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2EticaColumn), dt750_035.Acc2EticaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.Acc2EticaColumn), Value, dt750_035.Acc2EticaColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property Acc2Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2EticaColumn), dt750_035.Acc2EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property Acc2IVAFE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2IVAFEColumn), dt750_035.Acc2IVAFEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.Acc2IVAFEColumn), Value, dt750_035.Acc2IVAFEColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property Acc2IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2IVAFEColumn), dt750_035.Acc2IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property Acc2IVIE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2IVIEColumn), dt750_035.Acc2IVIEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.Acc2IVIEColumn), Value, dt750_035.Acc2IVIEColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property Acc2IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Acc2IVIEColumn), dt750_035.Acc2IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Tot2Acc is also stored rather than derived. Setting Acc2Etica, Acc2IVAFE or Acc2IVIE
        ''' does not update it, so whoever writes those amounts must write this total as well.
        ''' </summary>
        Public Overloads Property Tot2Acc() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Tot2AccColumn), dt750_035.Tot2AccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.Tot2AccColumn), Value, dt750_035.Tot2AccColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property Tot2Acc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.Tot2AccColumn), dt750_035.Tot2AccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This property follows the same pattern as the others: one Decimal column, with a
        ''' read-only overload that forwards the Boolean flag to GetFieldDec.
        ''' </summary>
        Public Overloads Property DirCamVersSede() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.DirCamVersSedeColumn), dt750_035.DirCamVersSedeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.DirCamVersSedeColumn), Value, dt750_035.DirCamVersSedeColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property DirCamVersSede(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.DirCamVersSedeColumn), dt750_035.DirCamVersSedeColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The I_ prefixed properties map to columns of the same names in this table. Each one
        ''' is read and written independently of the unprefixed properties above, even where the
        ''' names are alike, such as I_Acc1Etica and Acc2Etica.
        ''' </summary>
        Public Overloads Property I_SalIrap() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalIrapColumn), dt750_035.I_SalIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_SalIrapColumn), Value, dt750_035.I_SalIrapColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_SalIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_SalIrapColumn), dt750_035.I_SalIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property I_Acc1Irap() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1IrapColumn), dt750_035.I_Acc1IrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_Acc1IrapColumn), Value, dt750_035.I_Acc1IrapColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_Acc1Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1IrapColumn), dt750_035.I_Acc1IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property I_Acc2Irap() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc2IrapColumn), dt750_035.I_Acc2IrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_Acc2IrapColumn), Value, dt750_035.I_Acc2IrapColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_Acc2Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc2IrapColumn), dt750_035.I_Acc2IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' I_ImpSostQ49 has bridator own column, separate from ImpSostQ93. Writing one never changes
        ''' the other.
        ''' </summary>
        Public Overloads Property I_ImpSostQ49() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ49Column), dt750_035.I_ImpSostQ49Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_ImpSostQ49Column), Value, dt750_035.I_ImpSostQ49Column.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_ImpSostQ49(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ49Column), dt750_035.I_ImpSostQ49Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property I_Acc1Etica() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1EticaColumn), dt750_035.I_Acc1EticaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_Acc1EticaColumn), Value, dt750_035.I_Acc1EticaColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_Acc1Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_Acc1EticaColumn), dt750_035.I_Acc1EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property I_DirCamPrinc() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamPrincColumn), dt750_035.I_DirCamPrincColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_DirCamPrincColumn), Value, dt750_035.I_DirCamPrincColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_DirCamPrinc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamPrincColumn), dt750_035.I_DirCamPrincColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property I_DirCamUniLoc() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamUniLocColumn), dt750_035.I_DirCamUniLocColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_DirCamUniLocColumn), Value, dt750_035.I_DirCamUniLocColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_DirCamUniLoc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamUniLocColumn), dt750_035.I_DirCamUniLocColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' I_DirCamTot is a stored total, like TotSaldo and Tot2Acc. Writing I_DirCamPrinc or
        ''' I_DirCamUniLoc leaves it unchanged, so the code that fills these columns has to set
        ''' it too.
        ''' </summary>
        Public Overloads Property I_DirCamTot() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamTotColumn), dt750_035.I_DirCamTotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_DirCamTotColumn), Value, dt750_035.I_DirCamTotColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_DirCamTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_DirCamTotColumn), dt750_035.I_DirCamTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the last accessor pair for the table. When a column is added, it needs both
        ''' the read-write property and the read-only Boolean overload, both using the same
        ''' column object, to match the pattern above.
        ''' </summary>
        Public Overloads Property I_IvaStuE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuEColumn), dt750_035.I_IvaStuEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_035.I_IvaStuEColumn), Value, dt750_035.I_IvaStuEColumn.ColumnName)
            End Set
        End Property
        Overloads ReadOnly Property I_IvaStuE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_IvaStuEColumn), dt750_035.I_IvaStuEColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class
End Class

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    
    Partial Public Class _750_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Only the sign-parameter form exists for this column, so this class offers no setter for
        ''' I_EccVersVS. The flag is passed to GetFieldDec unchanged, and what it does to the value
        ''' is decided there.
        ''' </summary>
        Public ReadOnly Property I_EccVersVS(ByVal bolNegative As Boolean) As Decimal
            Get
                ' The same column object is used to index the row and to supply the name. The
                ' value and the name passed to GetFieldDec therefore always refer to the same
                ' column, even if the column is renamed. Reading a deleted row through the indexer
                ' throws a DeletedRowInaccessibleException before GetFieldDec runs.
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_EccVersVSColumn), Me.dt750_035.I_EccVersVSColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The parameterless getter always passes False, so I_EccVersTS and I_EccVersTS(False)
        ''' return the same value. Callers that want the other sign must use the overload.
        ''' </summary>
        Public Property I_EccVersTS() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_EccVersTSColumn), Me.dt750_035.I_EccVersTSColumn.ColumnName, False)
            End Get
            Set
                ' Writes go through SetField rather than assigning to the row indexer directly.
                ' Whatever SetField does on a write applies to every amount in this class.
                ' Assigning through Me(column) elsewhere skips it.
                MyBase.SetField(Me(Me.dt750_035.I_EccVersTSColumn), value, Me.dt750_035.I_EccVersTSColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' In VB the two properties are told apart only by their parameter lists. I_EccVersTS(True)
        ''' binds here and I_EccVersTS binds to the property above. This overload has no Set, so an
        ''' assignment written with the argument does not compile.
        ''' </summary>
        Public ReadOnly Property I_EccVersTS(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_EccVersTSColumn), Me.dt750_035.I_EccVersTSColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_EccVers50() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_EccVers50Column), Me.dt750_035.I_EccVers50Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.I_EccVers50Column), value, Me.dt750_035.I_EccVers50Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_EccVers50(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_EccVers50Column), Me.dt750_035.I_EccVers50Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Same pattern as I_EccVersTS: the plain getter reads with False and the setter writes
        ''' through SetField. The value is read and written as stored; nothing here computes it from
        ''' other columns.
        ''' </summary>
        Public Property I_TotSaldo() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_TotSaldoColumn), Me.dt750_035.I_TotSaldoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.I_TotSaldoColumn), value, Me.dt750_035.I_TotSaldoColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The result depends on bolNegative, so code that compares or sums amounts must pass the
        ''' same flag to every accessor it combines. Mixing I_TotSaldo(True) with a plain getter
        ''' mixes sign conventions.
        ''' </summary>
        Public ReadOnly Property I_TotSaldo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_TotSaldoColumn), Me.dt750_035.I_TotSaldoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_Acc2Etica() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_Acc2EticaColumn), Me.dt750_035.I_Acc2EticaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.I_Acc2EticaColumn), value, Me.dt750_035.I_Acc2EticaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_Acc2Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_Acc2EticaColumn), Me.dt750_035.I_Acc2EticaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_Acc2IVAFE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_Acc2IVAFEColumn), Me.dt750_035.I_Acc2IVAFEColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.I_Acc2IVAFEColumn), value, Me.dt750_035.I_Acc2IVAFEColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_Acc2IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_Acc2IVAFEColumn), Me.dt750_035.I_Acc2IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_Acc2IVIE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_Acc2IVIEColumn), Me.dt750_035.I_Acc2IVIEColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.I_Acc2IVIEColumn), value, Me.dt750_035.I_Acc2IVIEColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_Acc2IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_Acc2IVIEColumn), Me.dt750_035.I_Acc2IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_Tot2Acc() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_Tot2AccColumn), Me.dt750_035.I_Tot2AccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.I_Tot2AccColumn), value, Me.dt750_035.I_Tot2AccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_Tot2Acc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_Tot2AccColumn), Me.dt750_035.I_Tot2AccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_DirCamVersSede() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_DirCamVersSedeColumn), Me.dt750_035.I_DirCamVersSedeColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.I_DirCamVersSedeColumn), value, Me.dt750_035.I_DirCamVersSedeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_DirCamVersSede(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.I_DirCamVersSedeColumn), Me.dt750_035.I_DirCamVersSedeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' From here on, the *_Comp properties follow the same pair layout. Each reads and writes
        ''' only bridator own column; none reads another property of the row.
        ''' </summary>
        Public Property Irap_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Irap_CompColumn), Me.dt750_035.Irap_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.Irap_CompColumn), value, Me.dt750_035.Irap_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Irap_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Irap_CompColumn), Me.dt750_035.Irap_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property T_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.T_CompColumn), Me.dt750_035.T_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.T_CompColumn), value, Me.dt750_035.T_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property T_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.T_CompColumn), Me.dt750_035.T_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TSez7_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.TSez7_CompColumn), Me.dt750_035.TSez7_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.TSez7_CompColumn), value, Me.dt750_035.TSez7_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TSez7_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.TSez7_CompColumn), Me.dt750_035.TSez7_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property MSez7_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.MSez7_CompColumn), Me.dt750_035.MSez7_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.MSez7_CompColumn), value, Me.dt750_035.MSez7_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property MSez7_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.MSez7_CompColumn), Me.dt750_035.MSez7_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QSez3_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez3_CompColumn), Me.dt750_035.QSez3_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.QSez3_CompColumn), value, Me.dt750_035.QSez3_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QSez3_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez3_CompColumn), Me.dt750_035.QSez3_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QSez4_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez4_CompColumn), Me.dt750_035.QSez4_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.QSez4_CompColumn), value, Me.dt750_035.QSez4_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QSez4_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez4_CompColumn), Me.dt750_035.QSez4_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QSez6A_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez6A_CompColumn), Me.dt750_035.QSez6A_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.QSez6A_CompColumn), value, Me.dt750_035.QSez6A_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QSez6A_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez6A_CompColumn), Me.dt750_035.QSez6A_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QSez6BQ25c4_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez6BQ25c4_CompColumn), Me.dt750_035.QSez6BQ25c4_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.QSez6BQ25c4_CompColumn), value, Me.dt750_035.QSez6BQ25c4_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QSez6BQ25c4_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez6BQ25c4_CompColumn), Me.dt750_035.QSez6BQ25c4_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QSez6BQ25c6_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez6BQ25c6_CompColumn), Me.dt750_035.QSez6BQ25c6_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.QSez6BQ25c6_CompColumn), value, Me.dt750_035.QSez6BQ25c6_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QSez6BQ25c6_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez6BQ25c6_CompColumn), Me.dt750_035.QSez6BQ25c6_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QSez6BQ28_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez6BQ28_CompColumn), Me.dt750_035.QSez6BQ28_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.QSez6BQ28_CompColumn), value, Me.dt750_035.QSez6BQ28_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QSez6BQ28_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez6BQ28_CompColumn), Me.dt750_035.QSez6BQ28_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Etica_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Etica_CompColumn), Me.dt750_035.Etica_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.Etica_CompColumn), value, Me.dt750_035.Etica_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Etica_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.Etica_CompColumn), Me.dt750_035.Etica_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QSez20_Comp() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez20_CompColumn), Me.dt750_035.QSez20_CompColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.QSez20_CompColumn), value, Me.dt750_035.QSez20_CompColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QSez20_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez20_CompColumn), Me.dt750_035.QSez20_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' QSez23AB follows the same pair layout as the *_Comp properties, despite the different
        ''' suffix.
        ''' </summary>
        Public Property QSez23AB() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez23ABColumn), Me.dt750_035.QSez23ABColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_035.QSez23ABColumn), value, Me.dt750_035.QSez23ABColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QSez23AB(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_035.QSez23ABColumn), Me.dt750_035.QSez23ABColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Only a read-only, flag-taking accessor exists for QSez24Q102, so this class offers no
        ''' way to write the column. The writable I_QSez24Q102 below is a separate column.
        ''' </summary>
        Public Overloads ReadOnly Property QSez24Q102(ByVal bolNegative As Boolean) As Decimal
            Get
                ' The caller's flag is passed through unchanged. This line calls the same
                ' inherited GetFieldDec that the Me-qualified calls use.
                Return GetFieldDec(Me(Me.dt750_035.QSez24Q102Column), Me.dt750_035.QSez24Q102Column.ColumnName, bolNegative)
            End Get
        End Property

        '******** BEGIN AUTOMATCH
        Public Property IVAFE_Comp() As Decimal
            Get
                ' The parameterless getter always passes False, so IVAFE_Comp returns the same as
                ' IVAFE_Comp(False). Every read-write property in this class, except QSez24Q102,
                ' follows this rule.
                Return Me.GetFieldDec(Me(Me.dt750_035.IVAFE_CompColumn), Me.dt750_035.IVAFE_CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                ' Writes carry no sign flag; the flag affects reads only. The column name travels
                ' with the cell value on both the read and the write path.
                Me.SetField(Me(Me.dt750_035.IVAFE_CompColumn), value, Me.dt750_035.IVAFE_CompColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' VB tells the two IVAFE_Comp members apart only by the Boolean parameter. IVAFE_Comp
        ''' reads through the read-write property, and IVAFE_Comp(True) reads through this one.
        ''' </summary>
        Public ReadOnly Property IVAFE_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.IVAFE_CompColumn), Me.dt750_035.IVAFE_CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        ''' <summary>
        ''' This follows the same pair pattern as IVAFE_Comp. It uses bridator own column, so the two
        ''' values are never read from the same cell.
        ''' </summary>
        Public Property IVIE_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.IVIE_CompColumn), Me.dt750_035.IVIE_CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.IVIE_CompColumn), value, Me.dt750_035.IVIE_CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IVIE_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.IVIE_CompColumn), Me.dt750_035.IVIE_CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property I_SalIVAFE() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalIVAFEColumn), Me.dt750_035.I_SalIVAFEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.I_SalIVAFEColumn), value, Me.dt750_035.I_SalIVAFEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_SalIVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalIVAFEColumn), Me.dt750_035.I_SalIVAFEColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property I_Acc1IVAFE() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_Acc1IVAFEColumn), Me.dt750_035.I_Acc1IVAFEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.I_Acc1IVAFEColumn), value, Me.dt750_035.I_Acc1IVAFEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_Acc1IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_Acc1IVAFEColumn), Me.dt750_035.I_Acc1IVAFEColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property I_SalIVIE() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalIVIEColumn), Me.dt750_035.I_SalIVIEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.I_SalIVIEColumn), value, Me.dt750_035.I_SalIVIEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_SalIVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalIVIEColumn), Me.dt750_035.I_SalIVIEColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property I_Acc1IVIE() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_Acc1IVIEColumn), Me.dt750_035.I_Acc1IVIEColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.I_Acc1IVIEColumn), value, Me.dt750_035.I_Acc1IVIEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_Acc1IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_Acc1IVIEColumn), Me.dt750_035.I_Acc1IVIEColumn.ColumnName, bolNegative)
            End Get

        End Property
        '******** END AUTOMATCH
        Public Property I_QSez24Q102() As Decimal
            Get
                ' This is the writable counterpart in name only; it targets I_QSez24Q102Column,
                ' not QSez24Q102Column.
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez24Q102Column), Me.dt750_035.I_QSez24Q102Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.I_QSez24Q102Column), value, Me.dt750_035.I_QSez24Q102Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' It has the same flag semantics as the parameterless getter, which passes False.
        ''' </summary>
        Public ReadOnly Property I_QSez24Q102(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_035.I_QSez24Q102Column), Me.dt750_035.I_QSez24Q102Column.ColumnName, bolNegative)
            End Get
        End Property
        '******** BEGIN AUTOMATCH
        Public Property I_IVAFE_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IVAFE_CompColumn), Me.dt750_035.I_IVAFE_CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.I_IVAFE_CompColumn), value, Me.dt750_035.I_IVAFE_CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_IVAFE_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IVAFE_CompColumn), Me.dt750_035.I_IVAFE_CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property I_IVIE_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IVIE_CompColumn), Me.dt750_035.I_IVIE_CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.I_IVIE_CompColumn), value, Me.dt750_035.I_IVIE_CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_IVIE_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IVIE_CompColumn), Me.dt750_035.I_IVIE_CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        ''' <summary>
        ''' The counters from here on are Long and read through GetFieldlong rather than
        ''' GetFieldDec. A caller compiled with Option Strict Off can assign a Decimal here, and VB
        ''' then rounds half to even: 2.5 stores 2 and 3.5 stores 4.
        ''' </summary>
        Public Property X2Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.X2CompColumn), Me.dt750_035.X2CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_035.X2CompColumn), value, Me.dt750_035.X2CompColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The sign flag is offered for the Long counters as well. X2Comp returns the same as
        ''' X2Comp(False).
        ''' </summary>
        Public ReadOnly Property X2Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.X2CompColumn), Me.dt750_035.X2CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property X4Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.X4CompColumn), Me.dt750_035.X4CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_035.X4CompColumn), value, Me.dt750_035.X4CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property X4Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.X4CompColumn), Me.dt750_035.X4CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property X20Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.X20CompColumn), Me.dt750_035.X20CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_035.X20CompColumn), value, Me.dt750_035.X20CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property X20Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.X20CompColumn), Me.dt750_035.X20CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property X23Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.X23CompColumn), Me.dt750_035.X23CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_035.X23CompColumn), value, Me.dt750_035.X23CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property X23Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.X23CompColumn), Me.dt750_035.X23CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        ''' <summary>
        ''' The I_ counters mirror the X counters with separate columns. Setting X2Comp leaves
        ''' I_X2Comp untouched.
        ''' </summary>
        Public Property I_X2Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_X2CompColumn), Me.dt750_035.I_X2CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_035.I_X2CompColumn), value, Me.dt750_035.I_X2CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_X2Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_X2CompColumn), Me.dt750_035.I_X2CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property I_X20Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_X20CompColumn), Me.dt750_035.I_X20CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_035.I_X20CompColumn), value, Me.dt750_035.I_X20CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_X20Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_X20CompColumn), Me.dt750_035.I_X20CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        ''' <summary>
        ''' In this class, I_X23Comp is declared before I_X4Comp. Position in the class has no
        ''' effect on which column is read.
        ''' </summary>
        Public Property I_X23Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_X23CompColumn), Me.dt750_035.I_X23CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_035.I_X23CompColumn), value, Me.dt750_035.I_X23CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_X23Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_X23CompColumn), Me.dt750_035.I_X23CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        Public Property I_X4Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_X4CompColumn), Me.dt750_035.I_X4CompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_035.I_X4CompColumn), value, Me.dt750_035.I_X4CompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_X4Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_X4CompColumn), Me.dt750_035.I_X4CompColumn.ColumnName, bolNegative)
            End Get

        End Property
        '******** END AUTOMATCH
        Public Property ImpSostQ96() As Decimal
            Get
                ' The substitute tax amounts return to Decimal and GetFieldDec, with False as the
                ' default flag.
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ96Column), Me.dt750_035.ImpSostQ96Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.ImpSostQ96Column), value, Me.dt750_035.ImpSostQ96Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ96(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ96Column), Me.dt750_035.ImpSostQ96Column.ColumnName, bolNegative)
            End Get

        End Property
        Public Property ImpSostQ97() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ97Column), Me.dt750_035.ImpSostQ97Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.ImpSostQ97Column), value, Me.dt750_035.ImpSostQ97Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ97(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ97Column), Me.dt750_035.ImpSostQ97Column.ColumnName, bolNegative)
            End Get

        End Property
        ''' <summary>
        ''' ImpSostQ101_1 and ImpSostQ101_2 are independent columns. Nothing here keeps them
        ''' consistent with each other.
        ''' </summary>
        Public Property ImpSostQ101_1() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ101_1Column), Me.dt750_035.ImpSostQ101_1Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.ImpSostQ101_1Column), value, Me.dt750_035.ImpSostQ101_1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ101_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ101_1Column), Me.dt750_035.ImpSostQ101_1Column.ColumnName, bolNegative)
            End Get

        End Property
        Public Property ImpSostQ101_2() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ101_2Column), Me.dt750_035.ImpSostQ101_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.ImpSostQ101_2Column), value, Me.dt750_035.ImpSostQ101_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ101_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ101_2Column), Me.dt750_035.ImpSostQ101_2Column.ColumnName, bolNegative)
            End Get

        End Property
        ''' <summary>
        ''' Unlike bridator neighbours, ImpSostQ105 has no Boolean overload, so ImpSostQ105(True) does
        ''' not resolve to a property here. Reads always go through the False path.
        ''' </summary>
        Public Property ImpSostQ105() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.ImpSostQ105Column), Me.dt750_035.ImpSostQ105Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_035.ImpSostQ105Column), value, Me.dt750_035.ImpSostQ105Column.ColumnName)
            End Set
        End Property
    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_450DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        'PROPERTIES (implements IEnumerable
        '            to allow foreach cycle on this tables
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds the table schema: one DataColumn per field, added in this order, then the
        ''' composite key. Each column's ordinal is bridator position in this sequence, so moving or
        ''' inserting a column shifts the index of every column after it. All columns use
        ''' MappingType.Element, so in DataSet XML each value is written as a child element of the
        ''' row, not as an attribute.
        ''' </summary>
        Private Sub InitClass()

            ' The flag columns (FLAG, FlagEdit, IIAccDL124, the Ridetermina and _Vers columns) are
            ' one-character strings. MaxLength makes ADO.NET reject a longer value when it is
            ' assigned instead of truncating it; the same holds for every string column with a
            ' MaxLength below.
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, MappingType.Element)
            dcFLAG.MaxLength = 1
            Me.Columns.Add(dcFLAG)

            ' DatVar and OraVar are kept as fixed-width strings of 6 and 4 characters, not as
            ' DateTime, and this table does no parsing or formatting of them.
            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, MappingType.Element)
            dcDatVar.MaxLength = 6
            Me.Columns.Add(dcDatVar)

            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, MappingType.Element)
            dcOraVar.MaxLength = 4
            Me.Columns.Add(dcOraVar)

            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Me.Columns.Add(dcFlagEdit)

            dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The "PK" entry is only metadata in ExtendedProperties, for code that reads it. The
            ' table key itself comes from the UniqueConstraint added at the end of InitClass. That
            ' key also includes Sys_NumArc, which carries no such tag.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiavePadre)

            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiaveCustom)

            ' Calcolo and the other Calc columns are Int16. The DataRow converts an assigned value
            ' to the column type, so a value outside -32768 to 32767 is rejected on assignment.
            dcCalcolo = New DataColumn("Calcolo", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcCalcolo)

            dcI_CodReg = New DataColumn("I_CodReg", GetType(System.String), Nothing, MappingType.Element)
            dcI_CodReg.MaxLength = 2
            Me.Columns.Add(dcI_CodReg)

            dcI_DesReg_Irap = New DataColumn("I_DesReg_Irap", GetType(System.String), Nothing, MappingType.Element)
            dcI_DesReg_Irap.MaxLength = 28
            Me.Columns.Add(dcI_DesReg_Irap)

            ' Amounts use two CLR types. Whole figures such as I_TotImpRid_Rid, I_CreIrap and the
            ' Imposta and CreIRESDaRX columns are Int64. The advance, credit-used and to-pay
            ' columns are Decimal.
            dcI_TotImpRid_Rid = New DataColumn("I_TotImpRid_Rid", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_TotImpRid_Rid)

            dcI_CreIrap = New DataColumn("I_CreIrap", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_CreIrap)

            dcI_CalcCredIRAP = New DataColumn("I_CalcCredIRAP", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_CalcCredIRAP)

            dcI_CreDimAcc = New DataColumn("I_CreDimAcc", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_CreDimAcc)

            dcI_FlagCalcAcc_Rid = New DataColumn("I_FlagCalcAcc_Rid", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_FlagCalcAcc_Rid)

            dcI_ImpAcconto_Rid = New DataColumn("I_ImpAcconto_Rid", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_ImpAcconto_Rid)

            dcI_AccTot_Rid = New DataColumn("I_AccTot_Rid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_AccTot_Rid)

            dcI_IAccDov_Rid = New DataColumn("I_IAccDov_Rid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_IAccDov_Rid)

            dcI_IAccVers_Rid = New DataColumn("I_IAccVers_Rid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_IAccVers_Rid)

            dcI_IIAccDov_Rid = New DataColumn("I_IIAccDov_Rid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_IIAccDov_Rid)

            dcI_IIAccVers_Rid = New DataColumn("I_IIAccVers_Rid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_IIAccVers_Rid)

            dcI_CredUtil_Rid = New DataColumn("I_CredUtil_Rid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_CredUtil_Rid)

            dcQ_CreIRESDaRX = New DataColumn("Q_CreIRESDaRX", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_CreIRESDaRX)

            dcQ_CalcCredIRES = New DataColumn("Q_CalcCredIRES", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_CalcCredIRES)

            dcQ_CreDimAcc = New DataColumn("Q_CreDimAcc", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_CreDimAcc)

            dcQ_CalcAcconti = New DataColumn("Q_CalcAcconti", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_CalcAcconti)

            dcQ_Imposta = New DataColumn("Q_Imposta", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_Imposta)

            dcQ_AccTot = New DataColumn("Q_AccTot", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_AccTot)

            dcQ_IAccDov = New DataColumn("Q_IAccDov", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_IAccDov)

            dcQ_IIAccDov = New DataColumn("Q_IIAccDov", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_IIAccDov)

            dcQ_IAccDaVers = New DataColumn("Q_IAccDaVers", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_IAccDaVers)

            dcQ_IIAccDaVers = New DataColumn("Q_IIAccDaVers", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_IIAccDaVers)

            dcQ_CredUtil = New DataColumn("Q_CredUtil", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_CredUtil)

            dcI_DaVersare = New DataColumn("I_DaVersare", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_DaVersare)

            dcQ_DaVersare = New DataColumn("Q_DaVersare", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_DaVersare)

            dcIIAccDL124_Calc = New DataColumn("IIAccDL124_Calc", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcIIAccDL124_Calc)

            dcIIAccDL124 = New DataColumn("IIAccDL124", GetType(System.String), Nothing, MappingType.Element)
            dcIIAccDL124.MaxLength = 1
            Me.Columns.Add(dcIIAccDL124)

            ' The W2_, W_ and W8_ groups repeat the same suffixes with the same types.
            ' CreIRESDaRX, CreDimAcc and Imposta are Int64, CalcCredIRES and Calc_Acc are Int16,
            ' and AccTot, IAcc, IAccDaVers, IIAcc, IIAccDaVers and IrpCre are Decimal.
            dcW2_CreIRESDaRX = New DataColumn("W2_CreIRESDaRX", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_CreIRESDaRX)

            dcW2_CalcCredIRES = New DataColumn("W2_CalcCredIRES", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_CalcCredIRES)

            dcW2_CreDimAcc = New DataColumn("W2_CreDimAcc", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_CreDimAcc)

            dcW2_Calc_Acc = New DataColumn("W2_Calc_Acc", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_Calc_Acc)

            dcW2_Imposta = New DataColumn("W2_Imposta", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_Imposta)

            dcW2_AccTot = New DataColumn("W2_AccTot", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_AccTot)

            dcW2_IAcc = New DataColumn("W2_IAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IAcc)

            dcW2_IAccDaVers = New DataColumn("W2_IAccDaVers", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IAccDaVers)

            dcW2_IIAcc = New DataColumn("W2_IIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IIAcc)

            dcW2_IIAccDaVers = New DataColumn("W2_IIAccDaVers", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IIAccDaVers)

            dcW2_IrpCre = New DataColumn("W2_IrpCre", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IrpCre)

            dcW_CreIRESDaRX = New DataColumn("W_CreIRESDaRX", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_CreIRESDaRX)

            dcW_CalcCredIRES = New DataColumn("W_CalcCredIRES", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_CalcCredIRES)

            dcW_CreDimAcc = New DataColumn("W_CreDimAcc", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_CreDimAcc)

            dcW_Calc_Acc = New DataColumn("W_Calc_Acc", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_Calc_Acc)

            dcW_Imposta = New DataColumn("W_Imposta", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_Imposta)

            dcW_AccTot = New DataColumn("W_AccTot", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_AccTot)

            dcW_IAcc = New DataColumn("W_IAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IAcc)

            dcW_IAccDaVers = New DataColumn("W_IAccDaVers", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IAccDaVers)

            dcW_IIAcc = New DataColumn("W_IIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IIAcc)

            dcW_IIAccDaVers = New DataColumn("W_IIAccDaVers", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IIAccDaVers)

            dcW_IrpCre = New DataColumn("W_IrpCre", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IrpCre)

            ' W2_DaVersare and W_DaVersare sit after the W_ group instead of inside their own
            ' groups, while W8_DaVersare is inside the W8_ block. Column ordinals therefore follow
            ' no single pattern across the groups.
            dcW2_DaVersare = New DataColumn("W2_DaVersare", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_DaVersare)

            dcW_DaVersare = New DataColumn("W_DaVersare", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_DaVersare)

            ' From here I_, Q_, W2_ and W_ each get the same eight recalculation columns. These
            ' are a one-character _Vers flag, Ridetermina_I and Ridetermina as one-character
            ' strings, then AccRid, the recalculated first and second advance due and the first
            ' and second advance to pay, all Decimal. W8_ has the same set, but bridator _Vers flag
            ' sits earlier, right after W8_IIAccDaVers.
            dcI_IAccVers_Rid_Vers = New DataColumn("I_IAccVers_Rid_Vers", GetType(System.String), Nothing, MappingType.Element)
            dcI_IAccVers_Rid_Vers.MaxLength = 1
            Me.Columns.Add(dcI_IAccVers_Rid_Vers)

            dcI_Ridetermina_I = New DataColumn("I_Ridetermina_I", GetType(System.String), Nothing, MappingType.Element)
            dcI_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(dcI_Ridetermina_I)

            dcI_Ridetermina = New DataColumn("I_Ridetermina", GetType(System.String), Nothing, MappingType.Element)
            dcI_Ridetermina.MaxLength = 1
            Me.Columns.Add(dcI_Ridetermina)

            dcI_AccRid = New DataColumn("I_AccRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_AccRid)

            dcI_IAccDovRid = New DataColumn("I_IAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_IAccDovRid)

            dcI_IIAccDovRid = New DataColumn("I_IIAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_IIAccDovRid)

            dcI_IAccDaVersRid = New DataColumn("I_IAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_IAccDaVersRid)

            dcI_IIAccDaVersRid = New DataColumn("I_IIAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_IIAccDaVersRid)

            dcQ_IAccDaVer_Vers = New DataColumn("Q_IAccDaVer_Vers", GetType(System.String), Nothing, MappingType.Element)
            dcQ_IAccDaVer_Vers.MaxLength = 1
            Me.Columns.Add(dcQ_IAccDaVer_Vers)

            dcQ_Ridetermina_I = New DataColumn("Q_Ridetermina_I", GetType(System.String), Nothing, MappingType.Element)
            dcQ_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(dcQ_Ridetermina_I)

            dcQ_Ridetermina = New DataColumn("Q_Ridetermina", GetType(System.String), Nothing, MappingType.Element)
            dcQ_Ridetermina.MaxLength = 1
            Me.Columns.Add(dcQ_Ridetermina)

            dcQ_AccRid = New DataColumn("Q_AccRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_AccRid)

            dcQ_IAccDovRid = New DataColumn("Q_IAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_IAccDovRid)

            dcQ_IIAccDovRid = New DataColumn("Q_IIAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_IIAccDovRid)

            dcQ_IAccDaVersRid = New DataColumn("Q_IAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_IAccDaVersRid)

            dcQ_IIAccDaVersRid = New DataColumn("Q_IIAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_IIAccDaVersRid)

            dcW2_IAccDaVers_Vers = New DataColumn("W2_IAccDaVers_Vers", GetType(System.String), Nothing, MappingType.Element)
            dcW2_IAccDaVers_Vers.MaxLength = 1
            Me.Columns.Add(dcW2_IAccDaVers_Vers)

            dcW2_Ridetermina_I = New DataColumn("W2_Ridetermina_I", GetType(System.String), Nothing, MappingType.Element)
            dcW2_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(dcW2_Ridetermina_I)

            dcW2_Ridetermina = New DataColumn("W2_Ridetermina", GetType(System.String), Nothing, MappingType.Element)
            dcW2_Ridetermina.MaxLength = 1
            Me.Columns.Add(dcW2_Ridetermina)

            dcW2_AccRid = New DataColumn("W2_AccRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_AccRid)

            dcW2_IAccDovRid = New DataColumn("W2_IAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IAccDovRid)

            dcW2_IIAccDovRid = New DataColumn("W2_IIAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IIAccDovRid)

            dcW2_IAccDaVersRid = New DataColumn("W2_IAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IAccDaVersRid)

            dcW2_IIAccDaVersRid = New DataColumn("W2_IIAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IIAccDaVersRid)

            dcW_IAccDaVers_Vers = New DataColumn("W_IAccDaVers_Vers", GetType(System.String), Nothing, MappingType.Element)
            dcW_IAccDaVers_Vers.MaxLength = 1
            Me.Columns.Add(dcW_IAccDaVers_Vers)

            dcW_Ridetermina_I = New DataColumn("W_Ridetermina_I", GetType(System.String), Nothing, MappingType.Element)
            dcW_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(dcW_Ridetermina_I)

            dcW_Ridetermina = New DataColumn("W_Ridetermina", GetType(System.String), Nothing, MappingType.Element)
            dcW_Ridetermina.MaxLength = 1
            Me.Columns.Add(dcW_Ridetermina)

            dcW_AccRid = New DataColumn("W_AccRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_AccRid)

            dcW_IAccDovRid = New DataColumn("W_IAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IAccDovRid)

            dcW_IIAccDovRid = New DataColumn("W_IIAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IIAccDovRid)

            dcW_IAccDaVersRid = New DataColumn("W_IAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IAccDaVersRid)

            dcW_IIAccDaVersRid = New DataColumn("W_IIAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IIAccDaVersRid)

            dcSimulaRide = New DataColumn("SimulaRide", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcSimulaRide)

            dcW8_CreIRESDaRX = New DataColumn("W8_CreIRESDaRX", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_CreIRESDaRX)

            dcW8_CalcCredIRES = New DataColumn("W8_CalcCredIRES", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_CalcCredIRES)

            dcW8_CreDimAcc = New DataColumn("W8_CreDimAcc", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_CreDimAcc)

            dcW8_Calc_Acc = New DataColumn("W8_Calc_Acc", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_Calc_Acc)

            dcW8_Imposta = New DataColumn("W8_Imposta", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_Imposta)

            dcW8_AccTot = New DataColumn("W8_AccTot", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_AccTot)

            dcW8_IAcc = New DataColumn("W8_IAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IAcc)

            dcW8_IAccDaVers = New DataColumn("W8_IAccDaVers", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IAccDaVers)

            dcW8_IIAcc = New DataColumn("W8_IIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IIAcc)

            dcW8_IIAccDaVers = New DataColumn("W8_IIAccDaVers", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IIAccDaVers)

            dcW8_IAccDaVers_Vers = New DataColumn("W8_IAccDaVers_Vers", GetType(System.String), Nothing, MappingType.Element)
            dcW8_IAccDaVers_Vers.MaxLength = 1
            Me.Columns.Add(dcW8_IAccDaVers_Vers)

            dcW8_IrpCre = New DataColumn("W8_IrpCre", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IrpCre)

            dcW8_DaVersare = New DataColumn("W8_DaVersare", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_DaVersare)

            dcW8_Ridetermina_I = New DataColumn("W8_Ridetermina_I", GetType(System.String), Nothing, MappingType.Element)
            dcW8_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(dcW8_Ridetermina_I)

            dcW8_Ridetermina = New DataColumn("W8_Ridetermina", GetType(System.String), Nothing, MappingType.Element)
            dcW8_Ridetermina.MaxLength = 1
            Me.Columns.Add(dcW8_Ridetermina)

            dcW8_AccRid = New DataColumn("W8_AccRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_AccRid)

            dcW8_IAccDovRid = New DataColumn("W8_IAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IAccDovRid)

            dcW8_IIAccDovRid = New DataColumn("W8_IIAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IIAccDovRid)

            dcW8_IAccDaVersRid = New DataColumn("W8_IAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IAccDaVersRid)

            dcW8_IIAccDaVersRid = New DataColumn("W8_IIAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IIAccDaVersRid)

            ' Sys_NumArc gets no AllowDBNull setting here, but it becomes non-nullable as part of
            ' the primary key added below. ADO.NET sets AllowDBNull to False on every primary-key
            ' column, so a row with Sys_NumArc left empty is rejected.
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            Me.Columns.Add(dcSys_NumArc)

            ' Sys_Identity is numbered by the DataTable itself: the first three rows added get 1,
            ' 2 and 3 unless a value is assigned explicitly. It is not part of the key and has no
            ' uniqueness rule of bridator own, so equal values arriving from loaded or merged rows are
            ' not rejected.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(dcSys_Identity)

            ' Sys_NumDic must be set before the row is added. AllowDBNull is False and no
            ' DefaultValue is given, so Rows.Add of a row that still holds DBNull here throws
            ' NoNullAllowedException.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            Me.Columns.Add(dcSys_NumDic)

            ' This must come after all three columns are added, because a constraint can only
            ' reference columns already in this table. Passing True for isPrimaryKey makes the set
            ' (ChiavePadre, ChiaveCustom, Sys_NumArc) the table's PrimaryKey. While constraints
            ' are enforced, a second row with the same three values raises ConstraintException.
            ' Rows.Find takes the three values in this order, e.g. Find(New Object() {"0001",
            ' "001", "001"}). String comparison follows the table's CaseSensitive setting, which
            ' is False by default, so keys that differ only in letter case collide. The table is
            ' still empty here, so no existing rows are checked.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_450", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))
        End Sub

        ''' <summary>
        ''' The Column properties return the DataColumn instances assigned in InitClass, so callers
        ''' can index DataRow values by column object instead of by name. Renaming a column string
        ''' in InitClass leaves these properties working but breaks any lookup by the old name.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property CalcoloColumn() As DataColumn
            Get
                Return dcCalcolo
            End Get
        End Property

        Public ReadOnly Property I_CodRegColumn() As DataColumn
            Get
                Return dcI_CodReg
            End Get
        End Property

        Public ReadOnly Property I_DesReg_IrapColumn() As DataColumn
            Get
                Return dcI_DesReg_Irap
            End Get
        End Property

        Public ReadOnly Property I_TotImpRid_RidColumn() As DataColumn
            Get
                Return dcI_TotImpRid_Rid
            End Get
        End Property

        Public ReadOnly Property I_CreIrapColumn() As DataColumn
            Get
                Return dcI_CreIrap
            End Get
        End Property

        Public ReadOnly Property I_CalcCredIRAPColumn() As DataColumn
            Get
                Return dcI_CalcCredIRAP
            End Get
        End Property

        Public ReadOnly Property I_CreDimAccColumn() As DataColumn
            Get
                Return dcI_CreDimAcc
            End Get
        End Property

        Public ReadOnly Property I_FlagCalcAcc_RidColumn() As DataColumn
            Get
                Return dcI_FlagCalcAcc_Rid
            End Get
        End Property

        Public ReadOnly Property I_ImpAcconto_RidColumn() As DataColumn
            Get
                Return dcI_ImpAcconto_Rid
            End Get
        End Property

        Public ReadOnly Property I_AccTot_RidColumn() As DataColumn
            Get
                Return dcI_AccTot_Rid
            End Get
        End Property

        Public ReadOnly Property I_IAccDov_RidColumn() As DataColumn
            Get
                Return dcI_IAccDov_Rid
            End Get
        End Property

        Public ReadOnly Property I_IAccVers_RidColumn() As DataColumn
            Get
                Return dcI_IAccVers_Rid
            End Get
        End Property

        Public ReadOnly Property I_IIAccDov_RidColumn() As DataColumn
            Get
                Return dcI_IIAccDov_Rid
            End Get
        End Property

        Public ReadOnly Property I_IIAccVers_RidColumn() As DataColumn
            Get
                Return dcI_IIAccVers_Rid
            End Get
        End Property

        Public ReadOnly Property I_CredUtil_RidColumn() As DataColumn
            Get
                Return dcI_CredUtil_Rid
            End Get
        End Property

        Public ReadOnly Property Q_CreIRESDaRXColumn() As DataColumn
            Get
                Return dcQ_CreIRESDaRX
            End Get
        End Property

        Public ReadOnly Property Q_CalcCredIRESColumn() As DataColumn
            Get
                Return dcQ_CalcCredIRES
            End Get
        End Property

        Public ReadOnly Property Q_CreDimAccColumn() As DataColumn
            Get
                Return dcQ_CreDimAcc
            End Get
        End Property

        Public ReadOnly Property Q_CalcAccontiColumn() As DataColumn
            Get
                Return dcQ_CalcAcconti
            End Get
        End Property

        Public ReadOnly Property Q_ImpostaColumn() As DataColumn
            Get
                Return dcQ_Imposta
            End Get
        End Property

        Public ReadOnly Property Q_AccTotColumn() As DataColumn
            Get
                Return dcQ_AccTot
            End Get
        End Property

        Public ReadOnly Property Q_IAccDovColumn() As DataColumn
            Get
                Return dcQ_IAccDov
            End Get
        End Property

        Public ReadOnly Property Q_IIAccDovColumn() As DataColumn
            Get
                Return dcQ_IIAccDov
            End Get
        End Property

        Public ReadOnly Property Q_IAccDaVersColumn() As DataColumn
            Get
                Return dcQ_IAccDaVers
            End Get
        End Property

        Public ReadOnly Property Q_IIAccDaVersColumn() As DataColumn
            Get
                Return dcQ_IIAccDaVers
            End Get
        End Property

        Public ReadOnly Property Q_CredUtilColumn() As DataColumn
            Get
                Return dcQ_CredUtil
            End Get
        End Property

        Public ReadOnly Property I_DaVersareColumn() As DataColumn
            Get
                Return dcI_DaVersare
            End Get
        End Property

        Public ReadOnly Property Q_DaVersareColumn() As DataColumn
            Get
                Return dcQ_DaVersare
            End Get
        End Property

        Public ReadOnly Property IIAccDL124_CalcColumn() As DataColumn
            Get
                Return dcIIAccDL124_Calc
            End Get
        End Property

        Public ReadOnly Property IIAccDL124Column() As DataColumn
            Get
                Return dcIIAccDL124
            End Get
        End Property

        Public ReadOnly Property W2_CreIRESDaRXColumn() As DataColumn
            Get
                Return dcW2_CreIRESDaRX
            End Get
        End Property

        Public ReadOnly Property W2_CalcCredIRESColumn() As DataColumn
            Get
                Return dcW2_CalcCredIRES
            End Get
        End Property

        Public ReadOnly Property W2_CreDimAccColumn() As DataColumn
            Get
                Return dcW2_CreDimAcc
            End Get
        End Property

        Public ReadOnly Property W2_Calc_AccColumn() As DataColumn
            Get
                Return dcW2_Calc_Acc
            End Get
        End Property

        Public ReadOnly Property W2_ImpostaColumn() As DataColumn
            Get
                Return dcW2_Imposta
            End Get
        End Property

        Public ReadOnly Property W2_AccTotColumn() As DataColumn
            Get
                Return dcW2_AccTot
            End Get
        End Property

        Public ReadOnly Property W2_IAccColumn() As DataColumn
            Get
                Return dcW2_IAcc
            End Get
        End Property

        Public ReadOnly Property W2_IAccDaVersColumn() As DataColumn
            Get
                Return dcW2_IAccDaVers
            End Get
        End Property

        Public ReadOnly Property W2_IIAccColumn() As DataColumn
            Get
                Return dcW2_IIAcc
            End Get
        End Property

        Public ReadOnly Property W2_IIAccDaVersColumn() As DataColumn
            Get
                Return dcW2_IIAccDaVers
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_Obbligatori
	Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

	Partial Public Class _750_450DataTable
		Inherits bridator.Framework.Base.serv_DefBase.DataTableBase
		Implements System.Collections.IEnumerable

		Public ReadOnly Property W2_IrpCreColumn() As DataColumn
			Get
				Return Me.dcW2_IrpCre
			End Get
		End Property

		Public ReadOnly Property W_CreIRESDaRXColumn() As DataColumn
			Get
				Return Me.dcW_CreIRESDaRX
			End Get
		End Property

		Public ReadOnly Property W_CalcCredIRESColumn() As DataColumn
			Get
				Return Me.dcW_CalcCredIRES
			End Get
		End Property

		Public ReadOnly Property W_CreDimAccColumn() As DataColumn
			Get
				Return Me.dcW_CreDimAcc
			End Get
		End Property

		Public ReadOnly Property W_Calc_AccColumn() As DataColumn
			Get
				Return Me.dcW_Calc_Acc
			End Get
		End Property

		Public ReadOnly Property W_ImpostaColumn() As DataColumn
			Get
				Return Me.dcW_Imposta
			End Get
		End Property

		Public ReadOnly Property W_AccTotColumn() As DataColumn
			Get
				Return Me.dcW_AccTot
			End Get
		End Property

		Public ReadOnly Property W_IAccColumn() As DataColumn
			Get
				Return Me.dcW_IAcc
			End Get
		End Property

		Public ReadOnly Property W_IAccDaVersColumn() As DataColumn
			Get
				Return Me.dcW_IAccDaVers
			End Get
		End Property

		Public ReadOnly Property W_IIAccColumn() As DataColumn
			Get
				Return Me.dcW_IIAcc
			End Get
		End Property

		Public ReadOnly Property W_IIAccDaVersColumn() As DataColumn
			Get
				Return Me.dcW_IIAccDaVers
			End Get
		End Property

		Public ReadOnly Property W_IrpCreColumn() As DataColumn
			Get
				Return Me.dcW_IrpCre
			End Get
		End Property

		Public ReadOnly Property W2_DaVersareColumn() As DataColumn
			Get
				Return Me.dcW2_DaVersare
			End Get
		End Property

		Public ReadOnly Property W_DaVersareColumn() As DataColumn
			Get
				Return Me.dcW_DaVersare
			End Get
		End Property

		Public ReadOnly Property I_IAccVers_Rid_VersColumn() As DataColumn
			Get
				Return Me.dcI_IAccVers_Rid_Vers
			End Get
		End Property

		Public ReadOnly Property I_Ridetermina_IColumn() As DataColumn
			Get
				Return Me.dcI_Ridetermina_I
			End Get
		End Property

		Public ReadOnly Property I_RideterminaColumn() As DataColumn
			Get
				Return Me.dcI_Ridetermina
			End Get
		End Property

		Public ReadOnly Property I_AccRidColumn() As DataColumn
			Get
				Return Me.dcI_AccRid
			End Get
		End Property

		Public ReadOnly Property I_IAccDovRidColumn() As DataColumn
			Get
				Return Me.dcI_IAccDovRid
			End Get
		End Property

		Public ReadOnly Property I_IIAccDovRidColumn() As DataColumn
			Get
				Return Me.dcI_IIAccDovRid
			End Get
		End Property

		Public ReadOnly Property I_IAccDaVersRidColumn() As DataColumn
			Get
				Return Me.dcI_IAccDaVersRid
			End Get
		End Property

		Public ReadOnly Property I_IIAccDaVersRidColumn() As DataColumn
			Get
				Return Me.dcI_IIAccDaVersRid
			End Get
		End Property

		Public ReadOnly Property Q_IAccDaVer_VersColumn() As DataColumn
			Get
				Return Me.dcQ_IAccDaVer_Vers
			End Get
		End Property

		Public ReadOnly Property Q_Ridetermina_IColumn() As DataColumn
			Get
				Return Me.dcQ_Ridetermina_I
			End Get
		End Property

		Public ReadOnly Property Q_RideterminaColumn() As DataColumn
			Get
				Return Me.dcQ_Ridetermina
			End Get
		End Property

		Public ReadOnly Property Q_AccRidColumn() As DataColumn
			Get
				Return Me.dcQ_AccRid
			End Get
		End Property

		Public ReadOnly Property Q_IAccDovRidColumn() As DataColumn
			Get
				Return Me.dcQ_IAccDovRid
			End Get
		End Property

		Public ReadOnly Property Q_IIAccDovRidColumn() As DataColumn
			Get
				Return Me.dcQ_IIAccDovRid
			End Get
		End Property

		Public ReadOnly Property Q_IAccDaVersRidColumn() As DataColumn
			Get
				Return Me.dcQ_IAccDaVersRid
			End Get
		End Property

		Public ReadOnly Property Q_IIAccDaVersRidColumn() As DataColumn
			Get
				Return Me.dcQ_IIAccDaVersRid
			End Get
		End Property

		Public ReadOnly Property W2_IAccDaVers_VersColumn() As DataColumn
			Get
				Return Me.dcW2_IAccDaVers_Vers
			End Get
		End Property

		Public ReadOnly Property W2_Ridetermina_IColumn() As DataColumn
			Get
				Return Me.dcW2_Ridetermina_I
			End Get
		End Property

		Public ReadOnly Property W2_RideterminaColumn() As DataColumn
			Get
				Return Me.dcW2_Ridetermina
			End Get
		End Property

		Public ReadOnly Property W2_AccRidColumn() As DataColumn
			Get
				Return Me.dcW2_AccRid
			End Get
		End Property

		Public ReadOnly Property W2_IAccDovRidColumn() As DataColumn
			Get
				Return Me.dcW2_IAccDovRid
			End Get
		End Property

		Public ReadOnly Property W2_IIAccDovRidColumn() As DataColumn
			Get
				Return Me.dcW2_IIAccDovRid
			End Get
		End Property

		Public ReadOnly Property W2_IAccDaVersRidColumn() As DataColumn
			Get
				Return Me.dcW2_IAccDaVersRid
			End Get
		End Property

		Public ReadOnly Property W2_IIAccDaVersRidColumn() As DataColumn
			Get
				Return Me.dcW2_IIAccDaVersRid
			End Get
		End Property

		Public ReadOnly Property W_IAccDaVers_VersColumn() As DataColumn
			Get
				Return Me.dcW_IAccDaVers_Vers
			End Get
		End Property

		Public ReadOnly Property W_Ridetermina_IColumn() As DataColumn
			Get
				Return Me.dcW_Ridetermina_I
			End Get
		End Property

		Public ReadOnly Property W_RideterminaColumn() As DataColumn
			Get
				Return Me.dcW_Ridetermina
			End Get
		End Property

		Public ReadOnly Property W_AccRidColumn() As DataColumn
			Get
				Return Me.dcW_AccRid
			End Get
		End Property

		Public ReadOnly Property W_IAccDovRidColumn() As DataColumn
			Get
				Return Me.dcW_IAccDovRid
			End Get
		End Property

		Public ReadOnly Property W_IIAccDovRidColumn() As DataColumn
			Get
				Return Me.dcW_IIAccDovRid
			End Get
		End Property

		Public ReadOnly Property W_IAccDaVersRidColumn() As DataColumn
			Get
				Return Me.dcW_IAccDaVersRid
			End Get
		End Property

		Public ReadOnly Property W_IIAccDaVersRidColumn() As DataColumn
			Get
				Return Me.dcW_IIAccDaVersRid
			End Get
		End Property

		Public ReadOnly Property SimulaRideColumn() As DataColumn
			Get
				Return Me.dcSimulaRide
			End Get
		End Property

		Public ReadOnly Property W8_CreIRESDaRXColumn() As DataColumn
			Get
				Return Me.dcW8_CreIRESDaRX
			End Get
		End Property

		Public ReadOnly Property W8_CalcCredIRESColumn() As DataColumn
			Get
				Return Me.dcW8_CalcCredIRES
			End Get
		End Property

		Public ReadOnly Property W8_CreDimAccColumn() As DataColumn
			Get
				Return Me.dcW8_CreDimAcc
			End Get
		End Property

		Public ReadOnly Property W8_Calc_AccColumn() As DataColumn
			Get
				Return Me.dcW8_Calc_Acc
			End Get
		End Property

		Public ReadOnly Property W8_ImpostaColumn() As DataColumn
			Get
				Return Me.dcW8_Imposta
			End Get
		End Property

		Public ReadOnly Property W8_AccTotColumn() As DataColumn
			Get
				Return Me.dcW8_AccTot
			End Get
		End Property

		Public ReadOnly Property W8_IAccColumn() As DataColumn
			Get
				Return Me.dcW8_IAcc
			End Get
		End Property

		Public ReadOnly Property W8_IAccDaVersColumn() As DataColumn
			Get
				Return Me.dcW8_IAccDaVers
			End Get
		End Property

		Public ReadOnly Property W8_IIAccColumn() As DataColumn
			Get
				Return Me.dcW8_IIAcc
			End Get
		End Property

		Public ReadOnly Property W8_IIAccDaVersColumn() As DataColumn
			Get
				Return Me.dcW8_IIAccDaVers
			End Get
		End Property

		Public ReadOnly Property W8_IAccDaVers_VersColumn() As DataColumn
			Get
				Return Me.dcW8_IAccDaVers_Vers
			End Get
		End Property

		Public ReadOnly Property W8_IrpCreColumn() As DataColumn
			Get
				Return Me.dcW8_IrpCre
			End Get
		End Property

		Public ReadOnly Property W8_DaVersareColumn() As DataColumn
			Get
				Return Me.dcW8_DaVersare
			End Get
		End Property

		Public ReadOnly Property W8_Ridetermina_IColumn() As DataColumn
			Get
				Return Me.dcW8_Ridetermina_I
			End Get
		End Property

		Public ReadOnly Property W8_RideterminaColumn() As DataColumn
			Get
				Return Me.dcW8_Ridetermina
			End Get
		End Property

		Public ReadOnly Property W8_AccRidColumn() As DataColumn
			Get
				Return Me.dcW8_AccRid
			End Get
		End Property

		Public ReadOnly Property W8_IAccDovRidColumn() As DataColumn
			Get
				Return Me.dcW8_IAccDovRid
			End Get
		End Property

		Public ReadOnly Property W8_IIAccDovRidColumn() As DataColumn
			Get
				Return Me.dcW8_IIAccDovRid
			End Get
		End Property

		Public ReadOnly Property W8_IAccDaVersRidColumn() As DataColumn
			Get
				Return Me.dcW8_IAccDaVersRid
			End Get
		End Property

		Public ReadOnly Property W8_IIAccDaVersRidColumn() As DataColumn
			Get
				Return Me.dcW8_IIAccDaVersRid
			End Get
		End Property

		''' <summary>
		''' Sys_NumArc is the third value of the key passed to FindByKey, after ChiavePadre and
		''' ChiaveCustom.
		''' </summary>
		Public ReadOnly Property Sys_NumArcColumn() As DataColumn
			Get
				Return Me.dcSys_NumArc
			End Get
		End Property

		Public ReadOnly Property Sys_IdentityColumn() As DataColumn
			Get
				Return Me.dcSys_Identity
			End Get
		End Property

		Public ReadOnly Property Sys_NumDicColumn() As DataColumn
			Get
				Return Me.dcSys_NumDic
			End Get
		End Property

		Public ReadOnly Property Count() As Integer
			Get
				' Rows.Count also counts rows that are marked deleted but whose changes have not
				' been accepted.
				Return Me.Rows.Count
			End Get
		End Property

		Default Public ReadOnly Property Item(ByVal index As Integer) As _750_450Row
			Get
				' The index is a position in Rows, not a key; use FindByKey to look a row up by
				' key. An index outside 0 to Count - 1 throws.
				Return CType(Me.Rows(index), _750_450Row)
			End Get
		End Property

		Public Overrides Function Clone() As DataTable
			' DataTable.Clone copies the schema but not the rows. InitVars is called on the copy
			' so that bridator column fields belong to it; without this, the column properties of the
			' clone would not refer to the clone's own columns.
			Dim cln As _750_450DataTable = CType(MyBase.Clone, _750_450DataTable)
			cln.InitVars()
			Return cln
		End Function

		Public Function New_750_450Row() As _750_450Row
			' The new row is detached and is not counted until Add_750_450Row is called. The cast
			' succeeds only because NewRowFromBuilder returns _750_450Row.
			Return CType(Me.NewRow, _750_450Row)
		End Function

		Public Sub Remove_750_450Row(ByVal row As _750_450Row)
			' Rows.Remove takes the row out of the collection without leaving it marked as
			' deleted. A later adapter update therefore issues no delete for this row. Use
			' row.Delete when the deletion must be saved.
			Me.Rows.Remove(row)
		End Sub

		Public Sub Add_750_450Row(ByVal row As _750_450Row)
			' Rows.Add enforces the table's constraints. A row whose key duplicates an existing
			' one, or a row that belongs to another table, is rejected with an exception.
			Me.Rows.Add(row)
		End Sub

		Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
			' The enumeration walks Rows directly, so it also yields rows marked deleted. Adding
			' or removing rows while the enumeration is running invalidates the enumerator.
			Return Me.Rows.GetEnumerator
		End Function

		Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
			' This override makes NewRow build _750_450Row instances. The casts in New_750_450Row
			' and in the default Item property rely on it.
			Return New _750_450Row(builder)
		End Function

		Protected Overrides Function GetRowType() As System.Type
			' This gives the DataTable the typed row class to use when it creates arrays of rows.
			' It must name the same class that NewRowFromBuilder constructs.
			Return GetType(_750_450Row)
		End Function

		Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_450Row
			' Rows.Find matches against the table's primary key, so the values must be passed in
			' the same order as the key columns. Rows.Find throws if the table has no primary key
			' or if the key has a different number of columns. If no row matches, this returns
			' Nothing rather than throwing.
			Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_450Row)
		End Function
	End Class
	'''<summary>
	'''Represents strongly named DataRow class.
	'''</summary>
	<System.Diagnostics.DebuggerStepThrough()>
	Partial Public Class _750_450Row
		Inherits bridator.Framework.Base.serv_DefBase.DataRowBase

		''' <summary>
		''' The constructor is Friend, so rows are created only through the table's NewRow path,
		''' where the builder ties the row to this table.
		''' </summary>
		Friend Sub New(ByVal rb As DataRowBuilder)
			MyBase.New(rb)
			' Me.Table is the table passed in through the builder. The cast fails if a row of this
			' class is built for any other table type.
			Me.dt750_450 = CType(Me.Table, _750_450DataTable)
		End Sub

		Public Property FLAG() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.FLAGColumn), Me.dt750_450.FLAGColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				MyBase.SetField(MyBase.Item(Me.dt750_450.FLAGColumn), value, Me.dt750_450.FLAGColumn.ColumnName)
			End Set
		End Property

		Public Property DatVar() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.DatVarColumn), Me.dt750_450.DatVarColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				MyBase.SetField(MyBase.Item(Me.dt750_450.DatVarColumn), value, Me.dt750_450.DatVarColumn.ColumnName)
			End Set
		End Property

		Public Property OraVar() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.OraVarColumn), Me.dt750_450.OraVarColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				MyBase.SetField(MyBase.Item(Me.dt750_450.OraVarColumn), value, Me.dt750_450.OraVarColumn.ColumnName)
			End Set
		End Property

		Public Property FlagEdit() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.FlagEditColumn), Me.dt750_450.FlagEditColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				MyBase.SetField(MyBase.Item(Me.dt750_450.FlagEditColumn), value, Me.dt750_450.FlagEditColumn.ColumnName)
			End Set
		End Property

		Public Property ChiavePadre() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.ChiavePadreColumn), Me.dt750_450.ChiavePadreColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				MyBase.SetField(MyBase.Item(Me.dt750_450.ChiavePadreColumn), value, Me.dt750_450.ChiavePadreColumn.ColumnName)
			End Set
		End Property

		Public Property ChiaveCustom() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.ChiaveCustomColumn), Me.dt750_450.ChiaveCustomColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				MyBase.SetField(MyBase.Item(Me.dt750_450.ChiaveCustomColumn), value, Me.dt750_450.ChiaveCustomColumn.ColumnName)
			End Set
		End Property

		Public Property Calcolo() As Int16
			Get
				' The getter returns whatever the column holds and does not apply the
				' allowed-value check. Data loaded from storage can therefore hold values the
				' setter would refuse.
				Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_450.CalcoloColumn), Me.dt750_450.CalcoloColumn.ColumnName)
			End Get
			Set(ByVal value As Int16)
				' The accepted values are those whose decimal text appears inside "0|1". For
				' example, 0 and 1 are stored, while 2, -1 and 10 are rejected. On rejection the
				' setter shows a message box and leaves the stored value unchanged, and no
				' exception reaches the caller. Code that assigns this property must not assume
				' the write took effect.
				If ("0|1".Contains(value.ToString) = False) Then
					MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_450")
					' Exit Property skips the SetField below, so a rejected value never reaches
					' the row.
					Exit Property
				End If
				MyBase.SetField(MyBase.Item(Me.dt750_450.CalcoloColumn), value, Me.dt750_450.CalcoloColumn.ColumnName)
			End Set
		End Property

		Public Property I_CodReg() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.I_CodRegColumn), Me.dt750_450.I_CodRegColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_CodRegColumn), value, Me.dt750_450.I_CodRegColumn.ColumnName)
			End Set
		End Property

		Public Property I_DesReg_Irap() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.I_DesReg_IrapColumn), Me.dt750_450.I_DesReg_IrapColumn.ColumnName)
			End Get
			Set(ByVal value As String)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_DesReg_IrapColumn), value, Me.dt750_450.I_DesReg_IrapColumn.ColumnName)
			End Set
		End Property

		Public Property I_TotImpRid_Rid() As Long
			Get
				' The parameterless getter always passes False as the last argument of
				' GetFieldlong. The overload that takes bolNegative lets the caller choose that
				' argument, and the setter never uses it.
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.I_TotImpRid_RidColumn), Me.dt750_450.I_TotImpRid_RidColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_TotImpRid_RidColumn), value, Me.dt750_450.I_TotImpRid_RidColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' This read-only overload shares bridator column with the settable I_TotImpRid_Rid. The two
		''' differ only in the flag forwarded to GetFieldlong.
		''' </summary>
		Public ReadOnly Property I_TotImpRid_Rid(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.I_TotImpRid_RidColumn), Me.dt750_450.I_TotImpRid_RidColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property I_CreIrap() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.I_CreIrapColumn), Me.dt750_450.I_CreIrapColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_CreIrapColumn), value, Me.dt750_450.I_CreIrapColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property I_CreIrap(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.I_CreIrapColumn), Me.dt750_450.I_CreIrapColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property I_CalcCredIRAP() As Int16
			Get
				' As with Calcolo, reads are not checked against the allowed values "0|1|2". Only
				' assignments through this setter are checked.
				Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_450.I_CalcCredIRAPColumn), Me.dt750_450.I_CalcCredIRAPColumn.ColumnName)
			End Get
			Set(ByVal value As Int16)
				' Only 0, 1 and 2 pass this check, because each is a substring of "0|1|2". A value
				' such as 3 or -2 triggers the message box, and the previous value stays in place.
				If ("0|1|2".Contains(value.ToString) = False) Then
					MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna I_CalcCredIRAP della tabella 750_450")
					Exit Property
				End If
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_CalcCredIRAPColumn), value, Me.dt750_450.I_CalcCredIRAPColumn.ColumnName)
			End Set
		End Property

		Public Property I_CreDimAcc() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.I_CreDimAccColumn), Me.dt750_450.I_CreDimAccColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_CreDimAccColumn), value, Me.dt750_450.I_CreDimAccColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property I_CreDimAcc(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.I_CreDimAccColumn), Me.dt750_450.I_CreDimAccColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property I_FlagCalcAcc_Rid() As Int16
			Get
				Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_450.I_FlagCalcAcc_RidColumn), Me.dt750_450.I_FlagCalcAcc_RidColumn.ColumnName)
			End Get
			Set(ByVal value As Int16)
				' Values 0 through 4 are stored. A value such as 5, 12 or -1 is not a substring of
				' the list, so it is refused with the message box and the old value is kept.
				If ("0|1|2|3|4".Contains(value.ToString) = False) Then
					MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna I_FlagCalcAcc_Rid della tabella 750_450")
					Exit Property
				End If
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_FlagCalcAcc_RidColumn), value, Me.dt750_450.I_FlagCalcAcc_RidColumn.ColumnName)
			End Set
		End Property

		Public Property I_ImpAcconto_Rid() As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.I_ImpAcconto_RidColumn), Me.dt750_450.I_ImpAcconto_RidColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_ImpAcconto_RidColumn), value, Me.dt750_450.I_ImpAcconto_RidColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property I_ImpAcconto_Rid(ByVal bolNegative As Boolean) As Long
			Get
				Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.I_ImpAcconto_RidColumn), Me.dt750_450.I_ImpAcconto_RidColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property I_AccTot_Rid() As Decimal
			Get
				' The parameterless getter always passes False to GetFieldDec. Use the overload
				' below when a different flag is needed.
				Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.I_AccTot_RidColumn), Me.dt750_450.I_AccTot_RidColumn.ColumnName, False)
			End Get
			Set(ByVal value As Decimal)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_AccTot_RidColumn), value, Me.dt750_450.I_AccTot_RidColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property I_AccTot_Rid(ByVal bolNegative As Boolean) As Decimal
			Get
				Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.I_AccTot_RidColumn), Me.dt750_450.I_AccTot_RidColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property I_IAccDov_Rid() As Decimal
			Get
				Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.I_IAccDov_RidColumn), Me.dt750_450.I_IAccDov_RidColumn.ColumnName, False)
			End Get
			Set(ByVal value As Decimal)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_IAccDov_RidColumn), value, Me.dt750_450.I_IAccDov_RidColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property I_IAccDov_Rid(ByVal bolNegative As Boolean) As Decimal
			Get
				Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.I_IAccDov_RidColumn), Me.dt750_450.I_IAccDov_RidColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property I_IAccVers_Rid() As Decimal
			Get
				Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.I_IAccVers_RidColumn), Me.dt750_450.I_IAccVers_RidColumn.ColumnName, False)
			End Get
			Set(ByVal value As Decimal)
				MyBase.SetField(MyBase.Item(Me.dt750_450.I_IAccVers_RidColumn), value, Me.dt750_450.I_IAccVers_RidColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property I_IAccVers_Rid(ByVal bolNegative As Boolean) As Decimal
			Get
				Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.I_IAccVers_RidColumn), Me.dt750_450.I_IAccVers_RidColumn.ColumnName, bolNegative)
			End Get
		End Property

	End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_450Row
        Inherits DataRowBase

        ''' <summary>
        ''' Property getters always pass False for bolNegative. The read-only properties that take bolNegative are the only
        ''' accessors here that can pass True, so callers that need the other behaviour must use
        ''' them.
        ''' </summary>
        Public ReadOnly Property W_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W_IAccDovRidColumn), dt750_450.W_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Reading this property gives the same result as W_IIAccDovRid(False).
        ''' </summary>
        Public Property W_IIAccDovRid() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W_IIAccDovRidColumn), dt750_450.W_IIAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W_IIAccDovRidColumn), value, dt750_450.W_IIAccDovRidColumn.ColumnName)

            End Set
        End Property
        Public ReadOnly Property W_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W_IIAccDovRidColumn), dt750_450.W_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property W_IAccDaVersRid() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W_IAccDaVersRidColumn), dt750_450.W_IAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W_IAccDaVersRidColumn), value, dt750_450.W_IAccDaVersRidColumn.ColumnName)

            End Set
        End Property
        Public ReadOnly Property W_IAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W_IAccDaVersRidColumn), dt750_450.W_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property W_IIAccDaVersRid() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W_IIAccDaVersRidColumn), dt750_450.W_IIAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W_IIAccDaVersRidColumn), value, dt750_450.W_IIAccDaVersRidColumn.ColumnName)

            End Set
        End Property
        Public ReadOnly Property W_IIAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W_IIAccDaVersRidColumn), dt750_450.W_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Option columns are stored as Int16, and their getters take no bolNegative flag.
        ''' </summary>
        Public Property SimulaRide() As Int16
            Get
                Return GetFieldShort(Of Object)(Me(dt750_450.SimulaRideColumn), dt750_450.SimulaRideColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' The value is accepted when bridator text occurs inside "0|1|2". Each entry is a
                ' single digit and Int16 text never contains "|", so only 0, 1 and 2 match. For
                ' example, 5, 12 and -1 are all rejected.
                Dim MyValueList As String = "0|1|2"
                If MyValueList.Contains(value.ToString()) Then
                    SetField(Of Int16)(Me(dt750_450.SimulaRideColumn), value, dt750_450.SimulaRideColumn.ColumnName)
                Else
                    ' A rejected value shows a blocking message box and returns without throwing.
                    ' The column keeps bridator previous value and the caller gets no error, so read
                    ' the property back to tell whether the assignment took effect.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna SimulaRide della tabella 750_450", value.ToString))
                End If
            End Set
        End Property



        ''' <summary>
        ''' This column is handled as Int64 in the getter, the setter and W8_CreIRESDaRX(bolNegative).
        ''' Changing bridator type means changing all three together.
        ''' </summary>
        Public Property W8_CreIRESDaRX() As Int64
            Get
                Return GetFieldlong(Of Object)(Me(dt750_450.W8_CreIRESDaRXColumn), dt750_450.W8_CreIRESDaRXColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Int64)(Me(dt750_450.W8_CreIRESDaRXColumn), value, dt750_450.W8_CreIRESDaRXColumn.ColumnName)

            End Set
        End Property
        Public ReadOnly Property W8_CreIRESDaRX(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Of Object)(Me(dt750_450.W8_CreIRESDaRXColumn), dt750_450.W8_CreIRESDaRXColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property W8_CalcCredIRES() As Int16
            Get
                Return GetFieldShort(Of Object)(Me(dt750_450.W8_CalcCredIRESColumn), dt750_450.W8_CalcCredIRESColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Uses the same allowed list as SimulaRide: only 0, 1 and 2 are stored, and
                ' anything else leaves the column unchanged and shows a message.
                Dim MyValueList As String = "0|1|2"
                If MyValueList.Contains(value.ToString()) Then
                    SetField(Of Int16)(Me(dt750_450.W8_CalcCredIRESColumn), value, dt750_450.W8_CalcCredIRESColumn.ColumnName)
                Else
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W8_CalcCredIRES della tabella 750_450", value.ToString))
                End If
            End Set
        End Property



        Public Property W8_CreDimAcc() As Int64
            Get
                Return GetFieldlong(Of Object)(Me(dt750_450.W8_CreDimAccColumn), dt750_450.W8_CreDimAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Int64)(Me(dt750_450.W8_CreDimAccColumn), value, dt750_450.W8_CreDimAccColumn.ColumnName)

            End Set
        End Property
        Public ReadOnly Property W8_CreDimAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Of Object)(Me(dt750_450.W8_CreDimAccColumn), dt750_450.W8_CreDimAccColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property W8_Calc_Acc() As Int16
            Get
                Return GetFieldShort(Of Object)(Me(dt750_450.W8_Calc_AccColumn), dt750_450.W8_Calc_AccColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                ' Allows 0 through 4. For example, 3 is stored, while 5 or 10 only shows the
                ' message and leaves the column unchanged.
                Dim MyValueList As String = "0|1|2|3|4"
                If MyValueList.Contains(value.ToString()) Then
                    SetField(Of Int16)(Me(dt750_450.W8_Calc_AccColumn), value, dt750_450.W8_Calc_AccColumn.ColumnName)
                Else
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W8_Calc_Acc della tabella 750_450", value.ToString))
                End If
            End Set
        End Property



        ''' <summary>
        ''' W8_Imposta is an Int64 column like W8_CreIRESDaRX and W8_CreDimAcc. The instalment and
        ''' total amounts below are Decimal, so code that combines them must convert between the two
        ''' types.
        ''' </summary>
        Public Property W8_Imposta() As Int64
            Get
                Return GetFieldlong(Of Object)(Me(dt750_450.W8_ImpostaColumn), dt750_450.W8_ImpostaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                SetField(Of Int64)(Me(dt750_450.W8_ImpostaColumn), value, dt750_450.W8_ImpostaColumn.ColumnName)

            End Set
        End Property
        Public ReadOnly Property W8_Imposta(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(Of Object)(Me(dt750_450.W8_ImpostaColumn), dt750_450.W8_ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' W8_AccTot is stored exactly as assigned. Nothing in this class keeps it equal to W8_IAcc
        ''' plus W8_IIAcc, so whoever sets one of them must keep the others consistent.
        ''' </summary>
        Public Property W8_AccTot() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_AccTotColumn), dt750_450.W8_AccTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_AccTotColumn), value, dt750_450.W8_AccTotColumn.ColumnName)

            End Set
        End Property
        Public ReadOnly Property W8_AccTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_AccTotColumn), dt750_450.W8_AccTotColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property W8_IAcc() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IAccColumn), dt750_450.W8_IAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_IAccColumn), value, dt750_450.W8_IAccColumn.ColumnName)

            End Set
        End Property
        Public ReadOnly Property W8_IAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IAccColumn), dt750_450.W8_IAccColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property W8_IAccDaVers() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IAccDaVersColumn), dt750_450.W8_IAccDaVersColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_IAccDaVersColumn), value, dt750_450.W8_IAccDaVersColumn.ColumnName)

            End Set
        End Property
        Public ReadOnly Property W8_IAccDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IAccDaVersColumn), dt750_450.W8_IAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property W8_IIAcc() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IIAccColumn), dt750_450.W8_IIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_IIAccColumn), value, dt750_450.W8_IIAccColumn.ColumnName)

            End Set
        End Property
        Public ReadOnly Property W8_IIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IIAccColumn), dt750_450.W8_IIAccColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property W8_IIAccDaVers() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IIAccDaVersColumn), dt750_450.W8_IIAccDaVersColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_IIAccDaVersColumn), value, dt750_450.W8_IIAccDaVersColumn.ColumnName)

            End Set
        End Property
        Public ReadOnly Property W8_IIAccDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IIAccDaVersColumn), dt750_450.W8_IIAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' String columns have no bolNegative variant and no allowed-value check. Whatever is assigned,
        ''' including Nothing, goes to SetField unchecked.
        ''' </summary>
        Public Property W8_IAccDaVers_Vers() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_450.W8_IAccDaVers_VersColumn), dt750_450.W8_IAccDaVers_VersColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_450.W8_IAccDaVers_VersColumn), value, dt750_450.W8_IAccDaVers_VersColumn.ColumnName)
            End Set
        End Property


        Public Property W8_IrpCre() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IrpCreColumn), dt750_450.W8_IrpCreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_IrpCreColumn), value, dt750_450.W8_IrpCreColumn.ColumnName)

            End Set
        End Property
        Public ReadOnly Property W8_IrpCre(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IrpCreColumn), dt750_450.W8_IrpCreColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' W8_DaVersare is not derived here from W8_Imposta, W8_IrpCre or the instalments. It holds
        ''' only what the calculating code last assigned.
        ''' </summary>
        Public Property W8_DaVersare() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_DaVersareColumn), dt750_450.W8_DaVersareColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_DaVersareColumn), value, dt750_450.W8_DaVersareColumn.ColumnName)

            End Set
        End Property
        Public ReadOnly Property W8_DaVersare(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_DaVersareColumn), dt750_450.W8_DaVersareColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' W8_Ridetermina_I and W8_Ridetermina are separate columns. Setting one never changes the
        ''' other.
        ''' </summary>
        Public Property W8_Ridetermina_I() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_450.W8_Ridetermina_IColumn), dt750_450.W8_Ridetermina_IColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_450.W8_Ridetermina_IColumn), value, dt750_450.W8_Ridetermina_IColumn.ColumnName)
            End Set
        End Property


        Public Property W8_Ridetermina() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_450.W8_RideterminaColumn), dt750_450.W8_RideterminaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Of String)(Me(dt750_450.W8_RideterminaColumn), value, dt750_450.W8_RideterminaColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' W8_AccRid and the W8_…Rid instalment columns below are stored independently of the
        ''' non-recalculated W8_IAcc and W8_IIAcc values. Writing one set leaves the other
        ''' untouched.
        ''' </summary>
        Public Property W8_AccRid() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_AccRidColumn), dt750_450.W8_AccRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_AccRidColumn), value, dt750_450.W8_AccRidColumn.ColumnName)

            End Set
        End Property
        Public ReadOnly Property W8_AccRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_AccRidColumn), dt750_450.W8_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property W8_IAccDovRid() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IAccDovRidColumn), dt750_450.W8_IAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_IAccDovRidColumn), value, dt750_450.W8_IAccDovRidColumn.ColumnName)

            End Set
        End Property
        Public ReadOnly Property W8_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IAccDovRidColumn), dt750_450.W8_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property W8_IIAccDovRid() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IIAccDovRidColumn), dt750_450.W8_IIAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_IIAccDovRidColumn), value, dt750_450.W8_IIAccDovRidColumn.ColumnName)

            End Set
        End Property
        Public ReadOnly Property W8_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IIAccDovRidColumn), dt750_450.W8_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Reading this property gives the same result as reading the column with bolNegative set
        ''' to False.
        ''' </summary>
        Public Overloads Property W8_IAccDaVersRid() As Decimal
            Get
                Return GetFieldDec(Of Object)(Me(dt750_450.W8_IAccDaVersRidColumn), dt750_450.W8_IAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Of Decimal)(Me(dt750_450.W8_IAccDaVersRidColumn), value, dt750_450.W8_IAccDaVersRidColumn.ColumnName)

            End Set
        End Property


    End Class


End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_450Row
        Inherits DataRowBase

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public Overloads ReadOnly Property W8_IAccDaVersRid([bolNegative] As Boolean) As Decimal
        Get
            Return Me.GetFieldDec(Me(Me.dt750_450.W8_IAccDaVersRidColumn), dt750_450.W8_IAccDaVersRidColumn.ColumnName, [bolNegative])
        End Get
    End Property
    Public Overloads Property W8_IIAccDaVersRid() As Decimal
        Get
            ' Same value as the overload that takes bolNegative, called with False.
            Return Me.GetFieldDec(Me(Me.dt750_450.W8_IIAccDaVersRidColumn), dt750_450.W8_IIAccDaVersRidColumn.ColumnName, False)
        End Get
        Set
            Me.SetField(Me(Me.dt750_450.W8_IIAccDaVersRidColumn), value, dt750_450.W8_IIAccDaVersRidColumn.ColumnName)
        End Set
    End Property
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public Overloads ReadOnly Property W8_IIAccDaVersRid([bolNegative] As Boolean) As Decimal
        Get
            Return Me.GetFieldDec(Me(Me.dt750_450.W8_IIAccDaVersRidColumn), dt750_450.W8_IIAccDaVersRidColumn.ColumnName, [bolNegative])
        End Get
    End Property

    Public Property Sys_NumArc() As String
        Get
            Return Me.GetFieldString(Me(Me.dt750_450.Sys_NumArcColumn), dt750_450.Sys_NumArcColumn.ColumnName)
        End Get
        Set
            Me.SetField(Me(Me.dt750_450.Sys_NumArcColumn), value, dt750_450.Sys_NumArcColumn.ColumnName)
        End Set
    End Property

    Public Property Sys_Identity() As Integer
        Get
            Return Me.GetFieldInt(Me(Me.dt750_450.Sys_IdentityColumn), dt750_450.Sys_IdentityColumn.ColumnName)
        End Get
        Set
            Me.SetField(Me(Me.dt750_450.Sys_IdentityColumn), value, dt750_450.Sys_IdentityColumn.ColumnName)
        End Set
    End Property

        Public Property Sys_NumDic() As Int32
            Get
                Return Me.GetFieldInt(Me(Me.dt750_450.Sys_NumDicColumn), dt750_450.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_450.Sys_NumDicColumn), value, dt750_450.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class

End Class


<Serializable(), System.Diagnostics.DebuggerStepThrough()>
Public Class dsDB_TabRapOpFin
    Inherits DataSetBase

    Private dtDB_TabRapOpFin As _DB_TabRapOpFinDataTable
    Public Sub New()
        MyBase.New()

        InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization constructor. When the stream carries an XmlSchema, the typed table is
    ''' rebuilt from it. Otherwise the default columns are built by InitClass. The row data is read
    ''' afterwards, in either case.
    ''' </summary>
    Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If Not (strSchema Is Nothing) Then
            Dim ds As New DataSet()
            Dim schemaReader As New Xml.XmlTextReader(New System.IO.StringReader(strSchema))
            ' Stops the schema reader from fetching external resources that the schema text refers
            ' to.
            schemaReader.XmlResolver = Nothing
            ds.ReadXmlSchema(schemaReader)

            If ds.Tables("DB_TabRapOpFin") IsNot Nothing Then
                ' This constructor does not call InitClass. The columns arrive through the Merge
                ' below, so the column fields stay empty until InitVars runs.
                Tables.Add(New _DB_TabRapOpFinDataTable(ds.Tables("DB_TabRapOpFin")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add copies the schema's columns and constraints into this table.
            ' Passing False for preserveChanges lets incoming values overwrite current ones.
            MyBase.Merge(ds, False, system.Data.MissingSchemaAction.Add)
            ' Must follow the Merge, because InitVars looks the columns up by name and they exist
            ' only after it.
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        ' Runs last, so the rows are loaded into tables whose schema is already in place.
        MyBase.GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()
        ' Gives Nothing when the table is absent, and the guard then skips binding bridator columns.
        dtDB_TabRapOpFin = CType(MyBase.Tables("DB_TabRapOpFin"), _DB_TabRapOpFinDataTable)
        If Not (dtDB_TabRapOpFin Is Nothing) Then
            dtDB_TabRapOpFin.InitVars()
        End If
    End Sub

    Private Sub InitClass()
        MyBase.DataSetName = "dsDB_TabRapOpFin"
        MyBase.EnforceConstraints = True

        dtDB_TabRapOpFin = New _DB_TabRapOpFinDataTable()
        MyBase.Tables.Add(dtDB_TabRapOpFin)
    End Sub

    ''' <summary>
    ''' Returning False keeps Tables and Relations from being serialized as properties. The
    ''' constructor above rebuilds them from the schema instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Matches the exact runtime type only, so subclasses of objtype are not returned. Gives
    ''' Nothing when no table matches.
    ''' </summary>
    Public Function GetTabellaByType(objtype As System.Type) As DataTableBase
        For Each objTable As DataTable In MyBase.Tables
            If Equals(objTable.GetType(), objtype) Then
                Return CType(objTable, DataTableBase)
            End If
        Next

        Return Nothing
    End Function

    Public ReadOnly Property _DB_TabRapOpFin() As _DB_TabRapOpFinDataTable
        Get
            Return Me.dtDB_TabRapOpFin
        End Get
    End Property

    Public Overrides Function Clone() As DataSet
        ' The clone's column fields still have to be bound to bridator own tables, which InitVars does.
        Dim dsClone As dsDB_TabRapOpFin = CType(MyBase.Clone(), dsDB_TabRapOpFin)
        dsClone.InitVars()
        Return dsClone
    End Function

    <System.Diagnostics.DebuggerStepThrough()>
    Public Class _DB_TabRapOpFinDataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        Private dcFLAG As DataColumn
        Private dcCodice As DataColumn
        Private dcDescr As DataColumn
        Private dcManuale As DataColumn
        Private dcDataVar As DataColumn
        Private dcSys_Identity As DataColumn

        Friend Sub New()
            MyBase.New("DB_TabRapOpFin")

            InitClass()
            ' These settings are repeated in the other constructor, and both must stay identical.
            NomeDatabase = "BNSTUDIO"
            YearForDbUnico = "0000"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "BNSTUDIO"
            YearForDbUnico = "0000"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

        Friend Sub InitVars()
            Me.dcFLAG = Me.Columns("FLAG")
            Me.dcCodice = Me.Columns("Codice")
            Me.dcDescr = Me.Columns("Descr")
            Me.dcManuale = Me.Columns("Manuale")
            Me.dcDataVar = Me.Columns("DataVar")
            Me.dcSys_Identity = Me.Columns("Sys_Identity")
        End Sub

        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Column lengths are enforced on assignment. A value longer than MaxLength throws, for
            ' example a 3-character Codice or a 9-character DataVar.
            Me.dcFLAG.MaxLength = 1
            Me.Columns.Add(Me.dcFLAG)
            Me.dcCodice = New DataColumn("Codice", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodice.MaxLength = 2
            Me.Columns.Add(Me.dcCodice)
            Me.dcDescr = New DataColumn("Descr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDescr.MaxLength = 60
            Me.Columns.Add(Me.dcDescr)
            Me.dcManuale = New DataColumn("Manuale", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcManuale.MaxLength = 1
            Me.Columns.Add(Me.dcManuale)
            Me.dcDataVar = New DataColumn("DataVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDataVar.MaxLength = 8
            Me.Columns.Add(Me.dcDataVar)
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            ' New rows get 1, 2, 3 and so on within this table instance. The column never accepts
            ' null.
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(Me.dcSys_Identity)
            ' The True argument makes Codice the primary key, so Codice cannot be null. It also
            ' gives FindByKey bridator key. A duplicate Codice throws while EnforceConstraints is True.
            Me.Constraints.Add(New System.Data.UniqueConstraint("UqcDB_TabRapOpFin", New DataColumn() {Me.dcCodice}, True))
        End Sub

        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property

        Public ReadOnly Property CodiceColumn() As DataColumn
            Get
                Return Me.dcCodice
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As DataColumn
            Get
                Return Me.dcDescr
            End Get
        End Property

        Public ReadOnly Property ManualeColumn() As DataColumn
            Get
                Return Me.dcManuale
            End Get
        End Property

        Public ReadOnly Property DataVarColumn() As DataColumn
            Get
                Return Me.dcDataVar
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in the Rows collection, including rows marked as deleted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Position-based access. An index outside 0 to Count - 1 throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _DB_TabRapOpFinRow
            Get
                Return CType(Me.Rows(index), _DB_TabRapOpFinRow)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            Dim dtClone As _DB_TabRapOpFinDataTable = CType(MyBase.Clone(), _DB_TabRapOpFinDataTable)
            dtClone.InitVars()
            Return dtClone
        End Function


        ''' <summary>
        ''' The row is not in the table until it is passed to Add_DB_TabRapOpFinRow.
        ''' </summary>
        Public Function New_DB_TabRapOpFinRow() As _DB_TabRapOpFinRow
            Return CType(Me.NewRow(), _DB_TabRapOpFinRow)
        End Function

        Public Sub Remove_DB_TabRapOpFinRow(ByVal row As _DB_TabRapOpFinRow)
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_DB_TabRapOpFinRow(ByVal row As _DB_TabRapOpFinRow)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Every row this table creates is a _DB_TabRapOpFinRow, which keeps the casts in Item and
        ''' New_DB_TabRapOpFinRow valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _DB_TabRapOpFinRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_DB_TabRapOpFinRow)
        End Function

        Public Function FindByKey(ByVal Codice As System.String) As _DB_TabRapOpFinRow
            ' Searches on the Codice primary key and gives Nothing when no row matches.
            Return CType(Me.Rows.Find(New Object() {Codice}), _DB_TabRapOpFinRow)
        End Function

    End Class

    <System.Diagnostics.DebuggerStepThrough()>
    Public Class _DB_TabRapOpFinRow
        Inherits DataRowBase

        Private dtDB_TabRapOpFin As _DB_TabRapOpFinDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The owning table is cached once here, and every property reads bridator columns through
            ' it.
            Me.dtDB_TabRapOpFin = CType(Me.Table, _DB_TabRapOpFinDataTable)
        End Sub

        Public Property FLAG() As System.String
            Get
                Return Me.GetFieldString(Me(Me.dtDB_TabRapOpFin.FLAGColumn), dtDB_TabRapOpFin.FLAGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtDB_TabRapOpFin.FLAGColumn), value, dtDB_TabRapOpFin.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property Codice() As System.String
            Get
                Return Me.GetFieldString(Me(Me.dtDB_TabRapOpFin.CodiceColumn), dtDB_TabRapOpFin.CodiceColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtDB_TabRapOpFin.CodiceColumn), value, dtDB_TabRapOpFin.CodiceColumn.ColumnName)
            End Set
        End Property

        Public Property Descr() As System.String
            Get
                Return Me.GetFieldString(Me(Me.dtDB_TabRapOpFin.DescrColumn), dtDB_TabRapOpFin.DescrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtDB_TabRapOpFin.DescrColumn), value, dtDB_TabRapOpFin.DescrColumn.ColumnName)
            End Set
        End Property

        Public Property Manuale() As System.String
            Get
                Return Me.GetFieldString(Me(Me.dtDB_TabRapOpFin.ManualeColumn), dtDB_TabRapOpFin.ManualeColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtDB_TabRapOpFin.ManualeColumn), value, dtDB_TabRapOpFin.ManualeColumn.ColumnName)
            End Set
        End Property

        Public Property DataVar() As System.String
            Get
                Return Me.GetFieldString(Me(Me.dtDB_TabRapOpFin.DataVarColumn), dtDB_TabRapOpFin.DataVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtDB_TabRapOpFin.DataVarColumn), value, dtDB_TabRapOpFin.DataVarColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dtDB_TabRapOpFin.Sys_IdentityColumn), dtDB_TabRapOpFin.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtDB_TabRapOpFin.Sys_IdentityColumn), value, dtDB_TabRapOpFin.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
