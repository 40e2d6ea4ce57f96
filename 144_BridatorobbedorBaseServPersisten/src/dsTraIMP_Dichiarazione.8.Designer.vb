Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

#Region " Definizione delle Business Entity "

    Partial Public Class _IMP_035DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        Private dcChiavePadre As System.Data.DataColumn
        Private dcChiaveCustom As System.Data.DataColumn
        Private dcTrasfCont As System.Data.DataColumn
        Private dcQ_5_Calc As System.Data.DataColumn
        Private dcQ_5 As System.Data.DataColumn
        Private dcQ_6_Calc As System.Data.DataColumn
        Private dcQ_6 As System.Data.DataColumn
        Private dcQ_7_Calc As System.Data.DataColumn
        Private dcQ_7 As System.Data.DataColumn
        Private dcQ_8 As System.Data.DataColumn
        Private dcQ_53_Calc As System.Data.DataColumn
        Private dcQ_53 As System.Data.DataColumn
        Private dcQ_56_Calc As System.Data.DataColumn
        Private dcQ_56 As System.Data.DataColumn
        Private dcQ_58_Calc As System.Data.DataColumn
        Private dcQ_58 As System.Data.DataColumn
        Private dcCalcLeaseBkDed_01 As System.Data.DataColumn
        Private dcQuoLeaseBkDed_01 As System.Data.DataColumn
        Private dcQ_73Plus As System.Data.DataColumn
        Private dcQ_81_Calc As System.Data.DataColumn
        Private dcQ_81 As System.Data.DataColumn
        Private dcQ_83_Calc As System.Data.DataColumn
        Private dcQ_83 As System.Data.DataColumn
        Private dcQ_88 As System.Data.DataColumn
        Private dcQ_89_Calc As System.Data.DataColumn
        Private dcQ_89 As System.Data.DataColumn
        Private dcQ_90_Calc As System.Data.DataColumn
        Private dcQ_90 As System.Data.DataColumn
        Private dcQ_91 As System.Data.DataColumn
        Private dcQ_92_Calc As System.Data.DataColumn
        Private dcQ_92 As System.Data.DataColumn
        Private dcQ_93 As System.Data.DataColumn
        Private dcQ_94 As System.Data.DataColumn
        Private dcQ_101_Calc As System.Data.DataColumn
        Private dcQ_101 As System.Data.DataColumn
        Private dcQ_103_Calc As System.Data.DataColumn
        Private dcQ_103 As System.Data.DataColumn
        Private dcQ_CompAmmin_Calc As System.Data.DataColumn
        Private dcQ_CompAmmin As System.Data.DataColumn
        Private dcQ_CompCorrFut_Calc As System.Data.DataColumn
        Private dcQ_CompCorrFut As System.Data.DataColumn
        Private dcQ_105 As System.Data.DataColumn
        Private dcQ_109 As System.Data.DataColumn
        Private dcQ_110_Calc As System.Data.DataColumn
        Private dcQ_110 As System.Data.DataColumn
        Private dcQ_CompCorrPre_Calc As System.Data.DataColumn
        Private dcQ_CompCorrPre As System.Data.DataColumn
        Private dcQ_111 As System.Data.DataColumn
        Private dcQ_112 As System.Data.DataColumn
        Private dcQ_113 As System.Data.DataColumn
        Private dcQ_114 As System.Data.DataColumn
        Private dcQ_115 As System.Data.DataColumn
        Private dcQ_116 As System.Data.DataColumn
        Private dcQ_117 As System.Data.DataColumn
        Private dcQ_118 As System.Data.DataColumn
        Private dcQ_119 As System.Data.DataColumn
        Private dcQ_120 As System.Data.DataColumn
        Private dcQ_121 As System.Data.DataColumn
        Private dcQ_122 As System.Data.DataColumn
        Private dcQ_123 As System.Data.DataColumn
        Private dcQ_125 As System.Data.DataColumn
        Private dcQ_126 As System.Data.DataColumn
        Private dcQ_127 As System.Data.DataColumn
        Private dcQ_128 As System.Data.DataColumn
        Private dcQ_129 As System.Data.DataColumn
        Private dcQ_130 As System.Data.DataColumn
        Private dcQ_131 As System.Data.DataColumn
        Private dcQ_132 As System.Data.DataColumn
        Private dcQ_133 As System.Data.DataColumn
        Private dcQ_134_Calc As System.Data.DataColumn
        Private dcQ_134 As System.Data.DataColumn
        Private dcQ_135 As System.Data.DataColumn
        Private dcQ_136 As System.Data.DataColumn
        Private dcQ_137 As System.Data.DataColumn
        Private dcQ_138 As System.Data.DataColumn
        Private dcQ_139 As System.Data.DataColumn
        Private dcQ_140_Calc As System.Data.DataColumn
        Private dcQ_140 As System.Data.DataColumn
        Private dcQ_142_Calc As System.Data.DataColumn
        Private dcQ_142 As System.Data.DataColumn
        Private dcQ_143 As System.Data.DataColumn
        Private dcQ_154 As System.Data.DataColumn
        Private dcQ_156 As System.Data.DataColumn
        Private dcQ_157 As System.Data.DataColumn
        Private dcQ_158 As System.Data.DataColumn
        Private dcFille05 As System.Data.DataColumn
        Private dcQ_159 As System.Data.DataColumn
        Private dcRias01_Calc As System.Data.DataColumn
        Private dcQ_Rias01 As System.Data.DataColumn
        Private dcQ_Minu01Tot As System.Data.DataColumn
        Private dcQ_167 As System.Data.DataColumn
        Private dcQ_171 As System.Data.DataColumn
        Private dcQ_172 As System.Data.DataColumn
        Private dcQ_173 As System.Data.DataColumn
        Private dcQ_174 As System.Data.DataColumn
        Private dcQ_175 As System.Data.DataColumn
        Private dcQ_176 As System.Data.DataColumn
        Private dcRias02_Calc As System.Data.DataColumn
        Private dcQ_Rias02 As System.Data.DataColumn
        Private dcQ_Minu02Tot As System.Data.DataColumn
        Private dcQ_183 As System.Data.DataColumn
        Private dcQ_187 As System.Data.DataColumn
        Private dcQ_188 As System.Data.DataColumn
        Private dcQ_189 As System.Data.DataColumn
        Private dcQ_190 As System.Data.DataColumn
        Private dcQ_191 As System.Data.DataColumn
        Private dcQ_192 As System.Data.DataColumn
        Private dcQ_193 As System.Data.DataColumn
        Private dcQ_194 As System.Data.DataColumn
        Private dcQ_195 As System.Data.DataColumn
        Private dcQ_242_Calc As System.Data.DataColumn
        Private dcQ_242 As System.Data.DataColumn
        Private dcImpFutura As System.Data.DataColumn
        Private dcQ_245Min As System.Data.DataColumn
        Private dcImpIndEs As System.Data.DataColumn
        Private dcQ_171_Calc As System.Data.DataColumn
        Private dcAmmort_A_10_Calc As System.Data.DataColumn
        Private dcAmmort_A_10 As System.Data.DataColumn
        Private dcAmmort_B_10_Calc As System.Data.DataColumn
        Private dcAmmort_B_10 As System.Data.DataColumn
        Private dcImpFutura_Calc As System.Data.DataColumn
        Private dcImpIndEs_Calc As System.Data.DataColumn
        Private dcAmmSpRic_Calc As System.Data.DataColumn
        Private dcAmmSpRic As System.Data.DataColumn
        Private dcS_AmmMarchi As System.Data.DataColumn
        Private dcRecEccCalc As System.Data.DataColumn
        Private dcRecEcc As System.Data.DataColumn
        Private dcRip_01 As System.Data.DataColumn
        Private dcRip_02 As System.Data.DataColumn
        Private dcAcqBeni As System.Data.DataColumn
        Private dcAmmTerFab As System.Data.DataColumn
        Private dcS_AmmMarchi_Calc As System.Data.DataColumn
        Private dcSaldiAttivi_Calc As System.Data.DataColumn
        Private dcSaldiAttivi As System.Data.DataColumn
        Private dcRiassoImpia_Calc As System.Data.DataColumn
        Private dcRiassoImpia As System.Data.DataColumn
        Private dcRiassoFabbr_Calc As System.Data.DataColumn
        Private dcRiassoFabbr As System.Data.DataColumn
        Private dcRiassoBeniM_Calc As System.Data.DataColumn
        Private dcRiassoBeniM As System.Data.DataColumn
        Private dcRiassoMarch_Calc As System.Data.DataColumn
        Private dcRiassomarch As System.Data.DataColumn
        Private dcQ_RiassoMar_Calc As System.Data.DataColumn
        Private dcQ_Riassomarch As System.Data.DataColumn
        Private dcQ_AmmoBeni_Calc As System.Data.DataColumn
        Private dcQ_AmmoBeni As System.Data.DataColumn
        Private dcQ_AmmoMarc_Calc As System.Data.DataColumn
        Private dcQ_AmmoMarc As System.Data.DataColumn
        Private dcQ_RiasAmmo_Calc As System.Data.DataColumn
        Private dcQ_RiasAmmo As System.Data.DataColumn
        Private dcQ_RiasTerr_Calc As System.Data.DataColumn
        Private dcQ_RiasTerr As System.Data.DataColumn
        Private dcQ_RiasSaldi_Calc As System.Data.DataColumn
        Private dcQ_RiasSaldi As System.Data.DataColumn
        Private dcQ_BeniInde As System.Data.DataColumn
        Private dcQ_RiassQuo_Calc As System.Data.DataColumn
        Private dcQ_RiassQuo As System.Data.DataColumn
        Private dcAmmTerFab_Calc As System.Data.DataColumn
        Private dcQ_IndeDipDed As System.Data.DataColumn
        Private dcCalc_A_9_r2 As System.Data.DataColumn
        Private dcRiasso_A_9Min1 As System.Data.DataColumn
        Private dcCalc_A_9_r3 As System.Data.DataColumn
        Private dcRiasso_A_9Min1b As System.Data.DataColumn
        Private dcCalc_B_9_r2 As System.Data.DataColumn
        Private dcRiasso_B_9Min1 As System.Data.DataColumn
        Private dcCalc_B_9_r3 As System.Data.DataColumn
        Private dcRiasso_B_9Min1b As System.Data.DataColumn
        Private dcCalc_C_9_r2 As System.Data.DataColumn
        Private dcRiasso_C_9Min1 As System.Data.DataColumn
        Private dcCalc_C_9_r3 As System.Data.DataColumn
        Private dcRiasso_C_9Min1b As System.Data.DataColumn
        Private dcCalc_A_10_r2 As System.Data.DataColumn
        Private dcRiasso_A_10Min1 As System.Data.DataColumn
        Private dcCalc_A_10_r3 As System.Data.DataColumn
        Private dcRiasso_A_10Min1b As System.Data.DataColumn
        Private dcCalc_B_10_r2 As System.Data.DataColumn
        Private dcRiasso_B_10Min1 As System.Data.DataColumn
        Private dcCalc_B_10_r3 As System.Data.DataColumn
        Private dcRiasso_B_10Min1b As System.Data.DataColumn
        Private dcCalc_C_10_r2 As System.Data.DataColumn
        Private dcRiasso_C_10Min1 As System.Data.DataColumn
        Private dcCalc_C_10_r3 As System.Data.DataColumn
        Private dcRiasso_C_10Min1b As System.Data.DataColumn
        Private dcRiasso_A_12_c1_Calc As System.Data.DataColumn
        Private dcRiasso_A_12_c1 As System.Data.DataColumn
        Private dcRiasso_B_12_c1_Calc As System.Data.DataColumn
        Private dcRiasso_B_12_c1 As System.Data.DataColumn
        Private dcRiasso_C_12_c1_Calc As System.Data.DataColumn
        Private dcRiasso_C_12_c1 As System.Data.DataColumn
        Private dcRias01_Calc_N As System.Data.DataColumn
        Private dcQ_Rias01_N As System.Data.DataColumn
        Private dcQ_Plus01_N As System.Data.DataColumn
        Private dcQ_Minu01_N As System.Data.DataColumn
        Private dcQ_Minu01Tot_N As System.Data.DataColumn
        Private dcRias02_Calc_N As System.Data.DataColumn
        Private dcQ_Rias02_N As System.Data.DataColumn
        Private dcQ_Plus02_N As System.Data.DataColumn
        Private dcQ_Minu02_N As System.Data.DataColumn
        Private dcDiCuiAmmo_Calc_N As System.Data.DataColumn
        Private dcQ_Ammo02_N As System.Data.DataColumn
        Private dcQ_Minu02Tot_N As System.Data.DataColumn
        Private dcQ_Calc167a As System.Data.DataColumn
        Private dcQ_167a As System.Data.DataColumn
        Private dcAltriRicaviCont As System.Data.DataColumn
        Private dcRiassoCanoniFlag As System.Data.DataColumn
        Private dcRiassoCanoniCalc As System.Data.DataColumn
        Private dcRiassoCanoniMan As System.Data.DataColumn
        Private dcRiassoCanoniFlag2 As System.Data.DataColumn
        Private dcRiassoCanoniCalc2 As System.Data.DataColumn
        Private dcRiassoCanoniMan2 As System.Data.DataColumn
        Private dcImpContrMan As System.Data.DataColumn
        Private dcImpo01 As System.Data.DataColumn
        Private dcImpo02 As System.Data.DataColumn
        Private dcDesQ_8 As System.Data.DataColumn
        Private dcDesQ_94 As System.Data.DataColumn
        Private dcDesQ_105 As System.Data.DataColumn
        Private dcDesQ_143 As System.Data.DataColumn
        Private dcDesQ_159 As System.Data.DataColumn
        Private dcDesQ_167 As System.Data.DataColumn
        Private dcDesQ_176 As System.Data.DataColumn
        Private dcDesQ_183 As System.Data.DataColumn
        Private dcDesQ_195 As System.Data.DataColumn
        Private dcAltreVarAum As System.Data.DataColumn
        Private dcIE_VarAumQuoteCalc As System.Data.DataColumn
        Private dcIE_VarAumQuote As System.Data.DataColumn
        Private dcIE_AltreVar As System.Data.DataColumn
        Private dcOneriImpiegoB7 As System.Data.DataColumn
        Private dcValContAmmoImm As System.Data.DataColumn
        Private dcValContAmmoMat As System.Data.DataColumn
        Private dcValContContr As System.Data.DataColumn
        Private dcVarDimContr As System.Data.DataColumn
        Private dcVarAumMate As System.Data.DataColumn
        Private dcValContMate As System.Data.DataColumn
        Private dcValContRicavi As System.Data.DataColumn
        Private dcVarDimRicavi As System.Data.DataColumn
        Private dcValContLoca As System.Data.DataColumn
        Private dcVarContAlRic As System.Data.DataColumn
        Private dcVarDimAlRic As System.Data.DataColumn
        Private dcQuoAmmoSosp_Calc As System.Data.DataColumn
        Private dcQuoAmmoSosp As System.Data.DataColumn
        Private dcSys_NumArc As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
        Private dcSys_NumDic As System.Data.DataColumn

        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcTrasfCont = MyBase.Columns("TrasfCont")
            Me.dcQ_5_Calc = MyBase.Columns("Q_5_Calc")
            Me.dcQ_5 = MyBase.Columns("Q_5")
            Me.dcQ_6_Calc = MyBase.Columns("Q_6_Calc")
            Me.dcQ_6 = MyBase.Columns("Q_6")
            Me.dcQ_7_Calc = MyBase.Columns("Q_7_Calc")
            Me.dcQ_7 = MyBase.Columns("Q_7")
            Me.dcQ_8 = MyBase.Columns("Q_8")
            Me.dcQ_53_Calc = MyBase.Columns("Q_53_Calc")
            Me.dcQ_53 = MyBase.Columns("Q_53")
            Me.dcQ_56_Calc = MyBase.Columns("Q_56_Calc")
            Me.dcQ_56 = MyBase.Columns("Q_56")
            Me.dcQ_58_Calc = MyBase.Columns("Q_58_Calc")
            Me.dcQ_58 = MyBase.Columns("Q_58")
            Me.dcCalcLeaseBkDed_01 = MyBase.Columns("CalcLeaseBkDed_01")
            Me.dcQuoLeaseBkDed_01 = MyBase.Columns("QuoLeaseBkDed_01")
            Me.dcQ_73Plus = MyBase.Columns("Q_73Plus")
            Me.dcQ_81_Calc = MyBase.Columns("Q_81_Calc")
            Me.dcQ_81 = MyBase.Columns("Q_81")
            Me.dcQ_83_Calc = MyBase.Columns("Q_83_Calc")
            Me.dcQ_83 = MyBase.Columns("Q_83")
            Me.dcQ_88 = MyBase.Columns("Q_88")
            Me.dcQ_89_Calc = MyBase.Columns("Q_89_Calc")
            Me.dcQ_89 = MyBase.Columns("Q_89")
            Me.dcQ_90_Calc = MyBase.Columns("Q_90_Calc")
            Me.dcQ_90 = MyBase.Columns("Q_90")
            Me.dcQ_91 = MyBase.Columns("Q_91")
            Me.dcQ_92_Calc = MyBase.Columns("Q_92_Calc")
            Me.dcQ_92 = MyBase.Columns("Q_92")
            Me.dcQ_93 = MyBase.Columns("Q_93")
            Me.dcQ_94 = MyBase.Columns("Q_94")
            Me.dcQ_101_Calc = MyBase.Columns("Q_101_Calc")
            Me.dcQ_101 = MyBase.Columns("Q_101")
            Me.dcQ_103_Calc = MyBase.Columns("Q_103_Calc")
            Me.dcQ_103 = MyBase.Columns("Q_103")
            Me.dcQ_CompAmmin_Calc = MyBase.Columns("Q_CompAmmin_Calc")
            Me.dcQ_CompAmmin = MyBase.Columns("Q_CompAmmin")
            Me.dcQ_CompCorrFut_Calc = MyBase.Columns("Q_CompCorrFut_Calc")
            Me.dcQ_CompCorrFut = MyBase.Columns("Q_CompCorrFut")
            Me.dcQ_105 = MyBase.Columns("Q_105")
            Me.dcQ_109 = MyBase.Columns("Q_109")
            Me.dcQ_110_Calc = MyBase.Columns("Q_110_Calc")
            Me.dcQ_110 = MyBase.Columns("Q_110")
            Me.dcQ_CompCorrPre_Calc = MyBase.Columns("Q_CompCorrPre_Calc")
            Me.dcQ_CompCorrPre = MyBase.Columns("Q_CompCorrPre")
            Me.dcQ_111 = MyBase.Columns("Q_111")
            Me.dcQ_112 = MyBase.Columns("Q_112")
            Me.dcQ_113 = MyBase.Columns("Q_113")
            Me.dcQ_114 = MyBase.Columns("Q_114")
            Me.dcQ_115 = MyBase.Columns("Q_115")
            Me.dcQ_116 = MyBase.Columns("Q_116")
            Me.dcQ_117 = MyBase.Columns("Q_117")
            Me.dcQ_118 = MyBase.Columns("Q_118")
            Me.dcQ_119 = MyBase.Columns("Q_119")
            Me.dcQ_120 = MyBase.Columns("Q_120")
            Me.dcQ_121 = MyBase.Columns("Q_121")
            Me.dcQ_122 = MyBase.Columns("Q_122")
            Me.dcQ_123 = MyBase.Columns("Q_123")
            Me.dcQ_125 = MyBase.Columns("Q_125")
            Me.dcQ_126 = MyBase.Columns("Q_126")
            Me.dcQ_127 = MyBase.Columns("Q_127")
            Me.dcQ_128 = MyBase.Columns("Q_128")
            Me.dcQ_129 = MyBase.Columns("Q_129")
            Me.dcQ_130 = MyBase.Columns("Q_130")
            Me.dcQ_131 = MyBase.Columns("Q_131")
            Me.dcQ_132 = MyBase.Columns("Q_132")
            Me.dcQ_133 = MyBase.Columns("Q_133")
            Me.dcQ_134_Calc = MyBase.Columns("Q_134_Calc")
            Me.dcQ_134 = MyBase.Columns("Q_134")
            Me.dcQ_135 = MyBase.Columns("Q_135")
            Me.dcQ_136 = MyBase.Columns("Q_136")
            Me.dcQ_137 = MyBase.Columns("Q_137")
            Me.dcQ_138 = MyBase.Columns("Q_138")
            Me.dcQ_139 = MyBase.Columns("Q_139")
            Me.dcQ_140_Calc = MyBase.Columns("Q_140_Calc")
            Me.dcQ_140 = MyBase.Columns("Q_140")
            Me.dcQ_142_Calc = MyBase.Columns("Q_142_Calc")
            Me.dcQ_142 = MyBase.Columns("Q_142")
            Me.dcQ_143 = MyBase.Columns("Q_143")
            Me.dcQ_154 = MyBase.Columns("Q_154")
            Me.dcQ_156 = MyBase.Columns("Q_156")
            Me.dcQ_157 = MyBase.Columns("Q_157")
            Me.dcQ_158 = MyBase.Columns("Q_158")
            Me.dcFille05 = MyBase.Columns("Fille05")
            Me.dcQ_159 = MyBase.Columns("Q_159")
            Me.dcRias01_Calc = MyBase.Columns("Rias01_Calc")
            Me.dcQ_Rias01 = MyBase.Columns("Q_Rias01")
            Me.dcQ_Minu01Tot = MyBase.Columns("Q_Minu01Tot")
            Me.dcQ_167 = MyBase.Columns("Q_167")
            Me.dcQ_171 = MyBase.Columns("Q_171")
            Me.dcQ_172 = MyBase.Columns("Q_172")
            Me.dcQ_173 = MyBase.Columns("Q_173")
            Me.dcQ_174 = MyBase.Columns("Q_174")
            Me.dcQ_175 = MyBase.Columns("Q_175")
            Me.dcQ_176 = MyBase.Columns("Q_176")
            Me.dcRias02_Calc = MyBase.Columns("Rias02_Calc")
            Me.dcQ_Rias02 = MyBase.Columns("Q_Rias02")
            Me.dcQ_Minu02Tot = MyBase.Columns("Q_Minu02Tot")
            Me.dcQ_183 = MyBase.Columns("Q_183")
            Me.dcQ_187 = MyBase.Columns("Q_187")
            Me.dcQ_188 = MyBase.Columns("Q_188")
            Me.dcQ_189 = MyBase.Columns("Q_189")
            Me.dcQ_190 = MyBase.Columns("Q_190")
            Me.dcQ_191 = MyBase.Columns("Q_191")
            Me.dcQ_192 = MyBase.Columns("Q_192")
            Me.dcQ_193 = MyBase.Columns("Q_193")
            Me.dcQ_194 = MyBase.Columns("Q_194")
            Me.dcQ_195 = MyBase.Columns("Q_195")
            Me.dcQ_242_Calc = MyBase.Columns("Q_242_Calc")
            Me.dcQ_242 = MyBase.Columns("Q_242")
            Me.dcImpFutura = MyBase.Columns("ImpFutura")
            Me.dcQ_245Min = MyBase.Columns("Q_245Min")
            Me.dcImpIndEs = MyBase.Columns("ImpIndEs")
            Me.dcQ_171_Calc = MyBase.Columns("Q_171_Calc")
            Me.dcAmmort_A_10_Calc = MyBase.Columns("Ammort_A_10_Calc")
            Me.dcAmmort_A_10 = MyBase.Columns("Ammort_A_10")
            Me.dcAmmort_B_10_Calc = MyBase.Columns("Ammort_B_10_Calc")
            Me.dcAmmort_B_10 = MyBase.Columns("Ammort_B_10")
            Me.dcImpFutura_Calc = MyBase.Columns("ImpFutura_Calc")
            Me.dcImpIndEs_Calc = MyBase.Columns("ImpIndEs_Calc")
            Me.dcAmmSpRic_Calc = MyBase.Columns("AmmSpRic_Calc")
            Me.dcAmmSpRic = MyBase.Columns("AmmSpRic")
            Me.dcS_AmmMarchi = MyBase.Columns("S_AmmMarchi")
            Me.dcRecEccCalc = MyBase.Columns("RecEccCalc")
            Me.dcRecEcc = MyBase.Columns("RecEcc")
            Me.dcRip_01 = MyBase.Columns("Rip_01")
            Me.dcRip_02 = MyBase.Columns("Rip_02")
            Me.dcAcqBeni = MyBase.Columns("AcqBeni")
            Me.dcAmmTerFab = MyBase.Columns("AmmTerFab")
            Me.dcS_AmmMarchi_Calc = MyBase.Columns("S_AmmMarchi_Calc")
            Me.dcSaldiAttivi_Calc = MyBase.Columns("SaldiAttivi_Calc")
            Me.dcSaldiAttivi = MyBase.Columns("SaldiAttivi")
            Me.dcRiassoImpia_Calc = MyBase.Columns("RiassoImpia_Calc")
            Me.dcRiassoImpia = MyBase.Columns("RiassoImpia")
            Me.dcRiassoFabbr_Calc = MyBase.Columns("RiassoFabbr_Calc")
            Me.dcRiassoFabbr = MyBase.Columns("RiassoFabbr")
            Me.dcRiassoBeniM_Calc = MyBase.Columns("RiassoBeniM_Calc")
            Me.dcRiassoBeniM = MyBase.Columns("RiassoBeniM")
            Me.dcRiassoMarch_Calc = MyBase.Columns("RiassoMarch_Calc")
            Me.dcRiassomarch = MyBase.Columns("Riassomarch")
            Me.dcQ_RiassoMar_Calc = MyBase.Columns("Q_RiassoMar_Calc")
            Me.dcQ_Riassomarch = MyBase.Columns("Q_Riassomarch")
            Me.dcQ_AmmoBeni_Calc = MyBase.Columns("Q_AmmoBeni_Calc")
            Me.dcQ_AmmoBeni = MyBase.Columns("Q_AmmoBeni")
            Me.dcQ_AmmoMarc_Calc = MyBase.Columns("Q_AmmoMarc_Calc")
            Me.dcQ_AmmoMarc = MyBase.Columns("Q_AmmoMarc")
            Me.dcQ_RiasAmmo_Calc = MyBase.Columns("Q_RiasAmmo_Calc")
            Me.dcQ_RiasAmmo = MyBase.Columns("Q_RiasAmmo")
            Me.dcQ_RiasTerr_Calc = MyBase.Columns("Q_RiasTerr_Calc")
            Me.dcQ_RiasTerr = MyBase.Columns("Q_RiasTerr")
            Me.dcQ_RiasSaldi_Calc = MyBase.Columns("Q_RiasSaldi_Calc")
            Me.dcQ_RiasSaldi = MyBase.Columns("Q_RiasSaldi")
            Me.dcQ_BeniInde = MyBase.Columns("Q_BeniInde")
            Me.dcQ_RiassQuo_Calc = MyBase.Columns("Q_RiassQuo_Calc")
            Me.dcQ_RiassQuo = MyBase.Columns("Q_RiassQuo")
            Me.dcAmmTerFab_Calc = MyBase.Columns("AmmTerFab_Calc")
            Me.dcQ_IndeDipDed = MyBase.Columns("Q_IndeDipDed")
            Me.dcCalc_A_9_r2 = MyBase.Columns("Calc_A_9_r2")
            Me.dcRiasso_A_9Min1 = MyBase.Columns("Riasso_A_9Min1")
            Me.dcCalc_A_9_r3 = MyBase.Columns("Calc_A_9_r3")
            Me.dcRiasso_A_9Min1b = MyBase.Columns("Riasso_A_9Min1b")
            Me.dcCalc_B_9_r2 = MyBase.Columns("Calc_B_9_r2")
            Me.dcRiasso_B_9Min1 = MyBase.Columns("Riasso_B_9Min1")
            Me.dcCalc_B_9_r3 = MyBase.Columns("Calc_B_9_r3")
            Me.dcRiasso_B_9Min1b = MyBase.Columns("Riasso_B_9Min1b")
            Me.dcCalc_C_9_r2 = MyBase.Columns("Calc_C_9_r2")
            Me.dcRiasso_C_9Min1 = MyBase.Columns("Riasso_C_9Min1")
            Me.dcCalc_C_9_r3 = MyBase.Columns("Calc_C_9_r3")
            Me.dcRiasso_C_9Min1b = MyBase.Columns("Riasso_C_9Min1b")
            Me.dcCalc_A_10_r2 = MyBase.Columns("Calc_A_10_r2")
            Me.dcRiasso_A_10Min1 = MyBase.Columns("Riasso_A_10Min1")
            Me.dcCalc_A_10_r3 = MyBase.Columns("Calc_A_10_r3")
            Me.dcRiasso_A_10Min1b = MyBase.Columns("Riasso_A_10Min1b")
            Me.dcCalc_B_10_r2 = MyBase.Columns("Calc_B_10_r2")
            Me.dcRiasso_B_10Min1 = MyBase.Columns("Riasso_B_10Min1")
            Me.dcCalc_B_10_r3 = MyBase.Columns("Calc_B_10_r3")
            Me.dcRiasso_B_10Min1b = MyBase.Columns("Riasso_B_10Min1b")
            Me.dcCalc_C_10_r2 = MyBase.Columns("Calc_C_10_r2")
            Me.dcRiasso_C_10Min1 = MyBase.Columns("Riasso_C_10Min1")
            Me.dcCalc_C_10_r3 = MyBase.Columns("Calc_C_10_r3")
            Me.dcRiasso_C_10Min1b = MyBase.Columns("Riasso_C_10Min1b")
            Me.dcRiasso_A_12_c1_Calc = MyBase.Columns("Riasso_A_12_c1_Calc")
            Me.dcRiasso_A_12_c1 = MyBase.Columns("Riasso_A_12_c1")
            Me.dcRiasso_B_12_c1_Calc = MyBase.Columns("Riasso_B_12_c1_Calc")
            Me.dcRiasso_B_12_c1 = MyBase.Columns("Riasso_B_12_c1")
            Me.dcRiasso_C_12_c1_Calc = MyBase.Columns("Riasso_C_12_c1_Calc")
            Me.dcRiasso_C_12_c1 = MyBase.Columns("Riasso_C_12_c1")
            Me.dcRias01_Calc_N = MyBase.Columns("Rias01_Calc_N")
            Me.dcQ_Rias01_N = MyBase.Columns("Q_Rias01_N")
            Me.dcQ_Plus01_N = MyBase.Columns("Q_Plus01_N")
            Me.dcQ_Minu01_N = MyBase.Columns("Q_Minu01_N")
            Me.dcQ_Minu01Tot_N = MyBase.Columns("Q_Minu01Tot_N")
            Me.dcRias02_Calc_N = MyBase.Columns("Rias02_Calc_N")
            Me.dcQ_Rias02_N = MyBase.Columns("Q_Rias02_N")
            Me.dcQ_Plus02_N = MyBase.Columns("Q_Plus02_N")
            Me.dcQ_Minu02_N = MyBase.Columns("Q_Minu02_N")
            Me.dcDiCuiAmmo_Calc_N = MyBase.Columns("DiCuiAmmo_Calc_N")
            Me.dcQ_Ammo02_N = MyBase.Columns("Q_Ammo02_N")
            Me.dcQ_Minu02Tot_N = MyBase.Columns("Q_Minu02Tot_N")
            Me.dcQ_Calc167a = MyBase.Columns("Q_Calc167a")
            Me.dcQ_167a = MyBase.Columns("Q_167a")
            Me.dcAltriRicaviCont = MyBase.Columns("AltriRicaviCont")
            Me.dcRiassoCanoniFlag = MyBase.Columns("RiassoCanoniFlag")
            Me.dcRiassoCanoniCalc = MyBase.Columns("RiassoCanoniCalc")
            Me.dcRiassoCanoniMan = MyBase.Columns("RiassoCanoniMan")
            Me.dcRiassoCanoniFlag2 = MyBase.Columns("RiassoCanoniFlag2")
            Me.dcRiassoCanoniCalc2 = MyBase.Columns("RiassoCanoniCalc2")
            Me.dcRiassoCanoniMan2 = MyBase.Columns("RiassoCanoniMan2")
            Me.dcImpContrMan = MyBase.Columns("ImpContrMan")
            Me.dcImpo01 = MyBase.Columns("Impo01")
            Me.dcImpo02 = MyBase.Columns("Impo02")
            Me.dcDesQ_8 = MyBase.Columns("DesQ_8")
            Me.dcDesQ_94 = MyBase.Columns("DesQ_94")
            Me.dcDesQ_105 = MyBase.Columns("DesQ_105")
            Me.dcDesQ_143 = MyBase.Columns("DesQ_143")
            Me.dcDesQ_159 = MyBase.Columns("DesQ_159")
            Me.dcDesQ_167 = MyBase.Columns("DesQ_167")
            Me.dcDesQ_176 = MyBase.Columns("DesQ_176")
            Me.dcDesQ_183 = MyBase.Columns("DesQ_183")
            Me.dcDesQ_195 = MyBase.Columns("DesQ_195")
            Me.dcAltreVarAum = MyBase.Columns("AltreVarAum")
            Me.dcIE_VarAumQuoteCalc = MyBase.Columns("IE_VarAumQuoteCalc")
            Me.dcIE_VarAumQuote = MyBase.Columns("IE_VarAumQuote")
            Me.dcIE_AltreVar = MyBase.Columns("IE_AltreVar")
            Me.dcOneriImpiegoB7 = MyBase.Columns("OneriImpiegoB7")
            Me.dcValContAmmoImm = MyBase.Columns("ValContAmmoImm")
            Me.dcValContAmmoMat = MyBase.Columns("ValContAmmoMat")
            Me.dcValContContr = MyBase.Columns("ValContContr")
            Me.dcVarDimContr = MyBase.Columns("VarDimContr")
            Me.dcVarAumMate = MyBase.Columns("VarAumMate")
            Me.dcValContMate = MyBase.Columns("ValContMate")
            Me.dcValContRicavi = MyBase.Columns("ValContRicavi")
            Me.dcVarDimRicavi = MyBase.Columns("VarDimRicavi")
            Me.dcValContLoca = MyBase.Columns("ValContLoca")
            Me.dcVarContAlRic = MyBase.Columns("VarContAlRic")
            Me.dcVarDimAlRic = MyBase.Columns("VarDimAlRic")
            Me.dcQuoAmmoSosp_Calc = MyBase.Columns("QuoAmmoSosp_Calc")
            Me.dcQuoAmmoSosp = MyBase.Columns("QuoAmmoSosp")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

    End Class

#End Region

End Class
