Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Collections.Generic

Partial Public Class ds750_027
    Inherits DataSetBase
    
    Partial Public Class _750_027DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each column property returns the DataColumn cached in bridator dc field, not a lookup by
        ''' name. Callers can pass the result to the row indexer, to Select filters or to binding
        ''' code.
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
        
        ''' <summary>
        ''' Several items come in a plain form and an _Ires form: N8DaRH and N8DaRH_Ires, N3DaRE and
        ''' N3DaRE_Ires, N1NoAde and N1NoAde_Ires, N2NoAde and N2NoAde_Ires, and S18_c5 through S20
        ''' with their _Ires forms. They are separate columns, and each needs bridator own value.
        ''' </summary>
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
        ''' This block of columns ending in Tra has a matching block ending in Man with the same
        ''' items in the same order. N17ErogCalamTra, N17ErogCalamMan, ImpSosDedExTra and
        ''' ImpSosDedExMan are pairs of the same kind that sit outside both blocks. A new item added
        ''' to one block needs bridator partner in the other.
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
        ''' Mirror of the Tra block above, one column for each Tra column, in the same order.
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
        ''' The AnnoPrec3, AnnoPrec2 and AnnoPrec groups each hold the same ten items: GG, Beni,
        ''' ImmA10, ImmAb, Imm, Altre, Ricavi, IncRim, Prov and Comuni. A change to one group's
        ''' items should be repeated in the other two.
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
        ''' The Med group repeats the AnnoPrec items except GG, which has no Med column.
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
        
        ''' <summary>
        ''' Rows S12 to S17 each expose only a c1 and a c4 column. S18 exposes c2, c3 and c5, and
        ''' S19 exposes c1 to c4 plus the DaQuadri and Man columns.
        ''' </summary>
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
        
        ''' <summary>
        ''' CalS19_DaQuadri and S19_DaQuadri are two separate columns. Code that fills one does not
        ''' fill the other through this table.
        ''' </summary>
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
        ''' Sys_NumArc is the third value FindByKey matches on, after ChiavePadre and ChiaveCustom.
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
        ''' Counts every row in Rows, including rows marked Deleted that have not yet been accepted.
        ''' This can be larger than the number of rows whose fields can be read.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Valid indexes run from 0 to Count - 1. Anything else throws. The row at an index may be
        ''' in the Deleted state, and reading bridator fields then throws
        ''' DeletedRowInaccessibleException.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_027Row
            Get
                ' This cast cannot fail for rows held by this table, because every row is built by
                ' NewRowFromBuilder.
                Return CType(Me.Rows(index),_750_027Row)
            End Get
        End Property
        
        ''' <summary>
        ''' Returns a typed copy of the table's structure. MyBase.Clone builds the new instance and
        ''' copies the schema. InitVars is then run on that copy, so bridator dc fields are set by bridator
        ''' own InitVars. Every column property of the copy reads one of those fields, so the copy
        ''' must not be handed out before that call.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_027DataTable = CType(MyBase.Clone,_750_027DataTable)
            ' Leaving this out hands back a table whose column properties return whatever bridator dc
            ' fields held when MyBase.Clone returned, not what InitVars sets.
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The new row is detached. It is not counted, enumerated or found by FindByKey until it is
        ''' passed to Add_750_027Row. It already has the table's columns and their default values.
        ''' </summary>
        Public Function New_750_027Row() As _750_027Row
            ' The cast always succeeds, because NewRowFromBuilder creates every row of this table
            ' as a _750_027Row.
            Return CType(Me.NewRow,_750_027Row)
        End Function
        
        ''' <summary>
        ''' Removes the row from the table entirely rather than marking it Deleted.
        ''' </summary>
        Public Sub Remove_750_027Row(ByVal row As _750_027Row)
            ' Rows.Remove acts like Delete followed by AcceptChanges on that row. A later update
            ' through a data adapter therefore sends no delete for it. Callers who need the delete
            ' stored must call Delete on the row instead.
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' The row must have come from New_750_027Row on this same table and must not already be in
        ''' it. Otherwise Rows.Add throws ArgumentException.
        ''' </summary>
        Public Sub Add_750_027Row(ByVal row As _750_027Row)
            ' When a primary key is set, bridator columns do not allow DBNull and must be unique. A row
            ' with an empty key part or a key that is already present is rejected here with an
            ' exception, and it is not added.
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Lets For Each run over the table directly. Items come out typed as Object, in Rows
        ''' order, and include rows marked Deleted.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' DataTable calls this for every row it builds, including rows from NewRow, rows loaded by
        ''' a fill and rows from ImportRow. Overriding it is what makes every row of this table a
        ''' _750_027Row, so the casts in Item and New_750_027Row hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_027Row(builder)
        End Function
        
        ''' <summary>
        ''' DataTable uses the returned type when it builds row arrays. Arrays from Select and
        ''' GetErrors then hold _750_027Row and can be cast to that array type. This must name the
        ''' same class NewRowFromBuilder creates.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_027Row)
        End Function
        
        ''' <summary>
        ''' Looks a row up through the table's primary key. The key must be exactly the three
        ''' columns ChiavePadre, ChiaveCustom and Sys_NumArc, in that order. The values are matched
        ''' by position, not by name. Returns Nothing when no row matches.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_027Row
            ' Rows.Find throws MissingPrimaryKeyException if the table has no primary key. It
            ' throws ArgumentException if the key has a number of columns other than three.
            ' Sys_NumArc goes in as a String, so the key column must accept that value for the
            ' match to work.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}),_750_027Row)
        End Function
    End Class
    
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_027Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Friend, so rows are only built by the table through NewRowFromBuilder, never directly by
        ''' callers.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is already set by the builder when MyBase.New returns, so the cast must
            ' come after that call.
            Me.dt750_027 = CType(Me.Table,_750_027DataTable)
        End Sub
        
        ''' <summary>
        ''' All text properties of the row follow the same pattern. The raw value is read from the
        ''' row, turned into the result by GetFieldString, and then fieldValue is assigned back to
        ''' the same column.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.FLAGColumn
                fieldValue = Me(field)
                ' The column name is passed so GetFieldString can tell which field it is handling.
                ' The column object itself is held in field.
                Dim ret As String = Me.GetFieldString(fieldValue, Me.dt750_027.FLAGColumn.ColumnName)
                ' The assignment goes after GetFieldString, so the row keeps whatever fieldValue
                ' holds once that call returns. Because it goes through the DataRow indexer, even
                ' a plain read raises the table's ColumnChanging and ColumnChanged events for this
                ' column.
                Me(field) = fieldValue
                Return ret
            End Get
            Set
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.FLAGColumn
                ' The current value is read first because SetField receives it together with the
                ' new Value. What SetField leaves in fieldValue is what gets stored.
                fieldValue = Me(field)
                Me.SetField(fieldValue, Value, Me.dt750_027.FLAGColumn.ColumnName)
                ' Only this assignment reaches the row. Until it runs, the row still holds the old
                ' value, and any type or constraint failure of the column is raised here.
                Me(field) = fieldValue
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.DatVarColumn
                fieldValue = Me(field)
                Dim ret As String = Me.GetFieldString(fieldValue, Me.dt750_027.DatVarColumn.ColumnName)
                Me(field) = fieldValue
                Return ret
            End Get
            Set
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.DatVarColumn
                fieldValue = Me(field)
                Me.SetField(fieldValue, Value, Me.dt750_027.DatVarColumn.ColumnName)
                Me(field) = fieldValue
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.OraVarColumn
                fieldValue = Me(field)
                Dim ret As String = Me.GetFieldString(fieldValue, Me.dt750_027.OraVarColumn.ColumnName)
                Me(field) = fieldValue
                Return ret
            End Get
            Set
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.OraVarColumn
                fieldValue = Me(field)
                Me.SetField(fieldValue, Value, Me.dt750_027.OraVarColumn.ColumnName)
                Me(field) = fieldValue
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.FlagEditColumn
                fieldValue = Me(field)
                Dim ret As String = Me.GetFieldString(fieldValue, Me.dt750_027.FlagEditColumn.ColumnName)
                Me(field) = fieldValue
                Return ret
            End Get
            Set
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.FlagEditColumn
                fieldValue = Me(field)
                Me.SetField(fieldValue, Value, Me.dt750_027.FlagEditColumn.ColumnName)
                Me(field) = fieldValue
            End Set
        End Property
        
        ''' <summary>
        ''' ChiavePadre is the first of the three values FindByKey matches on. Changing it on a row
        ''' already in the table changes that row's key. When a primary key is set, the change fails
        ''' if another row already has the same three values.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.ChiavePadreColumn
                fieldValue = Me(field)
                Dim ret As String = Me.GetFieldString(fieldValue, Me.dt750_027.ChiavePadreColumn.ColumnName)
                Me(field) = fieldValue
                Return ret
            End Get
            Set
                Dim field As DataColumn
                Dim fieldValue As Object
                field = Me.dt750_027.ChiavePadreColumn
                fieldValue = Me(field)
                ' The new key part is only stored when the next line writes it, so the uniqueness
                ' check of the primary key runs at that assignment.
                Me.SetField(fieldValue, Value, Me.dt750_027.ChiavePadreColumn.ColumnName)
                Me(field) = fieldValue
            End Set
        End Property
        
    End Class
    
End Class
