Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase
    '
    Partial Public Class _IMP_035DataTable
        Inherits DataTableBase
        Implements IEnumerable
        '
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                ' The ...Column properties below return DataColumn objects, not values. Read
                ' or write a value through a row, for example row(table.FLAGColumn), or refer
                ' to the column by name in Select and Compute expressions. Each property
                ' returns a field held by the table. On a table built by Clone, those fields
                ' are valid only after InitVars has run.
                Return Me.dcFLAG
            End Get
        End Property
        ''' <summary>
        ''' DatVar and OraVar are separate columns. Nothing in this table keeps them consistent
        ''' with each other.
        ''' </summary>
        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        ''' <summary>
        ''' ChiavePadre is the first of the three values FindByKey passes to Rows.Find. Bridator
        ''' position in the primary key must stay first for FindByKey to match.
        ''' </summary>
        Public ReadOnly Property ChiavePadreColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property
        ''' <summary>
        ''' ChiaveCustom is the second value FindByKey passes to Rows.Find.
        ''' </summary>
        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        Public ReadOnly Property TrasfContColumn() As System.Data.DataColumn
            Get
                Return Me.dcTrasfCont
            End Get
        End Property
        ''' <summary>
        ''' Many figures below come in pairs, a ..._Calc column and a column with the same name
        ''' without the suffix. They are independent columns, so writing one never changes the
        ''' other. Any copying between them happens outside this table.
        ''' </summary>
        Public ReadOnly Property Q_5_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_5_Calc
            End Get
        End Property
        Public ReadOnly Property Q_5Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_5
            End Get
        End Property
        Public ReadOnly Property Q_6_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_6_Calc
            End Get
        End Property
        Public ReadOnly Property Q_6Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_6
            End Get
        End Property
        Public ReadOnly Property Q_7_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_7_Calc
            End Get
        End Property
        Public ReadOnly Property Q_7Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_7
            End Get
        End Property
        Public ReadOnly Property Q_8Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_8
            End Get
        End Property
        Public ReadOnly Property Q_53_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_53_Calc
            End Get
        End Property
        Public ReadOnly Property Q_53Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_53
            End Get
        End Property
        Public ReadOnly Property Q_56_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_56_Calc
            End Get
        End Property
        Public ReadOnly Property Q_56Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_56
            End Get
        End Property
        Public ReadOnly Property Q_58_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_58_Calc
            End Get
        End Property
        Public ReadOnly Property Q_58Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_58
            End Get
        End Property
        Public ReadOnly Property CalcLeaseBkDed_01Column() As System.Data.DataColumn
            Get
                Return Me.dcCalcLeaseBkDed_01
            End Get
        End Property
        Public ReadOnly Property QuoLeaseBkDed_01Column() As System.Data.DataColumn
            Get
                Return Me.dcQuoLeaseBkDed_01
            End Get
        End Property
        Public ReadOnly Property Q_73PlusColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_73Plus
            End Get
        End Property
        Public ReadOnly Property Q_81_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_81_Calc
            End Get
        End Property
        Public ReadOnly Property Q_81Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_81
            End Get
        End Property
        Public ReadOnly Property Q_83_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_83_Calc
            End Get
        End Property
        Public ReadOnly Property Q_83Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_83
            End Get
        End Property
        Public ReadOnly Property Q_88Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_88
            End Get
        End Property
        Public ReadOnly Property Q_89_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_89_Calc
            End Get
        End Property
        Public ReadOnly Property Q_89Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_89
            End Get
        End Property
        Public ReadOnly Property Q_90_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_90_Calc
            End Get
        End Property
        Public ReadOnly Property Q_90Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_90
            End Get
        End Property
        Public ReadOnly Property Q_91Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_91
            End Get
        End Property
        Public ReadOnly Property Q_92_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_92_Calc
            End Get
        End Property
        Public ReadOnly Property Q_92Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_92
            End Get
        End Property
        Public ReadOnly Property Q_93Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_93
            End Get
        End Property
        Public ReadOnly Property Q_94Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_94
            End Get
        End Property
        Public ReadOnly Property Q_101_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_101_Calc
            End Get
        End Property
        Public ReadOnly Property Q_101Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_101
            End Get
        End Property
        Public ReadOnly Property Q_103_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_103_Calc
            End Get
        End Property
        Public ReadOnly Property Q_103Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_103
            End Get
        End Property
        Public ReadOnly Property Q_CompAmmin_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_CompAmmin_Calc
            End Get
        End Property
        Public ReadOnly Property Q_CompAmminColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_CompAmmin
            End Get
        End Property
        Public ReadOnly Property Q_CompCorrFut_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_CompCorrFut_Calc
            End Get
        End Property
        Public ReadOnly Property Q_CompCorrFutColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_CompCorrFut
            End Get
        End Property
        Public ReadOnly Property Q_105Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_105
            End Get
        End Property
        Public ReadOnly Property Q_109Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_109
            End Get
        End Property
        Public ReadOnly Property Q_110_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_110_Calc
            End Get
        End Property
        Public ReadOnly Property Q_110Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_110
            End Get
        End Property
        Public ReadOnly Property Q_CompCorrPre_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_CompCorrPre_Calc
            End Get
        End Property
        Public ReadOnly Property Q_CompCorrPreColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_CompCorrPre
            End Get
        End Property
        Public ReadOnly Property Q_111Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_111
            End Get
        End Property
        Public ReadOnly Property Q_112Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_112
            End Get
        End Property
        Public ReadOnly Property Q_113Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_113
            End Get
        End Property
        Public ReadOnly Property Q_114Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_114
            End Get
        End Property
        Public ReadOnly Property Q_115Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_115
            End Get
        End Property
        Public ReadOnly Property Q_116Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_116
            End Get
        End Property
        Public ReadOnly Property Q_117Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_117
            End Get
        End Property
        Public ReadOnly Property Q_118Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_118
            End Get
        End Property
        Public ReadOnly Property Q_119Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_119
            End Get
        End Property
        Public ReadOnly Property Q_120Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_120
            End Get
        End Property
        Public ReadOnly Property Q_121Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_121
            End Get
        End Property
        Public ReadOnly Property Q_122Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_122
            End Get
        End Property
        Public ReadOnly Property Q_123Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_123
            End Get
        End Property
        Public ReadOnly Property Q_125Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_125
            End Get
        End Property
        Public ReadOnly Property Q_126Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_126
            End Get
        End Property
        Public ReadOnly Property Q_127Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_127
            End Get
        End Property
        Public ReadOnly Property Q_128Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_128
            End Get
        End Property
        Public ReadOnly Property Q_129Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_129
            End Get
        End Property
        Public ReadOnly Property Q_130Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_130
            End Get
        End Property
        Public ReadOnly Property Q_131Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_131
            End Get
        End Property
        Public ReadOnly Property Q_132Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_132
            End Get
        End Property
        Public ReadOnly Property Q_133Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_133
            End Get
        End Property
        Public ReadOnly Property Q_134_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_134_Calc
            End Get
        End Property
        Public ReadOnly Property Q_134Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_134
            End Get
        End Property
        Public ReadOnly Property Q_135Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_135
            End Get
        End Property
        Public ReadOnly Property Q_136Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_136
            End Get
        End Property
        Public ReadOnly Property Q_137Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_137
            End Get
        End Property
        Public ReadOnly Property Q_138Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_138
            End Get
        End Property
        Public ReadOnly Property Q_139Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_139
            End Get
        End Property
        Public ReadOnly Property Q_140_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_140_Calc
            End Get
        End Property
        Public ReadOnly Property Q_140Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_140
            End Get
        End Property
        Public ReadOnly Property Q_142_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_142_Calc
            End Get
        End Property
        Public ReadOnly Property Q_142Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_142
            End Get
        End Property
        Public ReadOnly Property Q_143Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_143
            End Get
        End Property
        Public ReadOnly Property Q_154Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_154
            End Get
        End Property
        Public ReadOnly Property Q_156Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_156
            End Get
        End Property
        Public ReadOnly Property Q_157Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_157
            End Get
        End Property
        Public ReadOnly Property Q_158Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_158
            End Get
        End Property
        Public ReadOnly Property Fille05Column() As System.Data.DataColumn
            Get
                Return Me.dcFille05
            End Get
        End Property
        Public ReadOnly Property Q_159Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_159
            End Get
        End Property
        Public ReadOnly Property Rias01_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcRias01_Calc
            End Get
        End Property
        Public ReadOnly Property Q_Rias01Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_Rias01
            End Get
        End Property
        Public ReadOnly Property Q_Minu01TotColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_Minu01Tot
            End Get
        End Property
        Public ReadOnly Property Q_167Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_167
            End Get
        End Property
        Public ReadOnly Property Q_171Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_171
            End Get
        End Property
        Public ReadOnly Property Q_172Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_172
            End Get
        End Property
        Public ReadOnly Property Q_173Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_173
            End Get
        End Property
        Public ReadOnly Property Q_174Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_174
            End Get
        End Property
        Public ReadOnly Property Q_175Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_175
            End Get
        End Property
        Public ReadOnly Property Q_176Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_176
            End Get
        End Property
        Public ReadOnly Property Rias02_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcRias02_Calc
            End Get
        End Property
        Public ReadOnly Property Q_Rias02Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_Rias02
            End Get
        End Property
        Public ReadOnly Property Q_Minu02TotColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_Minu02Tot
            End Get
        End Property
        Public ReadOnly Property Q_183Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_183
            End Get
        End Property
        Public ReadOnly Property Q_187Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_187
            End Get
        End Property
        Public ReadOnly Property Q_188Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_188
            End Get
        End Property
        Public ReadOnly Property Q_189Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_189
            End Get
        End Property
        Public ReadOnly Property Q_190Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_190
            End Get
        End Property
        Public ReadOnly Property Q_191Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_191
            End Get
        End Property
        Public ReadOnly Property Q_192Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_192
            End Get
        End Property
        Public ReadOnly Property Q_193Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_193
            End Get
        End Property
        Public ReadOnly Property Q_194Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_194
            End Get
        End Property
        Public ReadOnly Property Q_195Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_195
            End Get
        End Property
        Public ReadOnly Property Q_242_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_242_Calc
            End Get
        End Property
        Public ReadOnly Property Q_242Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_242
            End Get
        End Property
        Public ReadOnly Property ImpFuturaColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpFutura
            End Get
        End Property
        Public ReadOnly Property Q_245MinColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_245Min
            End Get
        End Property
        Public ReadOnly Property ImpIndEsColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpIndEs
            End Get
        End Property
        ''' <summary>
        ''' This property is declared away from Q_171Column. The order of these properties has
        ''' no effect on column ordinals, which come from the order in which columns were added
        ''' to the table.
        ''' </summary>
        Public ReadOnly Property Q_171_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_171_Calc
            End Get
        End Property
        Public ReadOnly Property Ammort_A_10_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcAmmort_A_10_Calc
            End Get
        End Property
        Public ReadOnly Property Ammort_A_10Column() As System.Data.DataColumn
            Get
                Return Me.dcAmmort_A_10
            End Get
        End Property
        Public ReadOnly Property Ammort_B_10_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcAmmort_B_10_Calc
            End Get
        End Property
        Public ReadOnly Property Ammort_B_10Column() As System.Data.DataColumn
            Get
                Return Me.dcAmmort_B_10
            End Get
        End Property
        Public ReadOnly Property ImpFutura_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpFutura_Calc
            End Get
        End Property
        Public ReadOnly Property ImpIndEs_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpIndEs_Calc
            End Get
        End Property
        Public ReadOnly Property AmmSpRic_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcAmmSpRic_Calc
            End Get
        End Property
        Public ReadOnly Property AmmSpRicColumn() As System.Data.DataColumn
            Get
                Return Me.dcAmmSpRic
            End Get
        End Property
        Public ReadOnly Property S_AmmMarchiColumn() As System.Data.DataColumn
            Get
                Return Me.dcS_AmmMarchi
            End Get
        End Property
        ''' <summary>
        ''' RecEccCalc has no underscore before Calc, unlike most pairs. Code that builds column
        ''' names by appending "_Calc" will not find this column.
        ''' </summary>
        Public ReadOnly Property RecEccCalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcRecEccCalc
            End Get
        End Property
        Public ReadOnly Property RecEccColumn() As System.Data.DataColumn
            Get
                Return Me.dcRecEcc
            End Get
        End Property
        Public ReadOnly Property Rip_01Column() As System.Data.DataColumn
            Get
                Return Me.dcRip_01
            End Get
        End Property
        Public ReadOnly Property Rip_02Column() As System.Data.DataColumn
            Get
                Return Me.dcRip_02
            End Get
        End Property
        Public ReadOnly Property AcqBeniColumn() As System.Data.DataColumn
            Get
                Return Me.dcAcqBeni
            End Get
        End Property
        Public ReadOnly Property AmmTerFabColumn() As System.Data.DataColumn
            Get
                Return Me.dcAmmTerFab
            End Get
        End Property
        Public ReadOnly Property S_AmmMarchi_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcS_AmmMarchi_Calc
            End Get
        End Property
        Public ReadOnly Property SaldiAttivi_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcSaldiAttivi_Calc
            End Get
        End Property
        Public ReadOnly Property SaldiAttiviColumn() As System.Data.DataColumn
            Get
                Return Me.dcSaldiAttivi
            End Get
        End Property
        Public ReadOnly Property RiassoImpia_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiassoImpia_Calc
            End Get
        End Property
        Public ReadOnly Property RiassoImpiaColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiassoImpia
            End Get
        End Property
        Public ReadOnly Property RiassoFabbr_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiassoFabbr_Calc
            End Get
        End Property
        Public ReadOnly Property RiassoFabbrColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiassoFabbr
            End Get
        End Property
        Public ReadOnly Property RiassoBeniM_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiassoBeniM_Calc
            End Get
        End Property
        Public ReadOnly Property RiassoBeniMColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiassoBeniM
            End Get
        End Property
        Public ReadOnly Property RiassoMarch_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiassoMarch_Calc
            End Get
        End Property
        ''' <summary>
        ''' This property is spelled Riassomarch while bridator partner is RiassoMarch_Calc. VB
        ''' identifiers ignore case, so both spellings reach this property.
        ''' </summary>
        Public ReadOnly Property RiassomarchColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiassomarch
            End Get
        End Property
        Public ReadOnly Property Q_RiassoMar_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_RiassoMar_Calc
            End Get
        End Property
        ''' <summary>
        ''' Q_Riassomarch pairs with Q_RiassoMar_Calc, not with a Q_Riassomarch_Calc. Code that
        ''' builds the partner name by appending a suffix will not find it.
        ''' </summary>
        Public ReadOnly Property Q_RiassomarchColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_Riassomarch
            End Get
        End Property
        Public ReadOnly Property Q_AmmoBeni_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_AmmoBeni_Calc
            End Get
        End Property
        Public ReadOnly Property Q_AmmoBeniColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_AmmoBeni
            End Get
        End Property
        Public ReadOnly Property Q_AmmoMarc_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_AmmoMarc_Calc
            End Get
        End Property
        Public ReadOnly Property Q_AmmoMarcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_AmmoMarc
            End Get
        End Property
        Public ReadOnly Property Q_RiasAmmo_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_RiasAmmo_Calc
            End Get
        End Property
        Public ReadOnly Property Q_RiasAmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_RiasAmmo
            End Get
        End Property
        Public ReadOnly Property Q_RiasTerr_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_RiasTerr_Calc
            End Get
        End Property
        Public ReadOnly Property Q_RiasTerrColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_RiasTerr
            End Get
        End Property
        Public ReadOnly Property Q_RiasSaldi_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_RiasSaldi_Calc
            End Get
        End Property
        Public ReadOnly Property Q_RiasSaldiColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_RiasSaldi
            End Get
        End Property
        Public ReadOnly Property Q_BeniIndeColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_BeniInde
            End Get
        End Property
        Public ReadOnly Property Q_RiassQuo_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_RiassQuo_Calc
            End Get
        End Property
        Public ReadOnly Property Q_RiassQuoColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_RiassQuo
            End Get
        End Property
        Public ReadOnly Property AmmTerFab_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcAmmTerFab_Calc
            End Get
        End Property
        Public ReadOnly Property Q_IndeDipDedColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_IndeDipDed
            End Get
        End Property
        Public ReadOnly Property Calc_A_9_r2Column() As System.Data.DataColumn
            Get
                Return Me.dcCalc_A_9_r2
            End Get
        End Property
        Public ReadOnly Property Riasso_A_9Min1Column() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_A_9Min1
            End Get
        End Property
        Public ReadOnly Property Calc_A_9_r3Column() As System.Data.DataColumn
            Get
                Return Me.dcCalc_A_9_r3
            End Get
        End Property
        Public ReadOnly Property Riasso_A_9Min1bColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_A_9Min1b
            End Get
        End Property
        Public ReadOnly Property Calc_B_9_r2Column() As System.Data.DataColumn
            Get
                Return Me.dcCalc_B_9_r2
            End Get
        End Property
        Public ReadOnly Property Riasso_B_9Min1Column() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_B_9Min1
            End Get
        End Property
        Public ReadOnly Property Calc_B_9_r3Column() As System.Data.DataColumn
            Get
                Return Me.dcCalc_B_9_r3
            End Get
        End Property
        Public ReadOnly Property Riasso_B_9Min1bColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_B_9Min1b
            End Get
        End Property
        Public ReadOnly Property Calc_C_9_r2Column() As System.Data.DataColumn
            Get
                Return Me.dcCalc_C_9_r2
            End Get
        End Property
        Public ReadOnly Property Riasso_C_9Min1Column() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_C_9Min1
            End Get
        End Property
        Public ReadOnly Property Calc_C_9_r3Column() As System.Data.DataColumn
            Get
                Return Me.dcCalc_C_9_r3
            End Get
        End Property
        Public ReadOnly Property Riasso_C_9Min1bColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_C_9Min1b
            End Get
        End Property
        Public ReadOnly Property Calc_A_10_r2Column() As System.Data.DataColumn
            Get
                Return Me.dcCalc_A_10_r2
            End Get
        End Property
        Public ReadOnly Property Riasso_A_10Min1Column() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_A_10Min1
            End Get
        End Property
        Public ReadOnly Property Calc_A_10_r3Column() As System.Data.DataColumn
            Get
                Return Me.dcCalc_A_10_r3
            End Get
        End Property
        Public ReadOnly Property Riasso_A_10Min1bColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_A_10Min1b
            End Get
        End Property
        Public ReadOnly Property Calc_B_10_r2Column() As System.Data.DataColumn
            Get
                Return Me.dcCalc_B_10_r2
            End Get
        End Property
        Public ReadOnly Property Riasso_B_10Min1Column() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_B_10Min1
            End Get
        End Property
        Public ReadOnly Property Calc_B_10_r3Column() As System.Data.DataColumn
            Get
                Return Me.dcCalc_B_10_r3
            End Get
        End Property
        Public ReadOnly Property Riasso_B_10Min1bColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_B_10Min1b
            End Get
        End Property
        Public ReadOnly Property Calc_C_10_r2Column() As System.Data.DataColumn
            Get
                Return Me.dcCalc_C_10_r2
            End Get
        End Property
        Public ReadOnly Property Riasso_C_10Min1Column() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_C_10Min1
            End Get
        End Property
        Public ReadOnly Property Calc_C_10_r3Column() As System.Data.DataColumn
            Get
                Return Me.dcCalc_C_10_r3
            End Get
        End Property
        Public ReadOnly Property Riasso_C_10Min1bColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_C_10Min1b
            End Get
        End Property
        Public ReadOnly Property Riasso_A_12_c1_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_A_12_c1_Calc
            End Get
        End Property
        Public ReadOnly Property Riasso_A_12_c1Column() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_A_12_c1
            End Get
        End Property
        Public ReadOnly Property Riasso_B_12_c1_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_B_12_c1_Calc
            End Get
        End Property
        Public ReadOnly Property Riasso_B_12_c1Column() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_B_12_c1
            End Get
        End Property
        Public ReadOnly Property Riasso_C_12_c1_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_C_12_c1_Calc
            End Get
        End Property
        Public ReadOnly Property Riasso_C_12_c1Column() As System.Data.DataColumn
            Get
                Return Me.dcRiasso_C_12_c1
            End Get
        End Property
        ''' <summary>
        ''' The columns ending in _N form a second set alongside Rias01_Calc, Q_Rias01,
        ''' Q_Minu01Tot and the similar ones. Neither set is derived from the other inside this
        ''' table.
        ''' </summary>
        Public ReadOnly Property Rias01_Calc_NColumn() As System.Data.DataColumn
            Get
                Return Me.dcRias01_Calc_N
            End Get
        End Property
        Public ReadOnly Property Q_Rias01_NColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_Rias01_N
            End Get
        End Property
        Public ReadOnly Property Q_Plus01_NColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_Plus01_N
            End Get
        End Property
        Public ReadOnly Property Q_Minu01_NColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_Minu01_N
            End Get
        End Property
        Public ReadOnly Property Q_Minu01Tot_NColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_Minu01Tot_N
            End Get
        End Property
        Public ReadOnly Property Rias02_Calc_NColumn() As System.Data.DataColumn
            Get
                Return Me.dcRias02_Calc_N
            End Get
        End Property
        Public ReadOnly Property Q_Rias02_NColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_Rias02_N
            End Get
        End Property
        Public ReadOnly Property Q_Plus02_NColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_Plus02_N
            End Get
        End Property
        Public ReadOnly Property Q_Minu02_NColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_Minu02_N
            End Get
        End Property
        Public ReadOnly Property DiCuiAmmo_Calc_NColumn() As System.Data.DataColumn
            Get
                Return Me.dcDiCuiAmmo_Calc_N
            End Get
        End Property
        Public ReadOnly Property Q_Ammo02_NColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_Ammo02_N
            End Get
        End Property
        Public ReadOnly Property Q_Minu02Tot_NColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_Minu02Tot_N
            End Get
        End Property
        ''' <summary>
        ''' Q_Calc167a puts Calc before the number rather than as a _Calc suffix. It is the only
        ''' column named this way alongside Q_167a.
        ''' </summary>
        Public ReadOnly Property Q_Calc167aColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_Calc167a
            End Get
        End Property
        Public ReadOnly Property Q_167aColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_167a
            End Get
        End Property
        Public ReadOnly Property AltriRicaviContColumn() As System.Data.DataColumn
            Get
                Return Me.dcAltriRicaviCont
            End Get
        End Property
        ''' <summary>
        ''' The RiassoCanoni columns come in two sets of Flag, Calc and Man, the second set
        ''' ending in 2. Each column stands alone in this table.
        ''' </summary>
        Public ReadOnly Property RiassoCanoniFlagColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiassoCanoniFlag
            End Get
        End Property
        Public ReadOnly Property RiassoCanoniCalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiassoCanoniCalc
            End Get
        End Property
        Public ReadOnly Property RiassoCanoniManColumn() As System.Data.DataColumn
            Get
                Return Me.dcRiassoCanoniMan
            End Get
        End Property
        Public ReadOnly Property RiassoCanoniFlag2Column() As System.Data.DataColumn
            Get
                Return Me.dcRiassoCanoniFlag2
            End Get
        End Property
        Public ReadOnly Property RiassoCanoniCalc2Column() As System.Data.DataColumn
            Get
                Return Me.dcRiassoCanoniCalc2
            End Get
        End Property
        Public ReadOnly Property RiassoCanoniMan2Column() As System.Data.DataColumn
            Get
                Return Me.dcRiassoCanoniMan2
            End Get
        End Property
        Public ReadOnly Property ImpContrManColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpContrMan
            End Get
        End Property
        Public ReadOnly Property Impo01Column() As System.Data.DataColumn
            Get
                Return Me.dcImpo01
            End Get
        End Property
        Public ReadOnly Property Impo02Column() As System.Data.DataColumn
            Get
                Return Me.dcImpo02
            End Get
        End Property
        ''' <summary>
        ''' The DesQ_ columns are separate from the matching Q_ figures. Clearing or changing a
        ''' figure leaves bridator DesQ_ column untouched.
        ''' </summary>
        Public ReadOnly Property DesQ_8Column() As System.Data.DataColumn
            Get
                Return Me.dcDesQ_8
            End Get
        End Property
        Public ReadOnly Property DesQ_94Column() As System.Data.DataColumn
            Get
                Return Me.dcDesQ_94
            End Get
        End Property
        Public ReadOnly Property DesQ_105Column() As System.Data.DataColumn
            Get
                Return Me.dcDesQ_105
            End Get
        End Property
        Public ReadOnly Property DesQ_143Column() As System.Data.DataColumn
            Get
                Return Me.dcDesQ_143
            End Get
        End Property
        Public ReadOnly Property DesQ_159Column() As System.Data.DataColumn
            Get
                Return Me.dcDesQ_159
            End Get
        End Property
        Public ReadOnly Property DesQ_167Column() As System.Data.DataColumn
            Get
                Return Me.dcDesQ_167
            End Get
        End Property
        Public ReadOnly Property DesQ_176Column() As System.Data.DataColumn
            Get
                Return Me.dcDesQ_176
            End Get
        End Property
        Public ReadOnly Property DesQ_183Column() As System.Data.DataColumn
            Get
                Return Me.dcDesQ_183
            End Get
        End Property
        Public ReadOnly Property DesQ_195Column() As System.Data.DataColumn
            Get
                Return Me.dcDesQ_195
            End Get
        End Property
        Public ReadOnly Property AltreVarAumColumn() As System.Data.DataColumn
            Get
                Return Me.dcAltreVarAum
            End Get
        End Property
        ''' <summary>
        ''' IE_VarAumQuoteCalc joins Calc onto the name without an underscore, like RecEccCalc.
        ''' </summary>
        Public ReadOnly Property IE_VarAumQuoteCalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcIE_VarAumQuoteCalc
            End Get
        End Property
        Public ReadOnly Property IE_VarAumQuoteColumn() As System.Data.DataColumn
            Get
                Return Me.dcIE_VarAumQuote
            End Get
        End Property
        Public ReadOnly Property IE_AltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcIE_AltreVar
            End Get
        End Property
        Public ReadOnly Property OneriImpiegoB7Column() As System.Data.DataColumn
            Get
                Return Me.dcOneriImpiegoB7
            End Get
        End Property
        Public ReadOnly Property ValContAmmoImmColumn() As System.Data.DataColumn
            Get
                Return Me.dcValContAmmoImm
            End Get
        End Property
        Public ReadOnly Property ValContAmmoMatColumn() As System.Data.DataColumn
            Get
                Return Me.dcValContAmmoMat
            End Get
        End Property
        Public ReadOnly Property ValContContrColumn() As System.Data.DataColumn
            Get
                Return Me.dcValContContr
            End Get
        End Property
        Public ReadOnly Property VarDimContrColumn() As System.Data.DataColumn
            Get
                Return Me.dcVarDimContr
            End Get
        End Property
        Public ReadOnly Property VarAumMateColumn() As System.Data.DataColumn
            Get
                Return Me.dcVarAumMate
            End Get
        End Property
        Public ReadOnly Property ValContMateColumn() As System.Data.DataColumn
            Get
                Return Me.dcValContMate
            End Get
        End Property
        Public ReadOnly Property ValContRicaviColumn() As System.Data.DataColumn
            Get
                Return Me.dcValContRicavi
            End Get
        End Property
        Public ReadOnly Property VarDimRicaviColumn() As System.Data.DataColumn
            Get
                Return Me.dcVarDimRicavi
            End Get
        End Property
        Public ReadOnly Property ValContLocaColumn() As System.Data.DataColumn
            Get
                Return Me.dcValContLoca
            End Get
        End Property
        Public ReadOnly Property VarContAlRicColumn() As System.Data.DataColumn
            Get
                Return Me.dcVarContAlRic
            End Get
        End Property
        Public ReadOnly Property VarDimAlRicColumn() As System.Data.DataColumn
            Get
                Return Me.dcVarDimAlRic
            End Get
        End Property
        ''' <summary>
        ''' QuoAmmoSosp_Calc and QuoAmmoSosp follow the usual pairing, with the _Calc suffix and
        ''' a partner without it.
        ''' </summary>
        Public ReadOnly Property QuoAmmoSosp_CalcColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuoAmmoSosp_Calc
            End Get
        End Property
        Public ReadOnly Property QuoAmmoSospColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuoAmmoSosp
            End Get
        End Property
        ''' <summary>
        ''' Sys_NumArc is the third value FindByKey passes to Rows.Find, after ChiavePadre and
        ''' ChiaveCustom. FindByKey takes it as a String.
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        ''' <summary>
        ''' Sys_Identity is not among the values FindByKey uses. A row cannot be looked up by it
        ''' through FindByKey.
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        ''' <summary>
        ''' Sys_NumDic is not among the values FindByKey uses either.
        ''' </summary>
        Public ReadOnly Property Sys_NumDicColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property
        '
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows in the Deleted state until AcceptChanges or
                ' RejectChanges runs. So this count can be higher than the number of live
                ' rows.
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' This is the default property, so table(i) returns the typed row directly without a
        ''' cast at the call site.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _IMP_035Row
            Get
                ' The cast holds because NewRowFromBuilder creates every row of this table as
                ' an _IMP_035Row. Out-of-range indexes throw IndexOutOfRangeException. Rows in
                ' the Deleted state are still returned, and reading their current values
                ' throws DeletedRowInaccessibleException.
                Return CType(Me.Rows(index), _IMP_035Row)
            End Get
        End Property
        ''' <summary>
        ''' Returns DataTable to match the base signature. Callers need a CType to
        ''' _IMP_035DataTable to reach the typed members, and that cast holds for the reason
        ''' given above.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            ' MyBase.Clone copies the schema (columns and constraints, but no rows) into a new
            ' instance of the same runtime type, so this cast holds. The copy is a separate
            ' object, so bridator column fields must be set from bridator own Columns collection before
            ' any ...Column property is read on it. That is why InitVars runs on the copy
            ' before it is returned.
            Dim cln As _IMP_035DataTable = CType(MyBase.Clone, _IMP_035DataTable)
            ' InitVars must run after MyBase.Clone and before the copy is returned. If it were
            ' left out, the copy's ...Column properties would not point at the copy's own
            ' columns.
            cln.InitVars()
            Return cln
        End Function
        '
        Public Function New_IMP_035Row() As _IMP_035Row
            ' NewRow returns a detached row that already carries this table's schema and
            ' column defaults. It is not part of Rows, and FindByKey cannot see it, until it
            ' is passed to Add_IMP_035Row. Discarding it without adding it leaves the table
            ' unchanged.
            Return CType(Me.NewRow, _IMP_035Row)
        End Function
        Public Sub Remove_IMP_035Row(ByVal row As _IMP_035Row)
            ' Rows.Remove takes the row out of the collection outright instead of marking it
            ' Deleted. So no pending deletion remains on this table to be sent by a later
            ' update. The row must belong to this table.
            Me.Rows.Remove(row)
        End Sub
        Public Sub Add_IMP_035Row(ByVal row As _IMP_035Row)
            ' Rows.Add throws ArgumentException if the row already belongs to this table or to
            ' another table. Rows from New_IMP_035Row are detached, so they can be added once.
            ' While constraints are enforced, a duplicate primary key raises
            ' ConstraintException and a null in a non-nullable column raises
            ' NoNullAllowedException.
            Me.Rows.Add(row)
        End Sub
        '
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            ' The enumerator is the non-generic DataRowCollection one, so each element comes
            ' back as Object. A For Each loop declared As _IMP_035Row casts each element, and
            ' that cast holds for the reason given at NewRowFromBuilder. Adding or removing
            ' rows while enumerating makes the enumerator throw InvalidOperationException.
            ' Deleted rows are visited too.
            Return Me.Rows.GetEnumerator
        End Function
        '
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As System.Data.DataRow
            ' Every row the table builds goes through this method, whether from NewRow, Fill,
            ' Load, ImportRow or a merge. That is why every DataRow in Rows is an _IMP_035Row,
            ' and why the casts in Item, New_IMP_035Row and FindByKey succeed. Changing the
            ' type created here breaks those casts.
            Return New _IMP_035Row(builder)
        End Function
        '
        Protected Overrides Function GetRowType() As System.Type
            ' DataTable uses this type to build row arrays, for example the result of Select.
            ' It must stay the same type that NewRowFromBuilder creates, or arrays and row
            ' instances would disagree.
            Return GetType(_IMP_035Row)
        End Function
        '
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _IMP_035Row
            ' Rows.Find searches by the table's primary key. The three values must be in the
            ' same order as the primary key columns, and there must be as many of them as
            ' there are key columns. If the table has no primary key, Find throws
            ' MissingPrimaryKeyException. If no row matches, Find returns Nothing, and CType
            ' passes that Nothing straight through. String keys are compared using the table's
            ' CaseSensitive and Locale settings.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _IMP_035Row)
        End Function
    End Class
    '
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _IMP_035Row
        Inherits DataRowBase
        '
        '
        Friend Sub New(ByVal rb As DataRowBuilder)
            ' The base constructor binds the row to the table held by the builder. Me.Table
            ' therefore already refers to the owning table when the next line reads it.
            MyBase.New(rb)
            ' The builder only ever comes from _IMP_035DataTable.NewRowFromBuilder, so
            ' Me.Table is always that type and the cast holds. The typed reference is cached
            ' once here. Me.Table stays the owning table even after the row is removed from
            ' Rows, so this field never needs updating.
            Me.dtIMP_035 = CType(Me.Table, _IMP_035DataTable)
        End Sub
        '
    End Class
    '
End Class
