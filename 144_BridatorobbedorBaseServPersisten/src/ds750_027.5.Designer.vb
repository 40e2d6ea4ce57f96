Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        
        Public ReadOnly Property DatVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        
        Public ReadOnly Property OraVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        
        Public ReadOnly Property FlagEditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        
        Public ReadOnly Property ChiavePadreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property
        
        Public ReadOnly Property ChiaveCustomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        
        Public ReadOnly Property Calc_NColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_N
            End Get
        End Property
        
        Public ReadOnly Property ForzaQuadroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcForzaQuadro
            End Get
        End Property
        
        Public ReadOnly Property N1DaRJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1DaRJ
            End Get
        End Property
        
        Public ReadOnly Property N1DaRJ_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1DaRJ_Ires
            End Get
        End Property
        
        Public ReadOnly Property N1PerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1Perd
            End Get
        End Property
        
        Public ReadOnly Property N1ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N1RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1RitAcc
            End Get
        End Property
        
        Public ReadOnly Property N1ImpEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1ImpEst
            End Get
        End Property
        
        Public ReadOnly Property N1AltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1Altri
            End Get
        End Property
        
        Public ReadOnly Property N2ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN2ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N2RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN2RitAcc
            End Get
        End Property
        
        Public ReadOnly Property N2ImpEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN2ImpEst
            End Get
        End Property
        
        Public ReadOnly Property N2AltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN2Altri
            End Get
        End Property
        
        Public ReadOnly Property N2PerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN2Perd
            End Get
        End Property
        
        Public ReadOnly Property N3ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN3ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N3RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN3RitAcc
            End Get
        End Property
        
        Public ReadOnly Property N3ImpEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN3ImpEst
            End Get
        End Property
        
        Public ReadOnly Property TerDomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTerDom
            End Get
        End Property
        
        Public ReadOnly Property TerDomBisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTerDomBis
            End Get
        End Property
        
        Public ReadOnly Property TerAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTerAgr
            End Get
        End Property
        
        Public ReadOnly Property TerAgrBisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTerAgrBis
            End Get
        End Property
        
        Public ReadOnly Property N4RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN4RitAcc
            End Get
        End Property
        
        Public ReadOnly Property N4AltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN4Altri
            End Get
        End Property
        
        Public ReadOnly Property N5ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN5ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N5RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN5RitAcc
            End Get
        End Property
        
        Public ReadOnly Property N6ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN6ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N6ReddPerdBisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN6ReddPerdBis
            End Get
        End Property
        
        Public ReadOnly Property N7ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN7ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N7RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN7RitAcc
            End Get
        End Property
        
        Public ReadOnly Property N7ImpEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN7ImpEst
            End Get
        End Property
        
        Public ReadOnly Property N8ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N8RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8RitAcc
            End Get
        End Property
        
        Public ReadOnly Property N8ImpEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8ImpEst
            End Get
        End Property
        
        Public ReadOnly Property N8AltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8Altri
            End Get
        End Property
        
        Public ReadOnly Property N8ReddPerdAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8ReddPerdA
            End Get
        End Property
        
        Public ReadOnly Property N8RitAccAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8RitAccA
            End Get
        End Property
        
        Public ReadOnly Property N8ImpEstAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8ImpEstA
            End Get
        End Property
        
        Public ReadOnly Property N8AltriAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8AltriA
            End Get
        End Property
        
        Public ReadOnly Property N8ReddPerdBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8ReddPerdB
            End Get
        End Property
        
        Public ReadOnly Property N8RitAccBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8RitAccB
            End Get
        End Property
        
        Public ReadOnly Property N8ImpEstBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8ImpEstB
            End Get
        End Property
        
        Public ReadOnly Property N8AltriBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8AltriB
            End Get
        End Property
        
        Public ReadOnly Property N9ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN9ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N9RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN9RitAcc
            End Get
        End Property
        
        Public ReadOnly Property N9ImpEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN9ImpEst
            End Get
        End Property
        
        Public ReadOnly Property N10ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN10ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property TotReddPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotReddPer
            End Get
        End Property
        
        Public ReadOnly Property TotRitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotRitAcc
            End Get
        End Property
        
        Public ReadOnly Property TotImpPagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotImpPag
            End Get
        End Property
        
        Public ReadOnly Property TotAltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotAltri
            End Get
        End Property
        
        Public ReadOnly Property N11ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN11ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N11RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN11RitAcc
            End Get
        End Property
        
        Public ReadOnly Property SezMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSezM
            End Get
        End Property
        
        Public ReadOnly Property TassSepAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTassSepAcc
            End Get
        End Property
        
        Public ReadOnly Property N12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN12
            End Get
        End Property
        
        Public ReadOnly Property N13daRFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN13daRF
            End Get
        End Property
        
        Public ReadOnly Property N13daRGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN13daRG
            End Get
        End Property
        
        Public ReadOnly Property N13daRHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN13daRH
            End Get
        End Property
        
        Public ReadOnly Property N13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN13
            End Get
        End Property
        
        Public ReadOnly Property N14DaRGPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DaRGPerd
            End Get
        End Property
        
        Public ReadOnly Property N14DaRFPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DaRFPerd
            End Get
        End Property
        
        Public ReadOnly Property N14DaRFPerdIllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DaRFPerdIll
            End Get
        End Property
        
        Public ReadOnly Property N14DaRD15PerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DaRD15Perd
            End Get
        End Property
        
        Public ReadOnly Property N14DaRF64PerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DaRF64Perd
            End Get
        End Property
        
        Public ReadOnly Property N14DaRG32PerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DaRG32Perd
            End Get
        End Property
        
        Public ReadOnly Property N14DaRH10PerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DaRH10Perd
            End Get
        End Property
        
        Public ReadOnly Property N14DiPeriodoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DiPeriodo
            End Get
        End Property
        
        Public ReadOnly Property N14PienaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14Piena
            End Get
        End Property
        
        Public ReadOnly Property N14LavAutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14LavAut
            End Get
        End Property
        
        Public ReadOnly Property N15RipCFCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN15RipCFC
            End Get
        End Property
        
        Public ReadOnly Property N15c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN15c1
            End Get
        End Property
        
        Public ReadOnly Property N15c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN15c2
            End Get
        End Property
        
        Public ReadOnly Property N15c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN15c3
            End Get
        End Property
        
        Public ReadOnly Property N15UtiDistr_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN15UtiDistr_Ires
            End Get
        End Property
        
        Public ReadOnly Property N15c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN15c4
            End Get
        End Property
        
        Public ReadOnly Property N18c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c1
            End Get
        End Property
        
        Public ReadOnly Property N18c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c2
            End Get
        End Property
        
        Public ReadOnly Property N18c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c3
            End Get
        End Property
        
        Public ReadOnly Property N18c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c4
            End Get
        End Property
        
        Public ReadOnly Property N18c5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c5
            End Get
        End Property
        
        Public ReadOnly Property N18c6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c6
            End Get
        End Property
        
        Public ReadOnly Property N18c7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c7
            End Get
        End Property
        
        Public ReadOnly Property N22c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN22c1
            End Get
        End Property
        
        Public ReadOnly Property N22c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN22c2
            End Get
        End Property
        
        Public ReadOnly Property CreImp_RFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImp_RF
            End Get
        End Property
        
        Public ReadOnly Property CreImp_RGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImp_RG
            End Get
        End Property
        
        Public ReadOnly Property CreImp_RHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImp_RH
            End Get
        End Property
        
        Public ReadOnly Property CreImp_AltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImp_Altro
            End Get
        End Property
        
        Public ReadOnly Property CreImp_TotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImp_Tot
            End Get
        End Property
        
        Public ReadOnly Property AltriCre_RFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriCre_RF
            End Get
        End Property
        
        Public ReadOnly Property AltriCre_RGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriCre_RG
            End Get
        End Property
        
        Public ReadOnly Property AltriCre_RHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriCre_RH
            End Get
        End Property
        
        Public ReadOnly Property AltriCre_AltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriCre_Altro
            End Get
        End Property
        
        Public ReadOnly Property AltriCre_TotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriCre_Tot
            End Get
        End Property
        
        Public ReadOnly Property Riten70Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRiten70
            End Get
        End Property
        
        Public ReadOnly Property CreImpAreeSvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImpAreeSva
            End Get
        End Property
        
        Public ReadOnly Property RappAgenziaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRappAgenzia
            End Get
        End Property
        
        Public ReadOnly Property RappAgenziaRitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRappAgenziaRit
            End Get
        End Property
        
        Public ReadOnly Property ReddRicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddRic
            End Get
        End Property
        
        Public ReadOnly Property ImpSosDedExColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSosDedEx
            End Get
        End Property
        
        Public ReadOnly Property RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRitAcc
            End Get
        End Property
        
        Public ReadOnly Property TotReddEsZFUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotReddEsZFU
            End Get
        End Property
        
        Public ReadOnly Property TotReddZESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotReddZES
            End Get
        End Property
        
        Public ReadOnly Property ProvNolImbarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvNolImbar
            End Get
        End Property
        
        Public ReadOnly Property UtiliSocSemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiliSocSem
            End Get
        End Property
        
        Public ReadOnly Property UtiliSocSemDiCuiDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiliSocSemDiCuiDed
            End Get
        End Property
        
        Public ReadOnly Property ReddDomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddDom
            End Get
        End Property
        
        Public ReadOnly Property ReddAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddAgr
            End Get
        End Property
        
        Public ReadOnly Property MaggReddDomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMaggReddDom
            End Get
        End Property
        
        Public ReadOnly Property MaggReddAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMaggReddAgr
            End Get
        End Property
        
        Public ReadOnly Property CapitSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapitSoc
            End Get
        End Property
        
        Public ReadOnly Property CalcPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcPerd
            End Get
        End Property
        
        Public ReadOnly Property ReddPerdOrdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddPerdOrd
            End Get
        End Property
        
        Public ReadOnly Property ReddPerdSemplColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddPerdSempl
            End Get
        End Property
        
        Public ReadOnly Property LavAutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLavAut
            End Get
        End Property
        
        Public ReadOnly Property AllevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAllev
            End Get
        End Property
        
        Public ReadOnly Property PartImpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartImpresa
            End Get
        End Property
        
        Public ReadOnly Property PartAssProColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartAssPro
            End Get
        End Property
        
        Public ReadOnly Property PartSocSemplColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartSocSempl
            End Get
        End Property
        
        Public ReadOnly Property TotaleRidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotaleRid
            End Get
        End Property
        
        Public ReadOnly Property Calc_PerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_Perd
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiD
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiH
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiJ
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiF
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiG
            End Get
        End Property
        
        Public ReadOnly Property Perd_ZFU_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_ZFU_F
            End Get
        End Property
        
        Public ReadOnly Property Perd_ZFU_GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_ZFU_G
            End Get
        End Property
        
        Public ReadOnly Property Perd_ZFU_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_ZFU_H
            End Get
        End Property
        
        Public ReadOnly Property Perd_NoLimitFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_NoLimitF
            End Get
        End Property
        
        Public ReadOnly Property Perd_NoLimitGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_NoLimitG
            End Get
        End Property
        
        Public ReadOnly Property Perd_NoLimitHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_NoLimitH
            End Get
        End Property
        
        Public ReadOnly Property PerdPrecLimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdPrecLim
            End Get
        End Property
        
        Public ReadOnly Property PerdPrecPienaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdPrecPiena
            End Get
        End Property
        
        Public ReadOnly Property PerdQuaRVLimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdQuaRVLim
            End Get
        End Property
        
        Public ReadOnly Property PerdQuaRVPienaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdQuaRVPiena
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_ProvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_Prov
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_F
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_G
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_D
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_ResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_Res
            End Get
        End Property
        
        Public ReadOnly Property Perd_RF_ProvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RF_Prov
            End Get
        End Property
        
        Public ReadOnly Property Perd_RF_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RF_D
            End Get
        End Property
        
        Public ReadOnly Property Perd_RF_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RF_H
            End Get
        End Property
        
        Public ReadOnly Property Perd_RF_ResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RF_Res
            End Get
        End Property
        
        Public ReadOnly Property Perd_RG_ProvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RG_Prov
            End Get
        End Property
        
        Public ReadOnly Property Perd_RG_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RG_D
            End Get
        End Property
        
        Public ReadOnly Property Perd_RG_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RG_H
            End Get
        End Property
        
        Public ReadOnly Property Perd_RG_ResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RG_Res
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c5_ProvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c5_Prov
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c5_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c5_H
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c5_ResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c5_Res
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c6_ProvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c6_Prov
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c6_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c6_H
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c6_ResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c6_Res
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c7_ProvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c7_Prov
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c7_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c7_F
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c7_GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c7_G
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c7_ResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c7_Res
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_ProvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_Prov
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_JColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_J
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_F
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_G
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_D
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_H
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_ResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_Res
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_ProvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_Prov
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_JColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_J
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_F
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_G
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_D
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_H
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_ResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_Res
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite1
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite2
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite3
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite4
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite5
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite6
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite7
            End Get
        End Property
        
        Public ReadOnly Property CalcS5PerdLimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcS5PerdLim
            End Get
        End Property
        
        Public ReadOnly Property S5PerdLimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS5PerdLim
            End Get
        End Property
        
        Public ReadOnly Property CalcS6PerdPienaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcS6PerdPiena
            End Get
        End Property
        
        Public ReadOnly Property S6PerdPienaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS6PerdPiena
            End Get
        End Property
        
        Public ReadOnly Property RS_MaggCorrRFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRS_MaggCorrRF
            End Get
        End Property
        
        Public ReadOnly Property RS_ImpostaRFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRS_ImpostaRF
            End Get
        End Property
        
        Public ReadOnly Property RS_MaggCorrRGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRS_MaggCorrRG
            End Get
        End Property
        
        Public ReadOnly Property RS_ImpostaRGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRS_ImpostaRG
            End Get
        End Property
        
        Public ReadOnly Property RS_MaggCorrREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRS_MaggCorrRE
            End Get
        End Property
        
        Public ReadOnly Property RS_ImpostaREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRS_ImpostaRE
            End Get
        End Property
        
        Public ReadOnly Property RS_MaggCorrRQ80Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRS_MaggCorrRQ80
            End Get
        End Property
        
        Public ReadOnly Property RS_ImpostaRQ80Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRS_ImpostaRQ80
            End Get
        End Property
        
        Public ReadOnly Property Calc_Perd_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_Perd_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiD_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiD_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiH_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiH_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiJ_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiJ_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiF_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiF_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiG_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiG_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_NoLimitF_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_NoLimitF_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_NoLimitG_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_NoLimitG_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_NoLimitH_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_NoLimitH_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_Prov_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_Prov_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_F_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_F_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_G_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_G_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_D_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_D_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_Res_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_Res_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RF_Prov_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RF_Prov_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RF_D_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RF_D_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RF_H_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RF_H_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RF_Res_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RF_Res_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RG_Prov_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RG_Prov_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RG_D_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RG_D_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RG_H_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RG_H_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RG_Res_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RG_Res_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c5_Prov_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c5_Prov_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c5_H_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c5_H_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c5_Res_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c5_Res_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c6_Prov_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c6_Prov_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c6_H_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c6_H_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c6_Res_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c6_Res_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c7_Prov_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c7_Prov_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c7_F_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c7_F_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c7_G_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c7_G_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c7_Res_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c7_Res_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_Prov_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_Prov_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_J_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_J_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_F_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_F_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_G_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_G_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_D_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_D_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_H_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_H_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_Res_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_Res_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_Prov_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_Prov_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_J_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_J_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_F_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_F_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_G_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_G_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_D_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_D_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_H_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_H_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_Res_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_Res_Ires
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite1_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite1_Ires
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite2_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite2_Ires
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite3_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite3_Ires
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite4_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite4_Ires
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite5_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite5_Ires
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite6_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite6_Ires
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite7_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite7_Ires
            End Get
        End Property
        
        Public ReadOnly Property N16SommeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16Somme
            End Get
        End Property
        
        Public ReadOnly Property N16ContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16Contr
            End Get
        End Property
        
        Public ReadOnly Property N16IndenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16Inden
            End Get
        End Property
        
        Public ReadOnly Property N16EnasarcoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16Enasarco
            End Get
        End Property
        
        Public ReadOnly Property N16c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16c1
            End Get
        End Property
        
    End Class
    
End Class
