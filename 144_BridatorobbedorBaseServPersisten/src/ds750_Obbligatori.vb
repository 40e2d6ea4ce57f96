Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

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
