Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_027DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Private dcFLAG As Global.System.Data.DataColumn
        
        Private dcDatVar As Global.System.Data.DataColumn
        
        Private dcOraVar As Global.System.Data.DataColumn
        
        Private dcFlagEdit As Global.System.Data.DataColumn
        
        Private dcChiavePadre As Global.System.Data.DataColumn
        
        Private dcChiaveCustom As Global.System.Data.DataColumn
        
        Private dcCalc_N As Global.System.Data.DataColumn
        
        Private dcForzaQuadro As Global.System.Data.DataColumn
        
        Private dcN1DaRJ As Global.System.Data.DataColumn
        
        Private dcN1DaRJ_Ires As Global.System.Data.DataColumn
        
        Private dcN1Perd As Global.System.Data.DataColumn
        
        Private dcN1ReddPerd As Global.System.Data.DataColumn
        
        Private dcN1RitAcc As Global.System.Data.DataColumn
        
        Private dcN1ImpEst As Global.System.Data.DataColumn
        
        Private dcN1Altri As Global.System.Data.DataColumn
        
        Private dcN2ReddPerd As Global.System.Data.DataColumn
        
        Private dcN2RitAcc As Global.System.Data.DataColumn
        
        Private dcN2ImpEst As Global.System.Data.DataColumn
        
        Private dcN2Altri As Global.System.Data.DataColumn
        
        Private dcN2Perd As Global.System.Data.DataColumn
        
        Private dcN3ReddPerd As Global.System.Data.DataColumn
        
        Private dcN3RitAcc As Global.System.Data.DataColumn
        
        Private dcN3ImpEst As Global.System.Data.DataColumn
        
        Private dcTerDom As Global.System.Data.DataColumn
        
        Private dcTerDomBis As Global.System.Data.DataColumn
        
        Private dcTerAgr As Global.System.Data.DataColumn
        
        Private dcTerAgrBis As Global.System.Data.DataColumn
        
        Private dcN4RitAcc As Global.System.Data.DataColumn
        
        Private dcN4Altri As Global.System.Data.DataColumn
        
        Private dcN5ReddPerd As Global.System.Data.DataColumn
        
        Private dcN5RitAcc As Global.System.Data.DataColumn
        
        Private dcN6ReddPerd As Global.System.Data.DataColumn
        
        Private dcN6ReddPerdBis As Global.System.Data.DataColumn
        
        Private dcN7ReddPerd As Global.System.Data.DataColumn
        
        Private dcN7RitAcc As Global.System.Data.DataColumn
        
        Private dcN7ImpEst As Global.System.Data.DataColumn
        
        Private dcN8ReddPerd As Global.System.Data.DataColumn
        
        Private dcN8RitAcc As Global.System.Data.DataColumn
        
        Private dcN8ImpEst As Global.System.Data.DataColumn
        
        Private dcN8Altri As Global.System.Data.DataColumn
        
        Private dcN8ReddPerdA As Global.System.Data.DataColumn
        
        Private dcN8RitAccA As Global.System.Data.DataColumn
        
        Private dcN8ImpEstA As Global.System.Data.DataColumn
        
        Private dcN8AltriA As Global.System.Data.DataColumn
        
        Private dcN8ReddPerdB As Global.System.Data.DataColumn
        
        Private dcN8RitAccB As Global.System.Data.DataColumn
        
        Private dcN8ImpEstB As Global.System.Data.DataColumn
        
        Private dcN8AltriB As Global.System.Data.DataColumn
        
        Private dcN9ReddPerd As Global.System.Data.DataColumn
        
        Private dcN9RitAcc As Global.System.Data.DataColumn
        
        Private dcN9ImpEst As Global.System.Data.DataColumn
        
        Private dcN10ReddPerd As Global.System.Data.DataColumn
        
        Private dcTotReddPer As Global.System.Data.DataColumn
        
        Private dcTotRitAcc As Global.System.Data.DataColumn
        
        Private dcTotImpPag As Global.System.Data.DataColumn
        
        Private dcTotAltri As Global.System.Data.DataColumn
        
        Private dcN11ReddPerd As Global.System.Data.DataColumn
        
        Private dcN11RitAcc As Global.System.Data.DataColumn
        
        Private dcSezM As Global.System.Data.DataColumn
        
        Private dcTassSepAcc As Global.System.Data.DataColumn
        
        Private dcN12 As Global.System.Data.DataColumn
        
        Private dcN13daRF As Global.System.Data.DataColumn
        
        Private dcN13daRG As Global.System.Data.DataColumn
        
        Private dcN13daRH As Global.System.Data.DataColumn
        
        Private dcN13 As Global.System.Data.DataColumn
        
        Private dcN14DaRGPerd As Global.System.Data.DataColumn
        
        Private dcN14DaRFPerd As Global.System.Data.DataColumn
        
        Private dcN14DaRFPerdIll As Global.System.Data.DataColumn
        
        Private dcN14DaRD15Perd As Global.System.Data.DataColumn
        
        Private dcN14DaRF64Perd As Global.System.Data.DataColumn
        
        Private dcN14DaRG32Perd As Global.System.Data.DataColumn
        
        Private dcN14DaRH10Perd As Global.System.Data.DataColumn
        
        Private dcN14DiPeriodo As Global.System.Data.DataColumn
        
        Private dcN14Piena As Global.System.Data.DataColumn
        
        Private dcN14LavAut As Global.System.Data.DataColumn
        
        Private dcN15RipCFC As Global.System.Data.DataColumn
        
        Private dcN15c1 As Global.System.Data.DataColumn
        
        Private dcN15c2 As Global.System.Data.DataColumn
        
        Private dcN15c3 As Global.System.Data.DataColumn
        
        Private dcN15UtiDistr_Ires As Global.System.Data.DataColumn
        
        Private dcN15c4 As Global.System.Data.DataColumn
        
        Private dcN18c1 As Global.System.Data.DataColumn
        
        Private dcN18c2 As Global.System.Data.DataColumn
        
        Private dcN18c3 As Global.System.Data.DataColumn
        
        Private dcN18c4 As Global.System.Data.DataColumn
        
        Private dcN18c5 As Global.System.Data.DataColumn
        
        Private dcN18c6 As Global.System.Data.DataColumn
        
        Private dcN18c7 As Global.System.Data.DataColumn
        
        Private dcN22c1 As Global.System.Data.DataColumn
        
        Private dcN22c2 As Global.System.Data.DataColumn
        
        Private dcCreImp_RF As Global.System.Data.DataColumn
        
        Private dcCreImp_RG As Global.System.Data.DataColumn
        
        Private dcCreImp_RH As Global.System.Data.DataColumn
        
        Private dcCreImp_Altro As Global.System.Data.DataColumn
        
        Private dcCreImp_Tot As Global.System.Data.DataColumn
        
        Private dcAltriCre_RF As Global.System.Data.DataColumn
        
        Private dcAltriCre_RG As Global.System.Data.DataColumn
        
        Private dcAltriCre_RH As Global.System.Data.DataColumn
        
        Private dcAltriCre_Altro As Global.System.Data.DataColumn
        
        Private dcAltriCre_Tot As Global.System.Data.DataColumn
        
        Private dcRiten70 As Global.System.Data.DataColumn
        
        Private dcCreImpAreeSva As Global.System.Data.DataColumn
        
        Private dcRappAgenzia As Global.System.Data.DataColumn
        
        Private dcRappAgenziaRit As Global.System.Data.DataColumn
        
        Private dcReddRic As Global.System.Data.DataColumn
        
        Private dcImpSosDedEx As Global.System.Data.DataColumn
        
        Private dcRitAcc As Global.System.Data.DataColumn
        
        Private dcTotReddEsZFU As Global.System.Data.DataColumn
        
        Private dcTotReddZES As Global.System.Data.DataColumn
        
        Private dcProvNolImbar As Global.System.Data.DataColumn
        
        Private dcUtiliSocSem As Global.System.Data.DataColumn
        
        Private dcUtiliSocSemDiCuiDed As Global.System.Data.DataColumn
        
        Private dcReddDom As Global.System.Data.DataColumn
        
        Private dcReddAgr As Global.System.Data.DataColumn
        
        Private dcMaggReddDom As Global.System.Data.DataColumn
        
        Private dcMaggReddAgr As Global.System.Data.DataColumn
        
        Private dcCapitSoc As Global.System.Data.DataColumn
        
        Private dcCalcPerd As Global.System.Data.DataColumn
        
        Private dcReddPerdOrd As Global.System.Data.DataColumn
        
        Private dcReddPerdSempl As Global.System.Data.DataColumn
        
        Private dcLavAut As Global.System.Data.DataColumn
        
        Private dcAllev As Global.System.Data.DataColumn
        
        Private dcPartImpresa As Global.System.Data.DataColumn
        
        Private dcPartAssPro As Global.System.Data.DataColumn
        
        Private dcPartSocSempl As Global.System.Data.DataColumn
        
        Private dcTotaleRid As Global.System.Data.DataColumn
        
        Private dcCalc_Perd As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiD As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiH As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiJ As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiF As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiG As Global.System.Data.DataColumn
        
        Private dcPerd_ZFU_F As Global.System.Data.DataColumn
        
        Private dcPerd_ZFU_G As Global.System.Data.DataColumn
        
        Private dcPerd_ZFU_H As Global.System.Data.DataColumn
        
        Private dcPerd_NoLimitF As Global.System.Data.DataColumn
        
        Private dcPerd_NoLimitG As Global.System.Data.DataColumn
        
        Private dcPerd_NoLimitH As Global.System.Data.DataColumn
        
        Private dcPerdPrecLim As Global.System.Data.DataColumn
        
        Private dcPerdPrecPiena As Global.System.Data.DataColumn
        
        Private dcPerdQuaRVLim As Global.System.Data.DataColumn
        
        Private dcPerdQuaRVPiena As Global.System.Data.DataColumn
        
        Private dcPerd_RH_Prov As Global.System.Data.DataColumn
        
        Private dcPerd_RH_F As Global.System.Data.DataColumn
        
        Private dcPerd_RH_G As Global.System.Data.DataColumn
        
        Private dcPerd_RH_D As Global.System.Data.DataColumn
        
        Private dcPerd_RH_Res As Global.System.Data.DataColumn
        
        Private dcPerd_RF_Prov As Global.System.Data.DataColumn
        
        Private dcPerd_RF_D As Global.System.Data.DataColumn
        
        Private dcPerd_RF_H As Global.System.Data.DataColumn
        
        Private dcPerd_RF_Res As Global.System.Data.DataColumn
        
        Private dcPerd_RG_Prov As Global.System.Data.DataColumn
        
        Private dcPerd_RG_D As Global.System.Data.DataColumn
        
        Private dcPerd_RG_H As Global.System.Data.DataColumn
        
        Private dcPerd_RG_Res As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c5_Prov As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c5_H As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c5_Res As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c6_Prov As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c6_H As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c6_Res As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c7_Prov As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c7_F As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c7_G As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c7_Res As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_Prov As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_J As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_F As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_G As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_D As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_H As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_Res As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_Prov As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_J As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_F As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_G As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_D As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_H As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_Res As Global.System.Data.DataColumn
        
        Private dcTotPerdite1 As Global.System.Data.DataColumn
        
        Private dcTotPerdite2 As Global.System.Data.DataColumn
        
        Private dcTotPerdite3 As Global.System.Data.DataColumn
        
        Private dcTotPerdite4 As Global.System.Data.DataColumn
        
        Private dcTotPerdite5 As Global.System.Data.DataColumn
        
        Private dcTotPerdite6 As Global.System.Data.DataColumn
        
        Private dcTotPerdite7 As Global.System.Data.DataColumn
        
        Private dcCalcS5PerdLim As Global.System.Data.DataColumn
        
        Private dcS5PerdLim As Global.System.Data.DataColumn
        
        Private dcCalcS6PerdPiena As Global.System.Data.DataColumn
        
        Private dcS6PerdPiena As Global.System.Data.DataColumn
        
        Private dcRS_MaggCorrRF As Global.System.Data.DataColumn
        
        Private dcRS_ImpostaRF As Global.System.Data.DataColumn
        
        Private dcRS_MaggCorrRG As Global.System.Data.DataColumn
        
        Private dcRS_ImpostaRG As Global.System.Data.DataColumn
        
        Private dcRS_MaggCorrRE As Global.System.Data.DataColumn
        
        Private dcRS_ImpostaRE As Global.System.Data.DataColumn
        
        Private dcRS_MaggCorrRQ80 As Global.System.Data.DataColumn
        
        Private dcRS_ImpostaRQ80 As Global.System.Data.DataColumn
        
        Private dcCalc_Perd_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiD_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiH_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiJ_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiF_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiG_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_NoLimitF_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_NoLimitG_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_NoLimitH_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RH_Prov_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RH_F_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RH_G_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RH_D_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RH_Res_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RF_Prov_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RF_D_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RF_H_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RF_Res_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RG_Prov_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RG_D_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RG_H_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RG_Res_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c5_Prov_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c5_H_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c5_Res_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c6_Prov_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c6_H_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c6_Res_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c7_Prov_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c7_F_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c7_G_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c7_Res_I As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_Prov_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_J_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_F_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_G_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_D_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_H_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_Res_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_Prov_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_J_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_F_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_G_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_D_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_H_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_Res_Ires As Global.System.Data.DataColumn
        
        Private dcTotPerdite1_Ires As Global.System.Data.DataColumn
        
        Private dcTotPerdite2_Ires As Global.System.Data.DataColumn
        
        Private dcTotPerdite3_Ires As Global.System.Data.DataColumn
        
        Private dcTotPerdite4_Ires As Global.System.Data.DataColumn
        
        Private dcTotPerdite5_Ires As Global.System.Data.DataColumn
        
        Private dcTotPerdite6_Ires As Global.System.Data.DataColumn
        
        Private dcTotPerdite7_Ires As Global.System.Data.DataColumn
        
        Private dcN16Somme As Global.System.Data.DataColumn
        
        Private dcN16Contr As Global.System.Data.DataColumn
        
        Private dcN16Inden As Global.System.Data.DataColumn
        
        Private dcN16Enasarco As Global.System.Data.DataColumn
        
        Private dcN16c1 As Global.System.Data.DataColumn
        
        Private dcN16c2 As Global.System.Data.DataColumn
        
        Private dcN17MutuiAgr As Global.System.Data.DataColumn
        
        Private dcN17MutuiAgrNew As Global.System.Data.DataColumn
        
        Private dcN17MutuiImm As Global.System.Data.DataColumn
        
        Private dcN17MutuiMan As Global.System.Data.DataColumn
        
        Private dcN17Spese As Global.System.Data.DataColumn
        
        Private dcN17ErogStudio As Global.System.Data.DataColumn
        
        Private dcN17ErogSpett As Global.System.Data.DataColumn
        
        Private dcN17ErogMusic As Global.System.Data.DataColumn
        
        Private dcN17ErogSocc As Global.System.Data.DataColumn
        
        Private dcN17ErogVenezia As Global.System.Data.DataColumn
        
        Private dcN17ErogCalamStraord As Global.System.Data.DataColumn
        
        Private dcN17AltriOneri As Global.System.Data.DataColumn
        
        Private dcN17Verde As Global.System.Data.DataColumn
        
        Private dcN17VerdeCond As Global.System.Data.DataColumn
        
        Private dcN17ErogONLUS As Global.System.Data.DataColumn
        
        Private dcN17ErogOV As Global.System.Data.DataColumn
        
        Private dcN17c1 As Global.System.Data.DataColumn
        
        Private dcN17c2 As Global.System.Data.DataColumn
        
        Private dcN17c3 As Global.System.Data.DataColumn
        
        Private dcN17c4 As Global.System.Data.DataColumn
        
        Private dcN17c5 As Global.System.Data.DataColumn
        
        Private dcN17c6 As Global.System.Data.DataColumn
        
        Private dcN17c7 As Global.System.Data.DataColumn
        
        Private dcN17c8 As Global.System.Data.DataColumn
        
        Private dcN17c9 As Global.System.Data.DataColumn
        
        Private dcN17c10 As Global.System.Data.DataColumn
        
        Private dcN17c11 As Global.System.Data.DataColumn
        
        Private dcN17c12 As Global.System.Data.DataColumn
        
        Private dcN17c13 As Global.System.Data.DataColumn
        
        Private dcN17c14 As Global.System.Data.DataColumn
        
        Private dcN17c15 As Global.System.Data.DataColumn
        
        Private dcN17c16 As Global.System.Data.DataColumn
        
        Private dcN17c17 As Global.System.Data.DataColumn
        
        Private dcN17c18 As Global.System.Data.DataColumn
        
        Private dcN17c19 As Global.System.Data.DataColumn
        
        Private dcNumModRN17_11_19A As Global.System.Data.DataColumn
        
        Private dcN17c20 As Global.System.Data.DataColumn
        
        Private dcN17c21 As Global.System.Data.DataColumn
        
        Private dcN17c22 As Global.System.Data.DataColumn
        
        Private dcN17c23 As Global.System.Data.DataColumn
        
        Private dcN17c24 As Global.System.Data.DataColumn
        
        Private dcNumModRN17_24_24C As Global.System.Data.DataColumn
        
        Private dcN17c25 As Global.System.Data.DataColumn
        
        Private dcN17c26 As Global.System.Data.DataColumn
        
        Private dcN17c27 As Global.System.Data.DataColumn
        
        Private dcN17c28 As Global.System.Data.DataColumn
        
        Private dcN17c29 As Global.System.Data.DataColumn
        
        Private dcN17c30 As Global.System.Data.DataColumn
        
        Private dcN17c31 As Global.System.Data.DataColumn
        
        Private dcN17c32 As Global.System.Data.DataColumn
        
        Private dcN17c33 As Global.System.Data.DataColumn
        
        Private dcN17c34 As Global.System.Data.DataColumn
        
        Private dcN17c35 As Global.System.Data.DataColumn
        
        Private dcNumModRN17_33_35A As Global.System.Data.DataColumn
        
        Private dcN17c36 As Global.System.Data.DataColumn
        
        Private dcN17c37 As Global.System.Data.DataColumn
        
        Private dcN17c38 As Global.System.Data.DataColumn
        
        Private dcN17c39 As Global.System.Data.DataColumn
        
        Private dcN17c40 As Global.System.Data.DataColumn
        
        Private dcN17c41 As Global.System.Data.DataColumn
        
        Private dcN17c42 As Global.System.Data.DataColumn
        
        Private dcN17c43 As Global.System.Data.DataColumn
        
        Private dcN19c1 As Global.System.Data.DataColumn
        
        Private dcN19c2 As Global.System.Data.DataColumn
        
        Private dcN19c3 As Global.System.Data.DataColumn
        
        Private dcN19c4 As Global.System.Data.DataColumn
        
        Private dcN19c5 As Global.System.Data.DataColumn
        
        Private dcN19c6 As Global.System.Data.DataColumn
        
        Private dcN20c1 As Global.System.Data.DataColumn
        
        Private dcN20c2 As Global.System.Data.DataColumn
        
        Private dcN20c3 As Global.System.Data.DataColumn
        
        Private dcN20c4 As Global.System.Data.DataColumn
        
        Private dcN20c5 As Global.System.Data.DataColumn
        
        Private dcN20c6 As Global.System.Data.DataColumn
        
        Private dcN21 As Global.System.Data.DataColumn
        
        Private dcN21c2 As Global.System.Data.DataColumn
        
        Private dcN23 As Global.System.Data.DataColumn
        
        Private dcN24 As Global.System.Data.DataColumn
        
        Private dcN25 As Global.System.Data.DataColumn
        
        Private dcN26c1 As Global.System.Data.DataColumn
        
        Private dcN26c2 As Global.System.Data.DataColumn
        
        Private dcN26c3 As Global.System.Data.DataColumn
        
        Private dcN26c4_DaSP As Global.System.Data.DataColumn
        
        Private dcN26c4_Altri As Global.System.Data.DataColumn
        
        Private dcN26c4 As Global.System.Data.DataColumn
        
        Private dcN26c5 As Global.System.Data.DataColumn
        
        Private dcN26DiCui60 As Global.System.Data.DataColumn
        
        Private dcN26DiCui30 As Global.System.Data.DataColumn
        
        Private dcN26c6 As Global.System.Data.DataColumn
        
        Private dcN26c7 As Global.System.Data.DataColumn
        
        Private dcNumRighiS41 As Global.System.Data.DataColumn
        
        Private dcS41TotRit As Global.System.Data.DataColumn
        
        Private dcDedAceCredDaRest As Global.System.Data.DataColumn
        
        Private dcDedAceSpettante As Global.System.Data.DataColumn
        
        Private dcDedAceResDichOld As Global.System.Data.DataColumn
        
        Private dcDedAceResPrecDich_F As Global.System.Data.DataColumn
        
        Private dcDedAceResPrecDich As Global.System.Data.DataColumn
        
        Private dcDedAceRicevuto As Global.System.Data.DataColumn
        
        Private dcDedAceCompensato As Global.System.Data.DataColumn
        
        Private dcDedAceAttribuito As Global.System.Data.DataColumn
        
        Private dcDedAceCeduto As Global.System.Data.DataColumn
        
        Private dcDedAceRimborso As Global.System.Data.DataColumn
        
        Private dcDedAceTraspCons As Global.System.Data.DataColumn
        
        Private dcDedAceResiduo As Global.System.Data.DataColumn
        
        Private dcDedAceRiversato As Global.System.Data.DataColumn
        
        Private dcS45Incr As Global.System.Data.DataColumn
        
        Private dcS45Decr As Global.System.Data.DataColumn
        
        Private dcS45Rid As Global.System.Data.DataColumn
        
        Private dcS45Diff As Global.System.Data.DataColumn
        
        Private dcS45PatrNettoCalc As Global.System.Data.DataColumn
        
        Private dcS45PatrNetto As Global.System.Data.DataColumn
        
        Private dcS45Flag As Global.System.Data.DataColumn
        
        Private dcS45GG As Global.System.Data.DataColumn
        
        Private dcS45MinImp As Global.System.Data.DataColumn
        
        Private dcS45Rend As Global.System.Data.DataColumn
        
        Private dcS45DaRV As Global.System.Data.DataColumn
        
        Private dcS45TotRendAttr As Global.System.Data.DataColumn
        
        Private dcS45RendTot As Global.System.Data.DataColumn
        
        Private dcS45EccCreIrap As Global.System.Data.DataColumn
        
        Private dcS45EccAttr As Global.System.Data.DataColumn
        
        Private dcS45RecACEInn As Global.System.Data.DataColumn
        
        Private dcS45ParIva As Global.System.Data.DataColumn
        
        Private dcS46c1 As Global.System.Data.DataColumn
        
        Private dcS46c2 As Global.System.Data.DataColumn
        
        Private dcS46c3 As Global.System.Data.DataColumn
        
        Private dcS46c4 As Global.System.Data.DataColumn
        
        Private dcS46c5 As Global.System.Data.DataColumn
        
        Private dcS46c6 As Global.System.Data.DataColumn
        
        Private dcS46c7 As Global.System.Data.DataColumn
        
        Private dcS46c8 As Global.System.Data.DataColumn
        
        Private dcS46c9 As Global.System.Data.DataColumn
        
        Private dcS46c10 As Global.System.Data.DataColumn
        
        Private dcS46c11 As Global.System.Data.DataColumn
        
        Private dcRJ_DedACE As Global.System.Data.DataColumn
        
        Private dcRF_DedACE As Global.System.Data.DataColumn
        
        Private dcRG_DedACE As Global.System.Data.DataColumn
        
        Private dcRH_DedACE As Global.System.Data.DataColumn
        
        Private dcRD_DedACE As Global.System.Data.DataColumn
        
        Private dcRJ_ACE As Global.System.Data.DataColumn
        
        Private dcRF_ACE As Global.System.Data.DataColumn
        
        Private dcRG_ACE As Global.System.Data.DataColumn
        
        Private dcRH_ACE As Global.System.Data.DataColumn
        
        Private dcRD_ACE As Global.System.Data.DataColumn
        
        Private dcTotUtil As Global.System.Data.DataColumn
        
        Private dcResiduo_ACE As Global.System.Data.DataColumn
        
        Private dcNumModStartup As Global.System.Data.DataColumn
        
        Private dcS124DetrTotStartUp As Global.System.Data.DataColumn
        
        Private dcS124DetrTotPM As Global.System.Data.DataColumn
        
        Private dcS124TotInv As Global.System.Data.DataColumn
        
        Private dcS124 As Global.System.Data.DataColumn
        
        Private dcRF_Z As Global.System.Data.DataColumn
        
        Private dcRG_Z As Global.System.Data.DataColumn
        
        Private dcDiCuiIll_Z As Global.System.Data.DataColumn
        
        Private dcRH11_Z As Global.System.Data.DataColumn
        
        Private dcNumModZoneFranche As Global.System.Data.DataColumn
        
        Private dcReddEsRF_Z As Global.System.Data.DataColumn
        
        Private dcReddEsRG_Z As Global.System.Data.DataColumn
        
        Private dcReddEsRH_Z As Global.System.Data.DataColumn
        
        Private dcReddEsRE_Z As Global.System.Data.DataColumn
        
        Private dcPerdRF_Z As Global.System.Data.DataColumn
        
        Private dcPerdRG_Z As Global.System.Data.DataColumn
        
        Private dcPerdRH_Z As Global.System.Data.DataColumn
        
        Private dcPerdRE As Global.System.Data.DataColumn
        
        Private dcPerdRHDiCuiIll_Z As Global.System.Data.DataColumn
        
        Private dcS134TraspStrada As Global.System.Data.DataColumn
        
        Private dcS134LimDed As Global.System.Data.DataColumn
        
        Private dcS134TotDip As Global.System.Data.DataColumn
        
        Private dcS134GG As Global.System.Data.DataColumn
        
        Private dcS134LimMaxDed As Global.System.Data.DataColumn
        
        Private dcS134TotRedEsFruito As Global.System.Data.DataColumn
        
        Private dcS134LimMaxDedRes As Global.System.Data.DataColumn
        
        Private dcS411 As Global.System.Data.DataColumn
        
        Private dcCalc_Estero As Global.System.Data.DataColumn
        
        Private dcR1_Anno As Global.System.Data.DataColumn
        
        Private dcR1_CodEst As Global.System.Data.DataColumn
        
        Private dcR1_RedEst As Global.System.Data.DataColumn
        
        Private dcR1_ImpEst As Global.System.Data.DataColumn
        
        Private dcR1_FigEst As Global.System.Data.DataColumn
        
        Private dcR1_ImpFig As Global.System.Data.DataColumn
        
        Private dcR1_QuaRifEst As Global.System.Data.DataColumn
        
        Private dcR2_Anno As Global.System.Data.DataColumn
        
        Private dcR2_CodEst As Global.System.Data.DataColumn
        
        Private dcR2_RedEst As Global.System.Data.DataColumn
        
        Private dcR2_ImpEst As Global.System.Data.DataColumn
        
        Private dcR2_FigEst As Global.System.Data.DataColumn
        
        Private dcR2_ImpFig As Global.System.Data.DataColumn
        
        Private dcR2_QuaRifEst As Global.System.Data.DataColumn
        
        Private dcR3_Anno As Global.System.Data.DataColumn
        
        Private dcR3_CodEst As Global.System.Data.DataColumn
        
        Private dcR3_RedEst As Global.System.Data.DataColumn
        
        Private dcR3_ImpEst As Global.System.Data.DataColumn
        
        Private dcR3_FigEst As Global.System.Data.DataColumn
        
        Private dcR3_ImpFig As Global.System.Data.DataColumn
        
        Private dcR3_QuaRifEst As Global.System.Data.DataColumn
        
        Private dcR4_Anno As Global.System.Data.DataColumn
        
        Private dcR4_CodEst As Global.System.Data.DataColumn
        
        Private dcR4_RedEst As Global.System.Data.DataColumn
        
        Private dcR4_ImpEst As Global.System.Data.DataColumn
        
        Private dcR4_FigEst As Global.System.Data.DataColumn
        
        Private dcR4_ImpFig As Global.System.Data.DataColumn
        
        Private dcR4_QuaRifEst As Global.System.Data.DataColumn
        
        Private dcTotRedEst As Global.System.Data.DataColumn
        
        Private dcTotImpEst As Global.System.Data.DataColumn
        
        Private dcTotFigEst As Global.System.Data.DataColumn
        
        Private dcTotImpFig As Global.System.Data.DataColumn
        
        Private dcRipRM As Global.System.Data.DataColumn
        
        Private dcR1_CodFisCont As Global.System.Data.DataColumn
        
        Private dcR1_Denom1 As Global.System.Data.DataColumn
        
        Private dcR1_SoggNoRes As Global.System.Data.DataColumn
        
        Private dcR1_Reddito As Global.System.Data.DataColumn
        
        Private dcR1_ImpEstCorr As Global.System.Data.DataColumn
        
        Private dcR1_ImpEstPrec As Global.System.Data.DataColumn
        
        Private dcR1_UtiDistr As Global.System.Data.DataColumn
        
        Private dcR1_Imposta As Global.System.Data.DataColumn
        
        Private dcR1_QuaRif As Global.System.Data.DataColumn
        
        Private dcR2_CodFisCont As Global.System.Data.DataColumn
        
        Private dcR2_Denom1 As Global.System.Data.DataColumn
        
        Private dcR2_SoggNoRes As Global.System.Data.DataColumn
        
        Private dcR2_Reddito As Global.System.Data.DataColumn
        
        Private dcR2_ImpEstCorr As Global.System.Data.DataColumn
        
        Private dcR2_ImpEstPrec As Global.System.Data.DataColumn
        
        Private dcR2_UtiDistr As Global.System.Data.DataColumn
        
        Private dcR2_Imposta As Global.System.Data.DataColumn
        
        Private dcR2_QuaRif As Global.System.Data.DataColumn
        
        Private dcR3_CodFisCont As Global.System.Data.DataColumn
        
        Private dcR3_Denom1 As Global.System.Data.DataColumn
        
        Private dcR3_SoggNoRes As Global.System.Data.DataColumn
        
        Private dcR3_Reddito As Global.System.Data.DataColumn
        
        Private dcR3_ImpEstCorr As Global.System.Data.DataColumn
        
        Private dcR3_ImpEstPrec As Global.System.Data.DataColumn
        
        Private dcR3_UtiDistr As Global.System.Data.DataColumn
        
        Private dcR3_Imposta As Global.System.Data.DataColumn
        
        Private dcR3_QuaRif As Global.System.Data.DataColumn
        
        Private dcR4_CodFisCont As Global.System.Data.DataColumn
        
        Private dcR4_Denom1 As Global.System.Data.DataColumn
        
        Private dcR4_SoggNoRes As Global.System.Data.DataColumn
        
        Private dcR4_Reddito As Global.System.Data.DataColumn
        
        Private dcR4_ImpEstCorr As Global.System.Data.DataColumn
        
        Private dcR4_ImpEstPrec As Global.System.Data.DataColumn
        
        Private dcR4_UtiDistr As Global.System.Data.DataColumn
        
        Private dcR4_Imposta As Global.System.Data.DataColumn
        
        Private dcR4_QuaRif As Global.System.Data.DataColumn
        
        Private dcReddMinRidRF As Global.System.Data.DataColumn
        
        Private dcReddMinRidRG As Global.System.Data.DataColumn
        
        Private dcReddMinRidRH As Global.System.Data.DataColumn
        
        Private dcReddMinRidTOT As Global.System.Data.DataColumn
        
        Private dcN14DaRGPerd_Ires As Global.System.Data.DataColumn
        
        Private dcN14DaRFPerd_Ires As Global.System.Data.DataColumn
        
        Private dcN14DaRFPerdIll_Ires As Global.System.Data.DataColumn
        
        Private dcN14DaRD15Perd_Ires As Global.System.Data.DataColumn
        
        Private dcN14DaRF64Perd_Ires As Global.System.Data.DataColumn
        
        Private dcN14DaRG32Perd_Ires As Global.System.Data.DataColumn
        
        Private dcN14DaRH10Perd_Ires As Global.System.Data.DataColumn
        
        Private dcN14DiPeriodo_Ires As Global.System.Data.DataColumn
        
        Private dcN14Piena_Ires As Global.System.Data.DataColumn
        
        Private dcN14LavAut_Ires As Global.System.Data.DataColumn
        
        Private dcS45ReddImpr_Ires As Global.System.Data.DataColumn
        
        Private dcS45RendUt_Ires As Global.System.Data.DataColumn
        
        Private dcS45EccCreIrap_Ires As Global.System.Data.DataColumn
        
        Private dcS45EccAttr_Ires As Global.System.Data.DataColumn
        
        Private dcRJ_DedACE_Ires As Global.System.Data.DataColumn
        
        Private dcRF_DedACE_Ires As Global.System.Data.DataColumn
        
        Private dcRG_DedACE_Ires As Global.System.Data.DataColumn
        
        Private dcRH_DedACE_Ires As Global.System.Data.DataColumn
        
        Private dcRD_DedACE_Ires As Global.System.Data.DataColumn
        
        Private dcRJ_ACE_Ires As Global.System.Data.DataColumn
        
        Private dcRF_ACE_Ires As Global.System.Data.DataColumn
        
        Private dcRG_ACE_Ires As Global.System.Data.DataColumn
        
        Private dcRH_ACE_Ires As Global.System.Data.DataColumn
        
        Private dcRD_ACE_Ires As Global.System.Data.DataColumn
        
        Private dcTotUtil_Ires As Global.System.Data.DataColumn
        
        Private dcResiduo_ACE_Ires As Global.System.Data.DataColumn
        
        Private dcS11_Provenienza As Global.System.Data.DataColumn
        
        Private dcN1NoAde_Ires As Global.System.Data.DataColumn
        
        Private dcN2NoAde_Ires As Global.System.Data.DataColumn
        
        Private dcN8DaRH As Global.System.Data.DataColumn
        
        Private dcS41TotRitRG As Global.System.Data.DataColumn
        
        Private dcS41TotRitRD As Global.System.Data.DataColumn
        
        Private dcN1DaRF As Global.System.Data.DataColumn
        
        Private dcN2DaRG As Global.System.Data.DataColumn
        
        Private dcN5DaRD As Global.System.Data.DataColumn
        
        Private dcN21_Ires As Global.System.Data.DataColumn
        
        Private dcRF_Z_Ires As Global.System.Data.DataColumn
        
        Private dcRG_Z_Ires As Global.System.Data.DataColumn
        
        Private dcRH11_Z_Ires As Global.System.Data.DataColumn
        
        Private dcN8DaRH_Ires As Global.System.Data.DataColumn
        
        Private dcCalcN13 As Global.System.Data.DataColumn
        
        Private dcCalcN14DiPeriodo As Global.System.Data.DataColumn
        
        Private dcCalcN14Piena As Global.System.Data.DataColumn
        
        Private dcCalcN14LavAut As Global.System.Data.DataColumn
        
        Private dcN19c1_2 As Global.System.Data.DataColumn
        
        Private dcN19c2_2 As Global.System.Data.DataColumn
        
        Private dcN19c3_2 As Global.System.Data.DataColumn
        
        Private dcN19c4_2 As Global.System.Data.DataColumn
        
        Private dcN19c5_2 As Global.System.Data.DataColumn
        
        Private dcN19c6_2 As Global.System.Data.DataColumn
        
        Private dcN20c1_2 As Global.System.Data.DataColumn
        
        Private dcN20c2_2 As Global.System.Data.DataColumn
        
        Private dcN20c3_2 As Global.System.Data.DataColumn
        
        Private dcN20c4_2 As Global.System.Data.DataColumn
        
        Private dcN20c5_2 As Global.System.Data.DataColumn
        
        Private dcN20c6_2 As Global.System.Data.DataColumn
        
        Private dcN16SommeTra As Global.System.Data.DataColumn
        
        Private dcN16ContrTra As Global.System.Data.DataColumn
        
        Private dcN16IndenTra As Global.System.Data.DataColumn
        
        Private dcN16EnasarcoTra As Global.System.Data.DataColumn
        
        Private dcN16c1Tra As Global.System.Data.DataColumn
        
        Private dcN17MutuiAgrTra As Global.System.Data.DataColumn
        
        Private dcN17MutuiAgrNewTra As Global.System.Data.DataColumn
        
        Private dcN17MutuiImmTra As Global.System.Data.DataColumn
        
        Private dcN17MutuiManTra As Global.System.Data.DataColumn
        
        Private dcN17SpeseTra As Global.System.Data.DataColumn
        
        Private dcN17ErogStudioTra As Global.System.Data.DataColumn
        
        Private dcN17ErogSpettTra As Global.System.Data.DataColumn
        
        Private dcN17ErogMusicTra As Global.System.Data.DataColumn
        
        Private dcN17ErogSoccTra As Global.System.Data.DataColumn
        
        Private dcN17ErogVeneziaTra As Global.System.Data.DataColumn
        
        Private dcN17ErogCalamStraTra As Global.System.Data.DataColumn
        
        Private dcN17AltriOneriTra As Global.System.Data.DataColumn
        
        Private dcN17c10Tra As Global.System.Data.DataColumn
        
        Private dcN17c20Tra As Global.System.Data.DataColumn
        
        Private dcN17c21Tra As Global.System.Data.DataColumn
        
        Private dcN17c22Tra As Global.System.Data.DataColumn
        
        Private dcN17c23Tra As Global.System.Data.DataColumn
        
        Private dcN17c26Tra As Global.System.Data.DataColumn
        
        Private dcN17ErogONLUSTra As Global.System.Data.DataColumn
        
        Private dcN17ErogOVTra As Global.System.Data.DataColumn
        
        Private dcN18c7Tra As Global.System.Data.DataColumn
        
        Private dcN23Tra As Global.System.Data.DataColumn
        
        Private dcN24Tra As Global.System.Data.DataColumn
        
        Private dcN25Tra As Global.System.Data.DataColumn
        
        Private dcProvNolImbarTra As Global.System.Data.DataColumn
        
        Private dcN16SommeMan As Global.System.Data.DataColumn
        
        Private dcN16ContrMan As Global.System.Data.DataColumn
        
        Private dcN16IndenMan As Global.System.Data.DataColumn
        
        Private dcN16EnasarcoMan As Global.System.Data.DataColumn
        
        Private dcN16c1Man As Global.System.Data.DataColumn
        
        Private dcN17MutuiAgrMan As Global.System.Data.DataColumn
        
        Private dcN17MutuiAgrNewMan As Global.System.Data.DataColumn
        
        Private dcN17MutuiImmMan As Global.System.Data.DataColumn
        
        Private dcN17MutuiManMan As Global.System.Data.DataColumn
        
        Private dcN17SpeseMan As Global.System.Data.DataColumn
        
        Private dcN17ErogStudioMan As Global.System.Data.DataColumn
        
        Private dcN17ErogSpettMan As Global.System.Data.DataColumn
        
        Private dcN17ErogMusicMan As Global.System.Data.DataColumn
        
        Private dcN17ErogSoccMan As Global.System.Data.DataColumn
        
        Private dcN17ErogVeneziaMan As Global.System.Data.DataColumn
        
        Private dcN17ErogCalamStraMan As Global.System.Data.DataColumn
        
        Private dcN17AltriOneriMan As Global.System.Data.DataColumn
        
        Private dcN17c10Man As Global.System.Data.DataColumn
        
        Private dcN17c20Man As Global.System.Data.DataColumn
        
        Private dcN17c21Man As Global.System.Data.DataColumn
        
        Private dcN17c22Man As Global.System.Data.DataColumn
        
        Private dcN17c23Man As Global.System.Data.DataColumn
        
        Private dcN17c26Man As Global.System.Data.DataColumn
        
        Private dcN17ErogONLUSMan As Global.System.Data.DataColumn
        
        Private dcN17ErogOVMan As Global.System.Data.DataColumn
        
        Private dcN18c7Man As Global.System.Data.DataColumn
        
        Private dcN23Man As Global.System.Data.DataColumn
        
        Private dcN24Man As Global.System.Data.DataColumn
        
        Private dcN25Man As Global.System.Data.DataColumn
        
        Private dcProvNolImbarMan As Global.System.Data.DataColumn
        
        Private dcN22c1TR As Global.System.Data.DataColumn
        
        Private dcN22c2TR As Global.System.Data.DataColumn
        
        Private dcProvNolImbarRF As Global.System.Data.DataColumn
        
        Private dcPerd_N14_IlliImp As Global.System.Data.DataColumn
        
        Private dcPerdN14IlliImp_Ires As Global.System.Data.DataColumn
        
        Private dcCalcN14DiPeriodo_Acc As Global.System.Data.DataColumn
        
        Private dcCalcN14Piena_Acc As Global.System.Data.DataColumn
        
        Private dcCalcN14LavAut_Acc As Global.System.Data.DataColumn
        
        Private dcCalcPerdRHDiCuiIll_Z As Global.System.Data.DataColumn
        
        Private dcCalcPerdRH_Z As Global.System.Data.DataColumn
        
        Private dcForzaQuadroSocNoOp As Global.System.Data.DataColumn
        
        Private dcS11_Impegno As Global.System.Data.DataColumn
        
        Private dcS11_SoggNoObblComp As Global.System.Data.DataColumn
        
        Private dcS11_Esclusione As Global.System.Data.DataColumn
        
        Private dcS11_CausaDisap As Global.System.Data.DataColumn
        
        Private dcS11_SocNonOp As Global.System.Data.DataColumn
        
        Private dcS11_Irap As Global.System.Data.DataColumn
        
        Private dcS11_IVA As Global.System.Data.DataColumn
        
        Private dcS11_CasiPar As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_GG As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_Beni As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_ImmA10 As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_ImmAb As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_Imm As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_Altre As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_Ricavi As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_IncRim As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_Prov As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_Comuni As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_GG As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_Beni As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_ImmA10 As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_ImmAb As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_Imm As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_Altre As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_Ricavi As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_IncRim As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_Prov As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_Comuni As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_GG As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_Beni As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_ImmA10 As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_ImmAb As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_Imm As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_Altre As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_Ricavi As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_IncRim As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_Prov As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_Comuni As Global.System.Data.DataColumn
        
        Private dcMed_Beni As Global.System.Data.DataColumn
        
        Private dcMed_ImmA10 As Global.System.Data.DataColumn
        
        Private dcMed_ImmAb As Global.System.Data.DataColumn
        
        Private dcMed_Imm As Global.System.Data.DataColumn
        
        Private dcMed_Altre As Global.System.Data.DataColumn
        
        Private dcMed_Ricavi As Global.System.Data.DataColumn
        
        Private dcMed_IncRim As Global.System.Data.DataColumn
        
        Private dcMed_Prov As Global.System.Data.DataColumn
        
        Private dcMed_Comuni As Global.System.Data.DataColumn
        
        Private dcS12_c1 As Global.System.Data.DataColumn
        
        Private dcS12_c4 As Global.System.Data.DataColumn
        
        Private dcS13_c1 As Global.System.Data.DataColumn
        
        Private dcS13_c4 As Global.System.Data.DataColumn
        
        Private dcS14_c1 As Global.System.Data.DataColumn
        
        Private dcS14_c4 As Global.System.Data.DataColumn
        
        Private dcS15_c1 As Global.System.Data.DataColumn
        
        Private dcS15_c4 As Global.System.Data.DataColumn
        
        Private dcS16_c1 As Global.System.Data.DataColumn
        
        Private dcS16_c4 As Global.System.Data.DataColumn
        
        Private dcS17_c1 As Global.System.Data.DataColumn
        
        Private dcS17_c4 As Global.System.Data.DataColumn
        
        Private dcS18_c2 As Global.System.Data.DataColumn
        
        Private dcS18_c3 As Global.System.Data.DataColumn
        
        Private dcS18_c5 As Global.System.Data.DataColumn
        
        Private dcCalS19_DaQuadri As Global.System.Data.DataColumn
        
        Private dcS19_DaQuadri As Global.System.Data.DataColumn
        
        Private dcS19_Man As Global.System.Data.DataColumn
        
        Private dcS19_c1 As Global.System.Data.DataColumn
        
        Private dcS19_c2 As Global.System.Data.DataColumn
        
        Private dcS19_c3 As Global.System.Data.DataColumn
        
        Private dcS19_c4 As Global.System.Data.DataColumn
        
        Private dcS20 As Global.System.Data.DataColumn
        
        Private dcSoggOp As Global.System.Data.DataColumn
        
        Private dcN1NoAde As Global.System.Data.DataColumn
        
        Private dcN2NoAde As Global.System.Data.DataColumn
        
        Private dcS18_c5_Ires As Global.System.Data.DataColumn
        
        Private dcS19_c1_Ires As Global.System.Data.DataColumn
        
        Private dcS19_c2_Ires As Global.System.Data.DataColumn
        
        Private dcS19_c3_Ires As Global.System.Data.DataColumn
        
        Private dcS19_c4_Ires As Global.System.Data.DataColumn
        
        Private dcS20_Ires As Global.System.Data.DataColumn
        
        Private dcImpSosDedExRF As Global.System.Data.DataColumn
        
        Private dcImpSosDedExTra As Global.System.Data.DataColumn
        
        Private dcImpSosDedExMan As Global.System.Data.DataColumn
        
        Private dcN3DaRE As Global.System.Data.DataColumn
        
        Private dcN3DaRE_Ires As Global.System.Data.DataColumn
        
        Private dcN17ErogCalam As Global.System.Data.DataColumn
        
        Private dcN17ErogCalamTra As Global.System.Data.DataColumn
        
        Private dcN17ErogCalamMan As Global.System.Data.DataColumn
        
        Private dcNumRighiS45 As Global.System.Data.DataColumn
        
        Private dcCI_RedE As Global.System.Data.DataColumn
        
        Private dcCI_RedF As Global.System.Data.DataColumn
        
        Private dcCI_RedG As Global.System.Data.DataColumn
        
        Private dcCI_RedD As Global.System.Data.DataColumn
        
        Private dcReddImmEsIVIE As Global.System.Data.DataColumn
        
        Private dcS124DetrTotStartUpc3 As Global.System.Data.DataColumn
        
        Private dcS124DetrTotPMc4 As Global.System.Data.DataColumn
        
        Private dcImpDaPDS As Global.System.Data.DataColumn
        
        Private dcNumRighiS45c15 As Global.System.Data.DataColumn
        
        Private dcS45RecACEInn_Tot As Global.System.Data.DataColumn
        
        Private dcN26DiCui30Tra As Global.System.Data.DataColumn
        
        Private dcN26DiCui60Tra As Global.System.Data.DataColumn
        
        Private dcReddImmEsSeq As Global.System.Data.DataColumn
        
        Private dcSys_NumArc As Global.System.Data.DataColumn
        
        Private dcSys_Identity As Global.System.Data.DataColumn
        
        Private dcSys_NumDic As Global.System.Data.DataColumn
        
    End Class
    
End Class
