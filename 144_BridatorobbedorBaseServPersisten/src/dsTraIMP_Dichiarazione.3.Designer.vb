Option Strict Off
Option Explicit On

Partial Public Class dsTraIMP_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_016DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Private dcFLAG As Global.System.Data.DataColumn
        
        Private dcDatVar As Global.System.Data.DataColumn
        
        Private dcOraVar As Global.System.Data.DataColumn
        
        Private dcFlagEdit As Global.System.Data.DataColumn
        
        Private dcChiavePadre As Global.System.Data.DataColumn
        
        Private dcChiaveCustom As Global.System.Data.DataColumn
        
        Private dcRipContab As Global.System.Data.DataColumn
        
        Private dcTotale_CompEs As Global.System.Data.DataColumn
        
        Private dcTotale_PagPer As Global.System.Data.DataColumn
        
        Private dcCalc_H As Global.System.Data.DataColumn
        
        Private dcCalcImpAntIrap As Global.System.Data.DataColumn
        
        Private dcCalcImpAntIres As Global.System.Data.DataColumn
        
        Private dcH_Plus_Imp As Global.System.Data.DataColumn
        
        Private dcH_Plus_1 As Global.System.Data.DataColumn
        
        Private dcH_Plus_2 As Global.System.Data.DataColumn
        
        Private dcH_Plus_3 As Global.System.Data.DataColumn
        
        Private dcH_Plus_Res As Global.System.Data.DataColumn
        
        Private dcH_Plus_Irap As Global.System.Data.DataColumn
        
        Private dcH_1_Imp As Global.System.Data.DataColumn
        
        Private dcH_1_1 As Global.System.Data.DataColumn
        
        Private dcH_1_2 As Global.System.Data.DataColumn
        
        Private dcH_1_3 As Global.System.Data.DataColumn
        
        Private dcH_1_Res As Global.System.Data.DataColumn
        
        Private dcH_1_Irap As Global.System.Data.DataColumn
        
        Private dcH_2_Imp As Global.System.Data.DataColumn
        
        Private dcH_2_1 As Global.System.Data.DataColumn
        
        Private dcH_2_2 As Global.System.Data.DataColumn
        
        Private dcH_2_Res As Global.System.Data.DataColumn
        
        Private dcH_2_Irap As Global.System.Data.DataColumn
        
        Private dcH_3_Imp As Global.System.Data.DataColumn
        
        Private dcH_3_1 As Global.System.Data.DataColumn
        
        Private dcH_3_Res As Global.System.Data.DataColumn
        
        Private dcH_3_Irap As Global.System.Data.DataColumn
        
        Private dcH_Tot_Imp As Global.System.Data.DataColumn
        
        Private dcH_Tot_1 As Global.System.Data.DataColumn
        
        Private dcH_Tot_2 As Global.System.Data.DataColumn
        
        Private dcH_Tot_3 As Global.System.Data.DataColumn
        
        Private dcH_Tot_Res As Global.System.Data.DataColumn
        
        Private dcH_Tot_Irap As Global.System.Data.DataColumn
        
        Private dcH_Annota1 As Global.System.Data.DataColumn
        
        Private dcH_Annota2 As Global.System.Data.DataColumn
        
        Private dcH_Plus_1_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_1_1_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_2_1_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_Tot_1_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_Plus_2_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_1_2_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_2_2_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_3_2_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_Tot_2_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_Plus_Imp_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_1_Imp_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_2_Imp_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_3_Imp_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_Plus_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_1_NoIrap As Global.System.Data.DataColumn
        
        Private dcH_Tot_NoIrap As Global.System.Data.DataColumn
        
        Private dcNoSoci_Tot_1 As Global.System.Data.DataColumn
        
        Private dcNoSoci_PagPer As Global.System.Data.DataColumn
        
        Private dcProf_Tot_1 As Global.System.Data.DataColumn
        
        Private dcProf_PagPer As Global.System.Data.DataColumn
        
        Private dcCoCoCo_Tot_1 As Global.System.Data.DataColumn
        
        Private dcCoCoCo_PagPer As Global.System.Data.DataColumn
        
        Private dcSocCoCoCo_PagPer As Global.System.Data.DataColumn
        
        Private dcSocCoCoCo_Tot_1 As Global.System.Data.DataColumn
        
        Private dcH_Ires0_CrePre As Global.System.Data.DataColumn
        
        Private dcH_Ires0_River As Global.System.Data.DataColumn
        
        Private dcH_Ires0_EccRiv As Global.System.Data.DataColumn
        
        Private dcH_Ires0_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_Ires0_EccCre As Global.System.Data.DataColumn
        
        Private dcH_Ires1_CrePre As Global.System.Data.DataColumn
        
        Private dcH_Ires1_River As Global.System.Data.DataColumn
        
        Private dcH_Ires1_EccRiv As Global.System.Data.DataColumn
        
        Private dcH_Ires1_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_Ires1_EccCre As Global.System.Data.DataColumn
        
        Private dcH_Ires2_CrePre As Global.System.Data.DataColumn
        
        Private dcH_Ires2_River As Global.System.Data.DataColumn
        
        Private dcH_Ires2_EccRiv As Global.System.Data.DataColumn
        
        Private dcH_Ires2_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_Ires2_EccCre As Global.System.Data.DataColumn
        
        Private dcH_Ires3_Accant As Global.System.Data.DataColumn
        
        Private dcH_Ires3_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_IresT_CrePre As Global.System.Data.DataColumn
        
        Private dcH_IresT_River As Global.System.Data.DataColumn
        
        Private dcH_IresT_EccRiv As Global.System.Data.DataColumn
        
        Private dcH_IresT_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_IresT_EccCre As Global.System.Data.DataColumn
        
        Private dcH_Irap0_CrePre As Global.System.Data.DataColumn
        
        Private dcH_Irap0_River As Global.System.Data.DataColumn
        
        Private dcH_Irap0_EccRiv As Global.System.Data.DataColumn
        
        Private dcH_Irap0_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_Irap0_EccCre As Global.System.Data.DataColumn
        
        Private dcH_Irap1_CrePre As Global.System.Data.DataColumn
        
        Private dcH_Irap1_River As Global.System.Data.DataColumn
        
        Private dcH_Irap1_EccRiv As Global.System.Data.DataColumn
        
        Private dcH_Irap1_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_Irap1_EccCre As Global.System.Data.DataColumn
        
        Private dcH_Irap2_CrePre As Global.System.Data.DataColumn
        
        Private dcH_Irap2_River As Global.System.Data.DataColumn
        
        Private dcH_Irap2_EccRiv As Global.System.Data.DataColumn
        
        Private dcH_Irap2_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_Irap2_EccCre As Global.System.Data.DataColumn
        
        Private dcH_IrapT_CrePre As Global.System.Data.DataColumn
        
        Private dcH_IrapT_River As Global.System.Data.DataColumn
        
        Private dcH_IrapT_EccRiv As Global.System.Data.DataColumn
        
        Private dcH_IrapT_CreCorr As Global.System.Data.DataColumn
        
        Private dcH_IrapT_EccCre As Global.System.Data.DataColumn
        
        Private dcChkDiffArr As Global.System.Data.DataColumn
        
        Private dcDicuiImpDiffArr As Global.System.Data.DataColumn
        
        Private dcImpDiffArr As Global.System.Data.DataColumn
        
        Private dcSys_NumArc As Global.System.Data.DataColumn
        
        Private dcSys_Identity As Global.System.Data.DataColumn
        
        Private dcSys_NumDic As Global.System.Data.DataColumn
        
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcRipContab = MyBase.Columns("RipContab")
            Me.dcTotale_CompEs = MyBase.Columns("Totale_CompEs")
            Me.dcTotale_PagPer = MyBase.Columns("Totale_PagPer")
            Me.dcCalc_H = MyBase.Columns("Calc_H")
            Me.dcCalcImpAntIrap = MyBase.Columns("CalcImpAntIrap")
            Me.dcCalcImpAntIres = MyBase.Columns("CalcImpAntIres")
            Me.dcH_Plus_Imp = MyBase.Columns("H_Plus_Imp")
            Me.dcH_Plus_1 = MyBase.Columns("H_Plus_1")
            Me.dcH_Plus_2 = MyBase.Columns("H_Plus_2")
            Me.dcH_Plus_3 = MyBase.Columns("H_Plus_3")
            Me.dcH_Plus_Res = MyBase.Columns("H_Plus_Res")
            Me.dcH_Plus_Irap = MyBase.Columns("H_Plus_Irap")
            Me.dcH_1_Imp = MyBase.Columns("H_1_Imp")
            Me.dcH_1_1 = MyBase.Columns("H_1_1")
            Me.dcH_1_2 = MyBase.Columns("H_1_2")
            Me.dcH_1_3 = MyBase.Columns("H_1_3")
            Me.dcH_1_Res = MyBase.Columns("H_1_Res")
            Me.dcH_1_Irap = MyBase.Columns("H_1_Irap")
            Me.dcH_2_Imp = MyBase.Columns("H_2_Imp")
            Me.dcH_2_1 = MyBase.Columns("H_2_1")
            Me.dcH_2_2 = MyBase.Columns("H_2_2")
            Me.dcH_2_Res = MyBase.Columns("H_2_Res")
            Me.dcH_2_Irap = MyBase.Columns("H_2_Irap")
            Me.dcH_3_Imp = MyBase.Columns("H_3_Imp")
            Me.dcH_3_1 = MyBase.Columns("H_3_1")
            Me.dcH_3_Res = MyBase.Columns("H_3_Res")
            Me.dcH_3_Irap = MyBase.Columns("H_3_Irap")
            Me.dcH_Tot_Imp = MyBase.Columns("H_Tot_Imp")
            Me.dcH_Tot_1 = MyBase.Columns("H_Tot_1")
            Me.dcH_Tot_2 = MyBase.Columns("H_Tot_2")
            Me.dcH_Tot_3 = MyBase.Columns("H_Tot_3")
            Me.dcH_Tot_Res = MyBase.Columns("H_Tot_Res")
            Me.dcH_Tot_Irap = MyBase.Columns("H_Tot_Irap")
            Me.dcH_Annota1 = MyBase.Columns("H_Annota1")
            Me.dcH_Annota2 = MyBase.Columns("H_Annota2")
            Me.dcH_Plus_1_NoIrap = MyBase.Columns("H_Plus_1_NoIrap")
            Me.dcH_1_1_NoIrap = MyBase.Columns("H_1_1_NoIrap")
            Me.dcH_2_1_NoIrap = MyBase.Columns("H_2_1_NoIrap")
            Me.dcH_Tot_1_NoIrap = MyBase.Columns("H_Tot_1_NoIrap")
            Me.dcH_Plus_2_NoIrap = MyBase.Columns("H_Plus_2_NoIrap")
            Me.dcH_1_2_NoIrap = MyBase.Columns("H_1_2_NoIrap")
            Me.dcH_2_2_NoIrap = MyBase.Columns("H_2_2_NoIrap")
            Me.dcH_3_2_NoIrap = MyBase.Columns("H_3_2_NoIrap")
            Me.dcH_Tot_2_NoIrap = MyBase.Columns("H_Tot_2_NoIrap")
            Me.dcH_Plus_Imp_NoIrap = MyBase.Columns("H_Plus_Imp_NoIrap")
            Me.dcH_1_Imp_NoIrap = MyBase.Columns("H_1_Imp_NoIrap")
            Me.dcH_2_Imp_NoIrap = MyBase.Columns("H_2_Imp_NoIrap")
            Me.dcH_3_Imp_NoIrap = MyBase.Columns("H_3_Imp_NoIrap")
            Me.dcH_Plus_NoIrap = MyBase.Columns("H_Plus_NoIrap")
            Me.dcH_1_NoIrap = MyBase.Columns("H_1_NoIrap")
            Me.dcH_Tot_NoIrap = MyBase.Columns("H_Tot_NoIrap")
            Me.dcNoSoci_Tot_1 = MyBase.Columns("NoSoci_Tot_1")
            Me.dcNoSoci_PagPer = MyBase.Columns("NoSoci_PagPer")
            Me.dcProf_Tot_1 = MyBase.Columns("Prof_Tot_1")
            Me.dcProf_PagPer = MyBase.Columns("Prof_PagPer")
            Me.dcCoCoCo_Tot_1 = MyBase.Columns("CoCoCo_Tot_1")
            Me.dcCoCoCo_PagPer = MyBase.Columns("CoCoCo_PagPer")
            Me.dcSocCoCoCo_PagPer = MyBase.Columns("SocCoCoCo_PagPer")
            Me.dcSocCoCoCo_Tot_1 = MyBase.Columns("SocCoCoCo_Tot_1")
            Me.dcH_Ires0_CrePre = MyBase.Columns("H_Ires0_CrePre")
            Me.dcH_Ires0_River = MyBase.Columns("H_Ires0_River")
            Me.dcH_Ires0_EccRiv = MyBase.Columns("H_Ires0_EccRiv")
            Me.dcH_Ires0_CreCorr = MyBase.Columns("H_Ires0_CreCorr")
            Me.dcH_Ires0_EccCre = MyBase.Columns("H_Ires0_EccCre")
            Me.dcH_Ires1_CrePre = MyBase.Columns("H_Ires1_CrePre")
            Me.dcH_Ires1_River = MyBase.Columns("H_Ires1_River")
            Me.dcH_Ires1_EccRiv = MyBase.Columns("H_Ires1_EccRiv")
            Me.dcH_Ires1_CreCorr = MyBase.Columns("H_Ires1_CreCorr")
            Me.dcH_Ires1_EccCre = MyBase.Columns("H_Ires1_EccCre")
            Me.dcH_Ires2_CrePre = MyBase.Columns("H_Ires2_CrePre")
            Me.dcH_Ires2_River = MyBase.Columns("H_Ires2_River")
            Me.dcH_Ires2_EccRiv = MyBase.Columns("H_Ires2_EccRiv")
            Me.dcH_Ires2_CreCorr = MyBase.Columns("H_Ires2_CreCorr")
            Me.dcH_Ires2_EccCre = MyBase.Columns("H_Ires2_EccCre")
            Me.dcH_Ires3_Accant = MyBase.Columns("H_Ires3_Accant")
            Me.dcH_Ires3_CreCorr = MyBase.Columns("H_Ires3_CreCorr")
            Me.dcH_IresT_CrePre = MyBase.Columns("H_IresT_CrePre")
            Me.dcH_IresT_River = MyBase.Columns("H_IresT_River")
            Me.dcH_IresT_EccRiv = MyBase.Columns("H_IresT_EccRiv")
            Me.dcH_IresT_CreCorr = MyBase.Columns("H_IresT_CreCorr")
            Me.dcH_IresT_EccCre = MyBase.Columns("H_IresT_EccCre")
            Me.dcH_Irap0_CrePre = MyBase.Columns("H_Irap0_CrePre")
            Me.dcH_Irap0_River = MyBase.Columns("H_Irap0_River")
            Me.dcH_Irap0_EccRiv = MyBase.Columns("H_Irap0_EccRiv")
            Me.dcH_Irap0_CreCorr = MyBase.Columns("H_Irap0_CreCorr")
            Me.dcH_Irap0_EccCre = MyBase.Columns("H_Irap0_EccCre")
            Me.dcH_Irap1_CrePre = MyBase.Columns("H_Irap1_CrePre")
            Me.dcH_Irap1_River = MyBase.Columns("H_Irap1_River")
            Me.dcH_Irap1_EccRiv = MyBase.Columns("H_Irap1_EccRiv")
            Me.dcH_Irap1_CreCorr = MyBase.Columns("H_Irap1_CreCorr")
            Me.dcH_Irap1_EccCre = MyBase.Columns("H_Irap1_EccCre")
            Me.dcH_Irap2_CrePre = MyBase.Columns("H_Irap2_CrePre")
            Me.dcH_Irap2_River = MyBase.Columns("H_Irap2_River")
            Me.dcH_Irap2_EccRiv = MyBase.Columns("H_Irap2_EccRiv")
            Me.dcH_Irap2_CreCorr = MyBase.Columns("H_Irap2_CreCorr")
            Me.dcH_Irap2_EccCre = MyBase.Columns("H_Irap2_EccCre")
            Me.dcH_IrapT_CrePre = MyBase.Columns("H_IrapT_CrePre")
            Me.dcH_IrapT_River = MyBase.Columns("H_IrapT_River")
            Me.dcH_IrapT_EccRiv = MyBase.Columns("H_IrapT_EccRiv")
            Me.dcH_IrapT_CreCorr = MyBase.Columns("H_IrapT_CreCorr")
            Me.dcH_IrapT_EccCre = MyBase.Columns("H_IrapT_EccCre")
            Me.dcChkDiffArr = MyBase.Columns("ChkDiffArr")
            Me.dcDicuiImpDiffArr = MyBase.Columns("DicuiImpDiffArr")
            Me.dcImpDiffArr = MyBase.Columns("ImpDiffArr")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
    End Class
    
End Class
