Imports Bridator.Framework.Base.Serv_DefBase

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
