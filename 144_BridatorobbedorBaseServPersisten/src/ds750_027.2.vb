Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_027
    Inherits DataSetBase

    Partial Public Class _750_027DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable


#Region "generated property accessor"
        ''' <summary>
        ''' Each accessor returns the column object held in bridator backing field, not a copy, so a
        ''' change a caller makes to it (expression, default value, nullability) applies to the
        ''' whole table and is seen by every other caller. The properties are read-only so that
        ''' no caller can swap in a different column.
        ''' </summary>
        Public ReadOnly Property N16c2Column() As DataColumn
            Get
                Return Me.dcN16c2
            End Get
        End Property
        Public ReadOnly Property N17MutuiAgrColumn() As DataColumn
            Get
                Return Me.dcN17MutuiAgr
            End Get
        End Property
        Public ReadOnly Property N17MutuiAgrNewColumn() As DataColumn
            Get
                Return Me.dcN17MutuiAgrNew
            End Get
        End Property
        Public ReadOnly Property N17MutuiImmColumn() As DataColumn
            Get
                Return Me.dcN17MutuiImm
            End Get
        End Property
        Public ReadOnly Property N17MutuiManColumn() As DataColumn
            Get
                Return Me.dcN17MutuiMan
            End Get
        End Property
        Public ReadOnly Property N17SpeseColumn() As DataColumn
            Get
                Return Me.dcN17Spese
            End Get
        End Property
        Public ReadOnly Property N17ErogStudioColumn() As DataColumn
            Get
                Return Me.dcN17ErogStudio
            End Get
        End Property
        Public ReadOnly Property N17ErogSpettColumn() As DataColumn
            Get
                Return Me.dcN17ErogSpett
            End Get
        End Property
        Public ReadOnly Property N17ErogMusicColumn() As DataColumn
            Get
                Return Me.dcN17ErogMusic
            End Get
        End Property
        Public ReadOnly Property N17ErogSoccColumn() As DataColumn
            Get
                Return Me.dcN17ErogSocc
            End Get
        End Property
        Public ReadOnly Property N17ErogVeneziaColumn() As DataColumn
            Get
                Return Me.dcN17ErogVenezia
            End Get
        End Property
        Public ReadOnly Property N17ErogCalamStraordColumn() As DataColumn
            Get
                Return Me.dcN17ErogCalamStraord
            End Get
        End Property
        Public ReadOnly Property N17AltriOneriColumn() As DataColumn
            Get
                Return Me.dcN17AltriOneri
            End Get
        End Property
        Public ReadOnly Property N17VerdeColumn() As DataColumn
            Get
                Return Me.dcN17Verde
            End Get
        End Property
        Public ReadOnly Property N17VerdeCondColumn() As DataColumn
            Get
                Return Me.dcN17VerdeCond
            End Get
        End Property
        Public ReadOnly Property N17ErogONLUSColumn() As DataColumn
            Get
                Return Me.dcN17ErogONLUS
            End Get
        End Property
        Public ReadOnly Property N17ErogOVColumn() As DataColumn
            Get
                Return Me.dcN17ErogOV
            End Get
        End Property
        Public ReadOnly Property N17c1Column() As DataColumn
            Get
                Return Me.dcN17c1
            End Get
        End Property
        Public ReadOnly Property N17c2Column() As DataColumn
            Get
                Return Me.dcN17c2
            End Get
        End Property
        Public ReadOnly Property N17c3Column() As DataColumn
            Get
                Return Me.dcN17c3
            End Get
        End Property
        Public ReadOnly Property N17c4Column() As DataColumn
            Get
                Return Me.dcN17c4
            End Get
        End Property
        Public ReadOnly Property N17c5Column() As DataColumn
            Get
                Return Me.dcN17c5
            End Get
        End Property
        Public ReadOnly Property N17c6Column() As DataColumn
            Get
                Return Me.dcN17c6
            End Get
        End Property
        Public ReadOnly Property N17c7Column() As DataColumn
            Get
                Return Me.dcN17c7
            End Get
        End Property
        Public ReadOnly Property N17c8Column() As DataColumn
            Get
                Return Me.dcN17c8
            End Get
        End Property
        Public ReadOnly Property N17c9Column() As DataColumn
            Get
                Return Me.dcN17c9
            End Get
        End Property
        Public ReadOnly Property N17c10Column() As DataColumn
            Get
                Return Me.dcN17c10
            End Get
        End Property
        Public ReadOnly Property N17c11Column() As DataColumn
            Get
                Return Me.dcN17c11
            End Get
        End Property
        Public ReadOnly Property N17c12Column() As DataColumn
            Get
                Return Me.dcN17c12
            End Get
        End Property
        Public ReadOnly Property N17c13Column() As DataColumn
            Get
                Return Me.dcN17c13
            End Get
        End Property
        Public ReadOnly Property N17c14Column() As DataColumn
            Get
                Return Me.dcN17c14
            End Get
        End Property
        Public ReadOnly Property N17c15Column() As DataColumn
            Get
                Return Me.dcN17c15
            End Get
        End Property
        Public ReadOnly Property N17c16Column() As DataColumn
            Get
                Return Me.dcN17c16
            End Get
        End Property
        Public ReadOnly Property N17c17Column() As DataColumn
            Get
                Return Me.dcN17c17
            End Get
        End Property
        Public ReadOnly Property N17c18Column() As DataColumn
            Get
                Return Me.dcN17c18
            End Get
        End Property
        Public ReadOnly Property N17c19Column() As DataColumn
            Get
                Return Me.dcN17c19
            End Get
        End Property
        ''' <summary>
        ''' This column sits between N17c19 and N17c20 but is a column of bridator own. Reading it by
        ''' position instead of through this property would shift every later N17 index by one.
        ''' </summary>
        Public ReadOnly Property NumModRN17_11_19AColumn() As DataColumn
            Get
                Return Me.dcNumModRN17_11_19A
            End Get
        End Property
        Public ReadOnly Property N17c20Column() As DataColumn
            Get
                Return Me.dcN17c20
            End Get
        End Property
        Public ReadOnly Property N17c21Column() As DataColumn
            Get
                Return Me.dcN17c21
            End Get
        End Property
        Public ReadOnly Property N17c22Column() As DataColumn
            Get
                Return Me.dcN17c22
            End Get
        End Property
        Public ReadOnly Property N17c23Column() As DataColumn
            Get
                Return Me.dcN17c23
            End Get
        End Property
        Public ReadOnly Property N17c24Column() As DataColumn
            Get
                Return Me.dcN17c24
            End Get
        End Property
        ''' <summary>
        ''' This one is also interleaved in the N17 sequence, between N17c24 and N17c25. Keep it
        ''' in place when adding or reordering neighbouring accessors.
        ''' </summary>
        Public ReadOnly Property NumModRN17_24_24CColumn() As DataColumn
            Get
                Return Me.dcNumModRN17_24_24C
            End Get
        End Property
        Public ReadOnly Property N17c25Column() As DataColumn
            Get
                Return Me.dcN17c25
            End Get
        End Property
        Public ReadOnly Property N17c26Column() As DataColumn
            Get
                Return Me.dcN17c26
            End Get
        End Property
        Public ReadOnly Property N17c27Column() As DataColumn
            Get
                Return Me.dcN17c27
            End Get
        End Property
        Public ReadOnly Property N17c28Column() As DataColumn
            Get
                Return Me.dcN17c28
            End Get
        End Property
        Public ReadOnly Property N17c29Column() As DataColumn
            Get
                Return Me.dcN17c29
            End Get
        End Property
        Public ReadOnly Property N17c30Column() As DataColumn
            Get
                Return Me.dcN17c30
            End Get
        End Property
        Public ReadOnly Property N17c31Column() As DataColumn
            Get
                Return Me.dcN17c31
            End Get
        End Property
        Public ReadOnly Property N17c32Column() As DataColumn
            Get
                Return Me.dcN17c32
            End Get
        End Property
        Public ReadOnly Property N17c33Column() As DataColumn
            Get
                Return Me.dcN17c33
            End Get
        End Property
        Public ReadOnly Property N17c34Column() As DataColumn
            Get
                Return Me.dcN17c34
            End Get
        End Property
        Public ReadOnly Property N17c35Column() As DataColumn
            Get
                Return Me.dcN17c35
            End Get
        End Property
        ''' <summary>
        ''' This one is also interleaved, after N17c35 and before N17c36. Like the other NumMod
        ''' columns it is separate from the numbered cN17 fields.
        ''' </summary>
        Public ReadOnly Property NumModRN17_33_35AColumn() As DataColumn
            Get
                Return Me.dcNumModRN17_33_35A
            End Get
        End Property
        Public ReadOnly Property N17c36Column() As DataColumn
            Get
                Return Me.dcN17c36
            End Get
        End Property
        Public ReadOnly Property N17c37Column() As DataColumn
            Get
                Return Me.dcN17c37
            End Get
        End Property
        Public ReadOnly Property N17c38Column() As DataColumn
            Get
                Return Me.dcN17c38
            End Get
        End Property
        Public ReadOnly Property N17c39Column() As DataColumn
            Get
                Return Me.dcN17c39
            End Get
        End Property
        Public ReadOnly Property N17c40Column() As DataColumn
            Get
                Return Me.dcN17c40
            End Get
        End Property
        Public ReadOnly Property N17c41Column() As DataColumn
            Get
                Return Me.dcN17c41
            End Get
        End Property
        Public ReadOnly Property N17c42Column() As DataColumn
            Get
                Return Me.dcN17c42
            End Get
        End Property
        Public ReadOnly Property N17c43Column() As DataColumn
            Get
                Return Me.dcN17c43
            End Get
        End Property
        Public ReadOnly Property N19c1Column() As DataColumn
            Get
                Return Me.dcN19c1
            End Get
        End Property
        Public ReadOnly Property N19c2Column() As DataColumn
            Get
                Return Me.dcN19c2
            End Get
        End Property
        Public ReadOnly Property N19c3Column() As DataColumn
            Get
                Return Me.dcN19c3
            End Get
        End Property
        Public ReadOnly Property N19c4Column() As DataColumn
            Get
                Return Me.dcN19c4
            End Get
        End Property
        Public ReadOnly Property N19c5Column() As DataColumn
            Get
                Return Me.dcN19c5
            End Get
        End Property
        Public ReadOnly Property N19c6Column() As DataColumn
            Get
                Return Me.dcN19c6
            End Get
        End Property
        Public ReadOnly Property N20c1Column() As DataColumn
            Get
                Return Me.dcN20c1
            End Get
        End Property
        Public ReadOnly Property N20c2Column() As DataColumn
            Get
                Return Me.dcN20c2
            End Get
        End Property
        Public ReadOnly Property N20c3Column() As DataColumn
            Get
                Return Me.dcN20c3
            End Get
        End Property
        Public ReadOnly Property N20c4Column() As DataColumn
            Get
                Return Me.dcN20c4
            End Get
        End Property
        Public ReadOnly Property N20c5Column() As DataColumn
            Get
                Return Me.dcN20c5
            End Get
        End Property
        Public ReadOnly Property N20c6Column() As DataColumn
            Get
                Return Me.dcN20c6
            End Get
        End Property
        Public ReadOnly Property N21Column() As DataColumn
            Get
                Return Me.dcN21
            End Get
        End Property
        Public ReadOnly Property N21c2Column() As DataColumn
            Get
                Return Me.dcN21c2
            End Get
        End Property
        Public ReadOnly Property N23Column() As DataColumn
            Get
                Return Me.dcN23
            End Get
        End Property
        Public ReadOnly Property N24Column() As DataColumn
            Get
                Return Me.dcN24
            End Get
        End Property
        Public ReadOnly Property N25Column() As DataColumn
            Get
                Return Me.dcN25
            End Get
        End Property
        Public ReadOnly Property N26c1Column() As DataColumn
            Get
                Return Me.dcN26c1
            End Get
        End Property
        Public ReadOnly Property N26c2Column() As DataColumn
            Get
                Return Me.dcN26c2
            End Get
        End Property
        Public ReadOnly Property N26c3Column() As DataColumn
            Get
                Return Me.dcN26c3
            End Get
        End Property
        ''' <summary>
        ''' N26c4_DaSP, N26c4_Altri and N26c4 are three distinct columns. Nothing in these
        ''' accessors keeps N26c4 in step with the other two. Any relation between them is kept
        ''' wherever the values are written.
        ''' </summary>
        Public ReadOnly Property N26c4_DaSPColumn() As DataColumn
            Get
                Return Me.dcN26c4_DaSP
            End Get
        End Property
        Public ReadOnly Property N26c4_AltriColumn() As DataColumn
            Get
                Return Me.dcN26c4_Altri
            End Get
        End Property
        Public ReadOnly Property N26c4Column() As DataColumn
            Get
                Return Me.dcN26c4
            End Get
        End Property
        Public ReadOnly Property N26c5Column() As DataColumn
            Get
                Return Me.dcN26c5
            End Get
        End Property
        ''' <summary>
        ''' N26DiCui60 and N26DiCui30 are separate columns from the numbered N26 entries.
        ''' Writing one does not update the others.
        ''' </summary>
        Public ReadOnly Property N26DiCui60Column() As DataColumn
            Get
                Return Me.dcN26DiCui60
            End Get
        End Property
        Public ReadOnly Property N26DiCui30Column() As DataColumn
            Get
                Return Me.dcN26DiCui30
            End Get
        End Property
        Public ReadOnly Property N26c6Column() As DataColumn
            Get
                Return Me.dcN26c6
            End Get
        End Property
        Public ReadOnly Property N26c7Column() As DataColumn
            Get
                Return Me.dcN26c7
            End Get
        End Property
        Public ReadOnly Property NumRighiS41Column() As DataColumn
            Get
                Return Me.dcNumRighiS41
            End Get
        End Property
        Public ReadOnly Property S41TotRitColumn() As DataColumn
            Get
                Return Me.dcS41TotRit
            End Get
        End Property
        Public ReadOnly Property DedAceCredDaRestColumn() As DataColumn
            Get
                Return Me.dcDedAceCredDaRest
            End Get
        End Property
        Public ReadOnly Property DedAceSpettanteColumn() As DataColumn
            Get
                Return Me.dcDedAceSpettante
            End Get
        End Property
        Public ReadOnly Property DedAceResDichOldColumn() As DataColumn
            Get
                Return Me.dcDedAceResDichOld
            End Get
        End Property
        ''' <summary>
        ''' DedAceResPrecDich_F and DedAceResPrecDich are two different columns with two
        ''' different backing fields. Reading one in place of the other compiles without error.
        ''' </summary>
        Public ReadOnly Property DedAceResPrecDich_FColumn() As DataColumn
            Get
                Return Me.dcDedAceResPrecDich_F
            End Get
        End Property
        Public ReadOnly Property DedAceResPrecDichColumn() As DataColumn
            Get
                Return Me.dcDedAceResPrecDich
            End Get
        End Property
        Public ReadOnly Property DedAceRicevutoColumn() As DataColumn
            Get
                Return Me.dcDedAceRicevuto
            End Get
        End Property
        Public ReadOnly Property DedAceCompensatoColumn() As DataColumn
            Get
                Return Me.dcDedAceCompensato
            End Get
        End Property
        Public ReadOnly Property DedAceAttribuitoColumn() As DataColumn
            Get
                Return Me.dcDedAceAttribuito
            End Get
        End Property
        Public ReadOnly Property DedAceCedutoColumn() As DataColumn
            Get
                Return Me.dcDedAceCeduto
            End Get
        End Property
        Public ReadOnly Property DedAceRimborsoColumn() As DataColumn
            Get
                Return Me.dcDedAceRimborso
            End Get
        End Property
        Public ReadOnly Property DedAceTraspConsColumn() As DataColumn
            Get
                Return Me.dcDedAceTraspCons
            End Get
        End Property
        Public ReadOnly Property DedAceResiduoColumn() As DataColumn
            Get
                Return Me.dcDedAceResiduo
            End Get
        End Property
        Public ReadOnly Property DedAceRiversatoColumn() As DataColumn
            Get
                Return Me.dcDedAceRiversato
            End Get
        End Property
        Public ReadOnly Property S45IncrColumn() As DataColumn
            Get
                Return Me.dcS45Incr
            End Get
        End Property
        Public ReadOnly Property S45DecrColumn() As DataColumn
            Get
                Return Me.dcS45Decr
            End Get
        End Property
        Public ReadOnly Property S45RidColumn() As DataColumn
            Get
                Return Me.dcS45Rid
            End Get
        End Property
        Public ReadOnly Property S45DiffColumn() As DataColumn
            Get
                Return Me.dcS45Diff
            End Get
        End Property
        ''' <summary>
        ''' S45PatrNettoCalc and S45PatrNetto are separate columns. This table does not copy or
        ''' compare them, so code that needs them to agree must do that itself.
        ''' </summary>
        Public ReadOnly Property S45PatrNettoCalcColumn() As DataColumn
            Get
                Return Me.dcS45PatrNettoCalc
            End Get
        End Property
        Public ReadOnly Property S45PatrNettoColumn() As DataColumn
            Get
                Return Me.dcS45PatrNetto
            End Get
        End Property
        Public ReadOnly Property S45FlagColumn() As DataColumn
            Get
                Return Me.dcS45Flag
            End Get
        End Property
        Public ReadOnly Property S45GGColumn() As DataColumn
            Get
                Return Me.dcS45GG
            End Get
        End Property
        Public ReadOnly Property S45MinImpColumn() As DataColumn
            Get
                Return Me.dcS45MinImp
            End Get
        End Property
        Public ReadOnly Property S45RendColumn() As DataColumn
            Get
                Return Me.dcS45Rend
            End Get
        End Property
        Public ReadOnly Property S45DaRVColumn() As DataColumn
            Get
                Return Me.dcS45DaRV
            End Get
        End Property
        Public ReadOnly Property S45TotRendAttrColumn() As DataColumn
            Get
                Return Me.dcS45TotRendAttr
            End Get
        End Property
        Public ReadOnly Property S45RendTotColumn() As DataColumn
            Get
                Return Me.dcS45RendTot
            End Get
        End Property
        Public ReadOnly Property S45EccCreIrapColumn() As DataColumn
            Get
                Return Me.dcS45EccCreIrap
            End Get
        End Property
        Public ReadOnly Property S45EccAttrColumn() As DataColumn
            Get
                Return Me.dcS45EccAttr
            End Get
        End Property
        Public ReadOnly Property S45RecACEInnColumn() As DataColumn
            Get
                Return Me.dcS45RecACEInn
            End Get
        End Property
        Public ReadOnly Property S45ParIvaColumn() As DataColumn
            Get
                Return Me.dcS45ParIva
            End Get
        End Property
        Public ReadOnly Property S46c1Column() As DataColumn
            Get
                Return Me.dcS46c1
            End Get
        End Property
        Public ReadOnly Property S46c2Column() As DataColumn
            Get
                Return Me.dcS46c2
            End Get
        End Property
        Public ReadOnly Property S46c3Column() As DataColumn
            Get
                Return Me.dcS46c3
            End Get
        End Property
        Public ReadOnly Property S46c4Column() As DataColumn
            Get
                Return Me.dcS46c4
            End Get
        End Property
        Public ReadOnly Property S46c5Column() As DataColumn
            Get
                Return Me.dcS46c5
            End Get
        End Property
        Public ReadOnly Property S46c6Column() As DataColumn
            Get
                Return Me.dcS46c6
            End Get
        End Property
        Public ReadOnly Property S46c7Column() As DataColumn
            Get
                Return Me.dcS46c7
            End Get
        End Property
        Public ReadOnly Property S46c8Column() As DataColumn
            Get
                Return Me.dcS46c8
            End Get
        End Property
        Public ReadOnly Property S46c9Column() As DataColumn
            Get
                Return Me.dcS46c9
            End Get
        End Property
        Public ReadOnly Property S46c10Column() As DataColumn
            Get
                Return Me.dcS46c10
            End Get
        End Property
        Public ReadOnly Property S46c11Column() As DataColumn
            Get
                Return Me.dcS46c11
            End Get
        End Property
        ''' <summary>
        ''' The DedACE and ACE columns below form parallel sets keyed by the same RJ, RF, RG, RH
        ''' and RD prefixes. A new prefix needs an accessor added in both sets, and in both
        ''' _Ires sets further down, to stay aligned.
        ''' </summary>
        Public ReadOnly Property RJ_DedACEColumn() As DataColumn
            Get
                Return Me.dcRJ_DedACE
            End Get
        End Property
        Public ReadOnly Property RF_DedACEColumn() As DataColumn
            Get
                Return Me.dcRF_DedACE
            End Get
        End Property
        Public ReadOnly Property RG_DedACEColumn() As DataColumn
            Get
                Return Me.dcRG_DedACE
            End Get
        End Property
        Public ReadOnly Property RH_DedACEColumn() As DataColumn
            Get
                Return Me.dcRH_DedACE
            End Get
        End Property
        Public ReadOnly Property RD_DedACEColumn() As DataColumn
            Get
                Return Me.dcRD_DedACE
            End Get
        End Property
        Public ReadOnly Property RJ_ACEColumn() As DataColumn
            Get
                Return Me.dcRJ_ACE
            End Get
        End Property
        Public ReadOnly Property RF_ACEColumn() As DataColumn
            Get
                Return Me.dcRF_ACE
            End Get
        End Property
        Public ReadOnly Property RG_ACEColumn() As DataColumn
            Get
                Return Me.dcRG_ACE
            End Get
        End Property
        Public ReadOnly Property RH_ACEColumn() As DataColumn
            Get
                Return Me.dcRH_ACE
            End Get
        End Property
        Public ReadOnly Property RD_ACEColumn() As DataColumn
            Get
                Return Me.dcRD_ACE
            End Get
        End Property
        ''' <summary>
        ''' TotUtil and Residuo_ACE close the set above, but this code only exposes them. Any
        ''' total or remainder is stored, not computed here.
        ''' </summary>
        Public ReadOnly Property TotUtilColumn() As DataColumn
            Get
                Return Me.dcTotUtil
            End Get
        End Property
        Public ReadOnly Property Residuo_ACEColumn() As DataColumn
            Get
                Return Me.dcResiduo_ACE
            End Get
        End Property
        Public ReadOnly Property NumModStartupColumn() As DataColumn
            Get
                Return Me.dcNumModStartup
            End Get
        End Property
        Public ReadOnly Property S124DetrTotStartUpColumn() As DataColumn
            Get
                Return Me.dcS124DetrTotStartUp
            End Get
        End Property
        Public ReadOnly Property S124DetrTotPMColumn() As DataColumn
            Get
                Return Me.dcS124DetrTotPM
            End Get
        End Property
        Public ReadOnly Property S124TotInvColumn() As DataColumn
            Get
                Return Me.dcS124TotInv
            End Get
        End Property
        Public ReadOnly Property S124Column() As DataColumn
            Get
                Return Me.dcS124
            End Get
        End Property
        Public ReadOnly Property RF_ZColumn() As DataColumn
            Get
                Return Me.dcRF_Z
            End Get
        End Property
        Public ReadOnly Property RG_ZColumn() As DataColumn
            Get
                Return Me.dcRG_Z
            End Get
        End Property
        Public ReadOnly Property DiCuiIll_ZColumn() As DataColumn
            Get
                Return Me.dcDiCuiIll_Z
            End Get
        End Property
        Public ReadOnly Property RH11_ZColumn() As DataColumn
            Get
                Return Me.dcRH11_Z
            End Get
        End Property
        Public ReadOnly Property NumModZoneFrancheColumn() As DataColumn
            Get
                Return Me.dcNumModZoneFranche
            End Get
        End Property
        Public ReadOnly Property ReddEsRF_ZColumn() As DataColumn
            Get
                Return Me.dcReddEsRF_Z
            End Get
        End Property
        Public ReadOnly Property ReddEsRG_ZColumn() As DataColumn
            Get
                Return Me.dcReddEsRG_Z
            End Get
        End Property
        Public ReadOnly Property ReddEsRH_ZColumn() As DataColumn
            Get
                Return Me.dcReddEsRH_Z
            End Get
        End Property
        Public ReadOnly Property ReddEsRE_ZColumn() As DataColumn
            Get
                Return Me.dcReddEsRE_Z
            End Get
        End Property
        Public ReadOnly Property PerdRF_ZColumn() As DataColumn
            Get
                Return Me.dcPerdRF_Z
            End Get
        End Property
        Public ReadOnly Property PerdRG_ZColumn() As DataColumn
            Get
                Return Me.dcPerdRG_Z
            End Get
        End Property
        Public ReadOnly Property PerdRH_ZColumn() As DataColumn
            Get
                Return Me.dcPerdRH_Z
            End Get
        End Property
        Public ReadOnly Property PerdREColumn() As DataColumn
            Get
                Return Me.dcPerdRE
            End Get
        End Property
        Public ReadOnly Property PerdRHDiCuiIll_ZColumn() As DataColumn
            Get
                Return Me.dcPerdRHDiCuiIll_Z
            End Get
        End Property
        Public ReadOnly Property S134TraspStradaColumn() As DataColumn
            Get
                Return Me.dcS134TraspStrada
            End Get
        End Property
        Public ReadOnly Property S134LimDedColumn() As DataColumn
            Get
                Return Me.dcS134LimDed
            End Get
        End Property
        Public ReadOnly Property S134TotDipColumn() As DataColumn
            Get
                Return Me.dcS134TotDip
            End Get
        End Property
        Public ReadOnly Property S134GGColumn() As DataColumn
            Get
                Return Me.dcS134GG
            End Get
        End Property
        Public ReadOnly Property S134LimMaxDedColumn() As DataColumn
            Get
                Return Me.dcS134LimMaxDed
            End Get
        End Property
        Public ReadOnly Property S134TotRedEsFruitoColumn() As DataColumn
            Get
                Return Me.dcS134TotRedEsFruito
            End Get
        End Property
        Public ReadOnly Property S134LimMaxDedResColumn() As DataColumn
            Get
                Return Me.dcS134LimMaxDedRes
            End Get
        End Property
        Public ReadOnly Property S411Column() As DataColumn
            Get
                Return Me.dcS411
            End Get
        End Property
        Public ReadOnly Property Calc_EsteroColumn() As DataColumn
            Get
                Return Me.dcCalc_Estero
            End Get
        End Property
        ''' <summary>
        ''' R1 to R4 are four fixed slots with the same seven fields each: Anno, CodEst, RedEst,
        ''' ImpEst, FigEst, ImpFig and QuaRifEst. Code that loops over slots must stop at 4,
        ''' because no R5 accessors exist.
        ''' </summary>
        Public ReadOnly Property R1_AnnoColumn() As DataColumn
            Get
                Return Me.dcR1_Anno
            End Get
        End Property
        Public ReadOnly Property R1_CodEstColumn() As DataColumn
            Get
                Return Me.dcR1_CodEst
            End Get
        End Property
        Public ReadOnly Property R1_RedEstColumn() As DataColumn
            Get
                Return Me.dcR1_RedEst
            End Get
        End Property
        Public ReadOnly Property R1_ImpEstColumn() As DataColumn
            Get
                Return Me.dcR1_ImpEst
            End Get
        End Property
        Public ReadOnly Property R1_FigEstColumn() As DataColumn
            Get
                Return Me.dcR1_FigEst
            End Get
        End Property
        Public ReadOnly Property R1_ImpFigColumn() As DataColumn
            Get
                Return Me.dcR1_ImpFig
            End Get
        End Property
        Public ReadOnly Property R1_QuaRifEstColumn() As DataColumn
            Get
                Return Me.dcR1_QuaRifEst
            End Get
        End Property
        Public ReadOnly Property R2_AnnoColumn() As DataColumn
            Get
                Return Me.dcR2_Anno
            End Get
        End Property
        Public ReadOnly Property R2_CodEstColumn() As DataColumn
            Get
                Return Me.dcR2_CodEst
            End Get
        End Property
        Public ReadOnly Property R2_RedEstColumn() As DataColumn
            Get
                Return Me.dcR2_RedEst
            End Get
        End Property
        Public ReadOnly Property R2_ImpEstColumn() As DataColumn
            Get
                Return Me.dcR2_ImpEst
            End Get
        End Property
        Public ReadOnly Property R2_FigEstColumn() As DataColumn
            Get
                Return Me.dcR2_FigEst
            End Get
        End Property
        Public ReadOnly Property R2_ImpFigColumn() As DataColumn
            Get
                Return Me.dcR2_ImpFig
            End Get
        End Property
        Public ReadOnly Property R2_QuaRifEstColumn() As DataColumn
            Get
                Return Me.dcR2_QuaRifEst
            End Get
        End Property
        Public ReadOnly Property R3_AnnoColumn() As DataColumn
            Get
                Return Me.dcR3_Anno
            End Get
        End Property
        Public ReadOnly Property R3_CodEstColumn() As DataColumn
            Get
                Return Me.dcR3_CodEst
            End Get
        End Property
        Public ReadOnly Property R3_RedEstColumn() As DataColumn
            Get
                Return Me.dcR3_RedEst
            End Get
        End Property
        Public ReadOnly Property R3_ImpEstColumn() As DataColumn
            Get
                Return Me.dcR3_ImpEst
            End Get
        End Property
        Public ReadOnly Property R3_FigEstColumn() As DataColumn
            Get
                Return Me.dcR3_FigEst
            End Get
        End Property
        Public ReadOnly Property R3_ImpFigColumn() As DataColumn
            Get
                Return Me.dcR3_ImpFig
            End Get
        End Property
        Public ReadOnly Property R3_QuaRifEstColumn() As DataColumn
            Get
                Return Me.dcR3_QuaRifEst
            End Get
        End Property
        Public ReadOnly Property R4_AnnoColumn() As DataColumn
            Get
                Return Me.dcR4_Anno
            End Get
        End Property
        Public ReadOnly Property R4_CodEstColumn() As DataColumn
            Get
                Return Me.dcR4_CodEst
            End Get
        End Property
        Public ReadOnly Property R4_RedEstColumn() As DataColumn
            Get
                Return Me.dcR4_RedEst
            End Get
        End Property
        Public ReadOnly Property R4_ImpEstColumn() As DataColumn
            Get
                Return Me.dcR4_ImpEst
            End Get
        End Property
        Public ReadOnly Property R4_FigEstColumn() As DataColumn
            Get
                Return Me.dcR4_FigEst
            End Get
        End Property
        Public ReadOnly Property R4_ImpFigColumn() As DataColumn
            Get
                Return Me.dcR4_ImpFig
            End Get
        End Property
        Public ReadOnly Property R4_QuaRifEstColumn() As DataColumn
            Get
                Return Me.dcR4_QuaRifEst
            End Get
        End Property
        ''' <summary>
        ''' These Tot columns are plain stored columns next to the R1 to R4 slots. Nothing in
        ''' this table derives them from the slots, so they can disagree if only the slots are
        ''' written.
        ''' </summary>
        Public ReadOnly Property TotRedEstColumn() As DataColumn
            Get
                Return Me.dcTotRedEst
            End Get
        End Property
        Public ReadOnly Property TotImpEstColumn() As DataColumn
            Get
                Return Me.dcTotImpEst
            End Get
        End Property
        Public ReadOnly Property TotFigEstColumn() As DataColumn
            Get
                Return Me.dcTotFigEst
            End Get
        End Property
        Public ReadOnly Property TotImpFigColumn() As DataColumn
            Get
                Return Me.dcTotImpFig
            End Get
        End Property
        Public ReadOnly Property RipRMColumn() As DataColumn
            Get
                Return Me.dcRipRM
            End Get
        End Property
        ''' <summary>
        ''' This is a second group of R1 to R4 slots with different fields (CodFisCont, Denom1,
        ''' SoggNoRes, Reddito, ImpEstCorr, ImpEstPrec, UtiDistr, Imposta, QuaRif). The names
        ''' share only the R prefix with the first group, and the two groups are separate
        ''' columns.
        ''' </summary>
        Public ReadOnly Property R1_CodFisContColumn() As DataColumn
            Get
                Return Me.dcR1_CodFisCont
            End Get
        End Property
        Public ReadOnly Property R1_Denom1Column() As DataColumn
            Get
                Return Me.dcR1_Denom1
            End Get
        End Property
        Public ReadOnly Property R1_SoggNoResColumn() As DataColumn
            Get
                Return Me.dcR1_SoggNoRes
            End Get
        End Property
        Public ReadOnly Property R1_RedditoColumn() As DataColumn
            Get
                Return Me.dcR1_Reddito
            End Get
        End Property
        Public ReadOnly Property R1_ImpEstCorrColumn() As DataColumn
            Get
                Return Me.dcR1_ImpEstCorr
            End Get
        End Property
        Public ReadOnly Property R1_ImpEstPrecColumn() As DataColumn
            Get
                Return Me.dcR1_ImpEstPrec
            End Get
        End Property
        Public ReadOnly Property R1_UtiDistrColumn() As DataColumn
            Get
                Return Me.dcR1_UtiDistr
            End Get
        End Property
        Public ReadOnly Property R1_ImpostaColumn() As DataColumn
            Get
                Return Me.dcR1_Imposta
            End Get
        End Property
        Public ReadOnly Property R1_QuaRifColumn() As DataColumn
            Get
                Return Me.dcR1_QuaRif
            End Get
        End Property
        Public ReadOnly Property R2_CodFisContColumn() As DataColumn
            Get
                Return Me.dcR2_CodFisCont
            End Get
        End Property
        Public ReadOnly Property R2_Denom1Column() As DataColumn
            Get
                Return Me.dcR2_Denom1
            End Get
        End Property
        Public ReadOnly Property R2_SoggNoResColumn() As DataColumn
            Get
                Return Me.dcR2_SoggNoRes
            End Get
        End Property
        Public ReadOnly Property R2_RedditoColumn() As DataColumn
            Get
                Return Me.dcR2_Reddito
            End Get
        End Property
        Public ReadOnly Property R2_ImpEstCorrColumn() As DataColumn
            Get
                Return Me.dcR2_ImpEstCorr
            End Get
        End Property
        Public ReadOnly Property R2_ImpEstPrecColumn() As DataColumn
            Get
                Return Me.dcR2_ImpEstPrec
            End Get
        End Property
        Public ReadOnly Property R2_UtiDistrColumn() As DataColumn
            Get
                Return Me.dcR2_UtiDistr
            End Get
        End Property
        Public ReadOnly Property R2_ImpostaColumn() As DataColumn
            Get
                Return Me.dcR2_Imposta
            End Get
        End Property
        Public ReadOnly Property R2_QuaRifColumn() As DataColumn
            Get
                Return Me.dcR2_QuaRif
            End Get
        End Property
        Public ReadOnly Property R3_CodFisContColumn() As DataColumn
            Get
                Return Me.dcR3_CodFisCont
            End Get
        End Property
        Public ReadOnly Property R3_Denom1Column() As DataColumn
            Get
                Return Me.dcR3_Denom1
            End Get
        End Property
        Public ReadOnly Property R3_SoggNoResColumn() As DataColumn
            Get
                Return Me.dcR3_SoggNoRes
            End Get
        End Property
        Public ReadOnly Property R3_RedditoColumn() As DataColumn
            Get
                Return Me.dcR3_Reddito
            End Get
        End Property
        Public ReadOnly Property R3_ImpEstCorrColumn() As DataColumn
            Get
                Return Me.dcR3_ImpEstCorr
            End Get
        End Property
        Public ReadOnly Property R3_ImpEstPrecColumn() As DataColumn
            Get
                Return Me.dcR3_ImpEstPrec
            End Get
        End Property
        Public ReadOnly Property R3_UtiDistrColumn() As DataColumn
            Get
                Return Me.dcR3_UtiDistr
            End Get
        End Property
        Public ReadOnly Property R3_ImpostaColumn() As DataColumn
            Get
                Return Me.dcR3_Imposta
            End Get
        End Property
        Public ReadOnly Property R3_QuaRifColumn() As DataColumn
            Get
                Return Me.dcR3_QuaRif
            End Get
        End Property
        Public ReadOnly Property R4_CodFisContColumn() As DataColumn
            Get
                Return Me.dcR4_CodFisCont
            End Get
        End Property
        Public ReadOnly Property R4_Denom1Column() As DataColumn
            Get
                Return Me.dcR4_Denom1
            End Get
        End Property
        Public ReadOnly Property R4_SoggNoResColumn() As DataColumn
            Get
                Return Me.dcR4_SoggNoRes
            End Get
        End Property
        Public ReadOnly Property R4_RedditoColumn() As DataColumn
            Get
                Return Me.dcR4_Reddito
            End Get
        End Property
        Public ReadOnly Property R4_ImpEstCorrColumn() As DataColumn
            Get
                Return Me.dcR4_ImpEstCorr
            End Get
        End Property
        Public ReadOnly Property R4_ImpEstPrecColumn() As DataColumn
            Get
                Return Me.dcR4_ImpEstPrec
            End Get
        End Property
        Public ReadOnly Property R4_UtiDistrColumn() As DataColumn
            Get
                Return Me.dcR4_UtiDistr
            End Get
        End Property
        Public ReadOnly Property R4_ImpostaColumn() As DataColumn
            Get
                Return Me.dcR4_Imposta
            End Get
        End Property
        Public ReadOnly Property R4_QuaRifColumn() As DataColumn
            Get
                Return Me.dcR4_QuaRif
            End Get
        End Property
        ''' <summary>
        ''' ReddMinRidTOT is stored alongside the RF, RG and RH columns. It is not computed from
        ''' them here.
        ''' </summary>
        Public ReadOnly Property ReddMinRidRFColumn() As DataColumn
            Get
                Return Me.dcReddMinRidRF
            End Get
        End Property
        Public ReadOnly Property ReddMinRidRGColumn() As DataColumn
            Get
                Return Me.dcReddMinRidRG
            End Get
        End Property
        Public ReadOnly Property ReddMinRidRHColumn() As DataColumn
            Get
                Return Me.dcReddMinRidRH
            End Get
        End Property
        Public ReadOnly Property ReddMinRidTOTColumn() As DataColumn
            Get
                Return Me.dcReddMinRidTOT
            End Get
        End Property
        ''' <summary>
        ''' The _Ires columns from here on are separate columns from their unsuffixed
        ''' counterparts earlier in the table. Writing one never updates the other, so both must
        ''' be set where both are read.
        ''' </summary>
        Public ReadOnly Property N14DaRGPerd_IresColumn() As DataColumn
            Get
                Return Me.dcN14DaRGPerd_Ires
            End Get
        End Property
        Public ReadOnly Property N14DaRFPerd_IresColumn() As DataColumn
            Get
                Return Me.dcN14DaRFPerd_Ires
            End Get
        End Property
        Public ReadOnly Property N14DaRFPerdIll_IresColumn() As DataColumn
            Get
                Return Me.dcN14DaRFPerdIll_Ires
            End Get
        End Property
        Public ReadOnly Property N14DaRD15Perd_IresColumn() As DataColumn
            Get
                Return Me.dcN14DaRD15Perd_Ires
            End Get
        End Property
        Public ReadOnly Property N14DaRF64Perd_IresColumn() As DataColumn
            Get
                Return Me.dcN14DaRF64Perd_Ires
            End Get
        End Property
        Public ReadOnly Property N14DaRG32Perd_IresColumn() As DataColumn
            Get
                Return Me.dcN14DaRG32Perd_Ires
            End Get
        End Property
        Public ReadOnly Property N14DaRH10Perd_IresColumn() As DataColumn
            Get
                Return Me.dcN14DaRH10Perd_Ires
            End Get
        End Property
        Public ReadOnly Property N14DiPeriodo_IresColumn() As DataColumn
            Get
                Return Me.dcN14DiPeriodo_Ires
            End Get
        End Property
        Public ReadOnly Property N14Piena_IresColumn() As DataColumn
            Get
                Return Me.dcN14Piena_Ires
            End Get
        End Property
        Public ReadOnly Property N14LavAut_IresColumn() As DataColumn
            Get
                Return Me.dcN14LavAut_Ires
            End Get
        End Property
        ''' <summary>
        ''' This S45 _Ires group mirrors only part of the unsuffixed S45 group: ReddImpr,
        ''' RendUt, EccCreIrap and EccAttr. The remaining S45 columns have no _Ires twin.
        ''' </summary>
        Public ReadOnly Property S45ReddImpr_IresColumn() As DataColumn
            Get
                Return Me.dcS45ReddImpr_Ires
            End Get
        End Property
        Public ReadOnly Property S45RendUt_IresColumn() As DataColumn
            Get
                Return Me.dcS45RendUt_Ires
            End Get
        End Property
        Public ReadOnly Property S45EccCreIrap_IresColumn() As DataColumn
            Get
                Return Me.dcS45EccCreIrap_Ires
            End Get
        End Property
        Public ReadOnly Property S45EccAttr_IresColumn() As DataColumn
            Get
                Return Me.dcS45EccAttr_Ires
            End Get
        End Property
        ''' <summary>
        ''' This is the _Ires copy of the RJ, RF, RG, RH and RD DedACE and ACE sets and their
        ''' TotUtil and Residuo_ACE columns. Keep the prefixes and their order matched to the
        ''' unsuffixed set above.
        ''' </summary>
        Public ReadOnly Property RJ_DedACE_IresColumn() As DataColumn
            Get
                Return Me.dcRJ_DedACE_Ires
            End Get
        End Property
        Public ReadOnly Property RF_DedACE_IresColumn() As DataColumn
            Get
                Return Me.dcRF_DedACE_Ires
            End Get
        End Property
        Public ReadOnly Property RG_DedACE_IresColumn() As DataColumn
            Get
                Return Me.dcRG_DedACE_Ires
            End Get
        End Property
        Public ReadOnly Property RH_DedACE_IresColumn() As DataColumn
            Get
                Return Me.dcRH_DedACE_Ires
            End Get
        End Property
        Public ReadOnly Property RD_DedACE_IresColumn() As DataColumn
            Get
                Return Me.dcRD_DedACE_Ires
            End Get
        End Property
        Public ReadOnly Property RJ_ACE_IresColumn() As DataColumn
            Get
                Return Me.dcRJ_ACE_Ires
            End Get
        End Property
        Public ReadOnly Property RF_ACE_IresColumn() As DataColumn
            Get
                Return Me.dcRF_ACE_Ires
            End Get
        End Property
        Public ReadOnly Property RG_ACE_IresColumn() As DataColumn
            Get
                Return Me.dcRG_ACE_Ires
            End Get
        End Property
        Public ReadOnly Property RH_ACE_IresColumn() As DataColumn
            Get
                Return Me.dcRH_ACE_Ires
            End Get
        End Property
        Public ReadOnly Property RD_ACE_IresColumn() As DataColumn
            Get
                Return Me.dcRD_ACE_Ires
            End Get
        End Property
        Public ReadOnly Property TotUtil_IresColumn() As DataColumn
            Get
                Return Me.dcTotUtil_Ires
            End Get
        End Property
        Public ReadOnly Property Residuo_ACE_IresColumn() As DataColumn
            Get
                Return Me.dcResiduo_ACE_Ires
            End Get
        End Property
        ''' <summary>
        ''' S11_Provenienza is the last accessor in this table and follows no numbered sequence.
        ''' </summary>
        Public ReadOnly Property S11_ProvenienzaColumn() As DataColumn
            Get
                Return Me.dcS11_Provenienza
            End Get
        End Property
#End Region

    End Class

End Class
