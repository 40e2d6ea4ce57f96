Option Strict Off
Option Explicit On

Partial Public Class ds750_088
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_088DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        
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
        
        Public ReadOnly Property PronStaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPronSta
            End Get
        End Property
        
        Public ReadOnly Property ForzaturaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcForzatura
            End Get
        End Property
        
        Public ReadOnly Property CompIvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompIva
            End Get
        End Property
        
        Public ReadOnly Property CompVOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompVO
            End Get
        End Property
        
        Public ReadOnly Property CompReddColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompRedd
            End Get
        End Property
        
        Public ReadOnly Property CalcISAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcISA
            End Get
        End Property
        
        Public ReadOnly Property ISAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcISA
            End Get
        End Property
        
        Public ReadOnly Property RettPrimaPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRettPrimaPres
            End Get
        End Property
        
        Public ReadOnly Property DatPresDichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatPresDich
            End Get
        End Property
        
        Public ReadOnly Property RettPrimaPresIRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRettPrimaPresIRAP
            End Get
        End Property
        
        Public ReadOnly Property DatPresDich_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatPresDich_IRAP
            End Get
        End Property
        
        Public ReadOnly Property BarISARHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBarISARH
            End Get
        End Property
        
        Public ReadOnly Property IntErroriContColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntErroriCont
            End Get
        End Property
        
        Public ReadOnly Property IntErroriContIRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIntErroriContIRAP
            End Get
        End Property
        
        Public ReadOnly Property RichACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichAC
            End Get
        End Property
        
        Public ReadOnly Property RichFCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichFC
            End Get
        End Property
        
        Public ReadOnly Property RichOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichOP
            End Get
        End Property
        
        Public ReadOnly Property RichAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichA
            End Get
        End Property
        
        Public ReadOnly Property RichBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichB
            End Get
        End Property
        
        Public ReadOnly Property RichDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichD
            End Get
        End Property
        
        Public ReadOnly Property RichEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichE
            End Get
        End Property
        
        Public ReadOnly Property RichFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichF
            End Get
        End Property
        
        Public ReadOnly Property RichGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichG
            End Get
        End Property
        
        Public ReadOnly Property RichTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichTR
            End Get
        End Property
        
        Public ReadOnly Property RichHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichH
            End Get
        End Property
        
        Public ReadOnly Property RichIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichIrap
            End Get
        End Property
        
        Public ReadOnly Property RichJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichJ
            End Get
        End Property
        
        Public ReadOnly Property RichO_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichO_I
            End Get
        End Property
        
        Public ReadOnly Property RichO_IIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichO_II
            End Get
        End Property
        
        Public ReadOnly Property RichO_II_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichO_II_2
            End Get
        End Property
        
        Public ReadOnly Property RichO_II_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichO_II_3
            End Get
        End Property
        
        Public ReadOnly Property RichLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichL
            End Get
        End Property
        
        Public ReadOnly Property RichMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichM
            End Get
        End Property
        
        Public ReadOnly Property RichNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichN
            End Get
        End Property
        
        Public ReadOnly Property RichSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichS
            End Get
        End Property
        
        Public ReadOnly Property RichPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichP
            End Get
        End Property
        
        Public ReadOnly Property RichQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichQ
            End Get
        End Property
        
        Public ReadOnly Property RichTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichT
            End Get
        End Property
        
        Public ReadOnly Property RichUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichU
            End Get
        End Property
        
        Public ReadOnly Property RichVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichV
            End Get
        End Property
        
        Public ReadOnly Property RichV_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichV_2
            End Get
        End Property
        
        Public ReadOnly Property RichWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichW
            End Get
        End Property
        
        Public ReadOnly Property RichXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichX
            End Get
        End Property
        
        Public ReadOnly Property RichDIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichDI
            End Get
        End Property
        
        Public ReadOnly Property RichVOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichVO
            End Get
        End Property
        
        Public ReadOnly Property RichCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichComp
            End Get
        End Property
        
        Public ReadOnly Property RichAccontiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichAcconti
            End Get
        End Property
        
        Public ReadOnly Property RichSocNoOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRichSocNoOp
            End Get
        End Property
        
        Public ReadOnly Property CompACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompAC
            End Get
        End Property
        
        Public ReadOnly Property CompFCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompFC
            End Get
        End Property
        
        Public ReadOnly Property CompOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompOP
            End Get
        End Property
        
        Public ReadOnly Property CompAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompA
            End Get
        End Property
        
        Public ReadOnly Property CompBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompB
            End Get
        End Property
        
        Public ReadOnly Property CompDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompD
            End Get
        End Property
        
        Public ReadOnly Property CompEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompE
            End Get
        End Property
        
        Public ReadOnly Property CompFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompF
            End Get
        End Property
        
        Public ReadOnly Property CompGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompG
            End Get
        End Property
        
        Public ReadOnly Property CompTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompTR
            End Get
        End Property
        
        Public ReadOnly Property CompHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompH
            End Get
        End Property
        
        Public ReadOnly Property CompIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompIrap
            End Get
        End Property
        
        Public ReadOnly Property CompJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompJ
            End Get
        End Property
        
        Public ReadOnly Property CompO_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompO_I
            End Get
        End Property
        
        Public ReadOnly Property CompO_IIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompO_II
            End Get
        End Property
        
        Public ReadOnly Property CompO_II_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompO_II_2
            End Get
        End Property
        
        Public ReadOnly Property CompO_II_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompO_II_3
            End Get
        End Property
        
        Public ReadOnly Property CompLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompL
            End Get
        End Property
        
        Public ReadOnly Property CompMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompM
            End Get
        End Property
        
        Public ReadOnly Property CompNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompN
            End Get
        End Property
        
        Public ReadOnly Property CompSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompS
            End Get
        End Property
        
        Public ReadOnly Property CompPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompP
            End Get
        End Property
        
        Public ReadOnly Property CompQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompQ
            End Get
        End Property
        
        Public ReadOnly Property CompTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompT
            End Get
        End Property
        
        Public ReadOnly Property CompUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompU
            End Get
        End Property
        
        Public ReadOnly Property CompVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompV
            End Get
        End Property
        
        Public ReadOnly Property CompV_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompV_2
            End Get
        End Property
        
        Public ReadOnly Property CompWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompW
            End Get
        End Property
        
        Public ReadOnly Property CompXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompX
            End Get
        End Property
        
        Public ReadOnly Property CompDIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompDI
            End Get
        End Property
        
        Public ReadOnly Property Comp_VOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_VO
            End Get
        End Property
        
        Public ReadOnly Property CompCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompComp
            End Get
        End Property
        
        Public ReadOnly Property CompAccontiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompAcconti
            End Get
        End Property
        
        Public ReadOnly Property CompSocNoOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompSocNoOp
            End Get
        End Property
        
        Public ReadOnly Property CompECColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompEC
            End Get
        End Property
        
        Public ReadOnly Property Old_CompACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompAC
            End Get
        End Property
        
        Public ReadOnly Property Old_CompFCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompFC
            End Get
        End Property
        
        Public ReadOnly Property Old_CompOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompOP
            End Get
        End Property
        
        Public ReadOnly Property Old_CompAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompA
            End Get
        End Property
        
        Public ReadOnly Property Old_CompBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompB
            End Get
        End Property
        
        Public ReadOnly Property Old_CompDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompD
            End Get
        End Property
        
        Public ReadOnly Property Old_CompEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompE
            End Get
        End Property
        
        Public ReadOnly Property Old_CompFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompF
            End Get
        End Property
        
        Public ReadOnly Property Old_CompGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompG
            End Get
        End Property
        
        Public ReadOnly Property Old_CompHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompH
            End Get
        End Property
        
        Public ReadOnly Property Old_CompIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompIrap
            End Get
        End Property
        
        Public ReadOnly Property Old_CompJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompJ
            End Get
        End Property
        
        Public ReadOnly Property Old_CompKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompK
            End Get
        End Property
        
        Public ReadOnly Property Old_CompLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompL
            End Get
        End Property
        
        Public ReadOnly Property Old_CompMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompM
            End Get
        End Property
        
        Public ReadOnly Property Old_CompNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompN
            End Get
        End Property
        
        Public ReadOnly Property Old_CompOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompO
            End Get
        End Property
        
        Public ReadOnly Property Old_CompPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompP
            End Get
        End Property
        
        Public ReadOnly Property Old_CompQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompQ
            End Get
        End Property
        
        Public ReadOnly Property Old_CompTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompT
            End Get
        End Property
        
        Public ReadOnly Property Old_CompUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompU
            End Get
        End Property
        
        Public ReadOnly Property Old_CompVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompV
            End Get
        End Property
        
        Public ReadOnly Property Old_CompV_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompV_2
            End Get
        End Property
        
        Public ReadOnly Property Old_CompWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompW
            End Get
        End Property
        
        Public ReadOnly Property Old_CompXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompX
            End Get
        End Property
        
        Public ReadOnly Property Old_CompSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompS
            End Get
        End Property
        
        Public ReadOnly Property Old_CompCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompComp
            End Get
        End Property
        
        Public ReadOnly Property Old_CompECColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompEC
            End Get
        End Property
        
        Public ReadOnly Property Old_CompSocNoOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOld_CompSocNoOp
            End Get
        End Property
        
        Public ReadOnly Property CompA_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompA_F
            End Get
        End Property
        
        Public ReadOnly Property CompB_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompB_F
            End Get
        End Property
        
        Public ReadOnly Property CompD_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompD_F
            End Get
        End Property
        
        Public ReadOnly Property CompE_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompE_F
            End Get
        End Property
        
        Public ReadOnly Property CompF_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompF_F
            End Get
        End Property
        
        Public ReadOnly Property CompFC_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompFC_F
            End Get
        End Property
        
        Public ReadOnly Property CompOP_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompOP_F
            End Get
        End Property
        
        Public ReadOnly Property CompG_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompG_F
            End Get
        End Property
        
        Public ReadOnly Property CompTR_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompTR_F
            End Get
        End Property
        
        Public ReadOnly Property CompH_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompH_F
            End Get
        End Property
        
        Public ReadOnly Property CompJ_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompJ_F
            End Get
        End Property
        
        Public ReadOnly Property CompL_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompL_F
            End Get
        End Property
        
        Public ReadOnly Property CompM_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompM_F
            End Get
        End Property
        
        Public ReadOnly Property CompN_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompN_F
            End Get
        End Property
        
        Public ReadOnly Property CompO_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompO_F
            End Get
        End Property
        
        Public ReadOnly Property CompP_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompP_F
            End Get
        End Property
        
        Public ReadOnly Property CompQ_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompQ_F
            End Get
        End Property
        
        Public ReadOnly Property CompS_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompS_F
            End Get
        End Property
        
        Public ReadOnly Property CompT_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompT_F
            End Get
        End Property
        
        Public ReadOnly Property CompU_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompU_F
            End Get
        End Property
        
        Public ReadOnly Property CompV_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompV_F
            End Get
        End Property
        
        Public ReadOnly Property CompX_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompX_F
            End Get
        End Property
        
        Public ReadOnly Property CompDI_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompDI_F
            End Get
        End Property
        
        Public ReadOnly Property SituazPartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSituazPart
            End Get
        End Property
        
        Public ReadOnly Property NumIntSTSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumIntSTS
            End Get
        End Property
        
        Public ReadOnly Property TipoStampaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoStampa
            End Get
        End Property
        
        Public ReadOnly Property DisplayStColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDisplaySt
            End Get
        End Property
        
        Public ReadOnly Property M750ImpegnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcM750Impegno
            End Get
        End Property
        
        Public ReadOnly Property M750Impegno_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcM750Impegno_IRAP
            End Get
        End Property
        
        Public ReadOnly Property NumBaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumBase
            End Get
        End Property
        
        Public ReadOnly Property NumAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumA
            End Get
        End Property
        
        Public ReadOnly Property NumBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumB
            End Get
        End Property
        
        Public ReadOnly Property NumDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumD
            End Get
        End Property
        
        Public ReadOnly Property NumEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumE
            End Get
        End Property
        
        Public ReadOnly Property NumFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumF
            End Get
        End Property
        
        Public ReadOnly Property NumGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumG
            End Get
        End Property
        
        Public ReadOnly Property NumTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumTR
            End Get
        End Property
        
        Public ReadOnly Property NumHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumH
            End Get
        End Property
        
        Public ReadOnly Property NumHSezIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumHSezI
            End Get
        End Property
        
        Public ReadOnly Property NumJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumJ
            End Get
        End Property
        
        Public ReadOnly Property NumJSezIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumJSezI
            End Get
        End Property
        
        Public ReadOnly Property NumLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumL
            End Get
        End Property
        
        Public ReadOnly Property NumL1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumL1
            End Get
        End Property
        
        Public ReadOnly Property NumL2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumL2
            End Get
        End Property
        
        Public ReadOnly Property NumMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumM
            End Get
        End Property
        
        Public ReadOnly Property NumMSezIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumMSezI
            End Get
        End Property
        
        Public ReadOnly Property NumMSezIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumMSezII
            End Get
        End Property
        
        Public ReadOnly Property NumMSezIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumMSezIII
            End Get
        End Property
        
        Public ReadOnly Property NumMSezIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumMSezIV
            End Get
        End Property
        
        Public ReadOnly Property NumMSezVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumMSezV
            End Get
        End Property
        
        Public ReadOnly Property NumMSezVIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumMSezVII
            End Get
        End Property
        
        Public ReadOnly Property NumOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumO
            End Get
        End Property
        
        Public ReadOnly Property NumOSezIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumOSezI
            End Get
        End Property
        
        Public ReadOnly Property NumOSezIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumOSezII
            End Get
        End Property
        
        Public ReadOnly Property NumPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumP
            End Get
        End Property
        
        Public ReadOnly Property NumQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumQ
            End Get
        End Property
        
        Public ReadOnly Property NumQSezIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumQSezIII
            End Get
        End Property
        
        Public ReadOnly Property NumQSezVIBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumQSezVIB
            End Get
        End Property
        
        Public ReadOnly Property NumQSezXIXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumQSezXIX
            End Get
        End Property
        
        Public ReadOnly Property NumSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumS
            End Get
        End Property
        
        Public ReadOnly Property NumS_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumS_F
            End Get
        End Property
        
        Public ReadOnly Property NumS_GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumS_G
            End Get
        End Property
        
        Public ReadOnly Property NumS_NColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumS_N
            End Get
        End Property
        
        Public ReadOnly Property NumS_RighiS41Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumS_RighiS41
            End Get
        End Property
        
        Public ReadOnly Property Filler01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcFiller01
            End Get
        End Property
        
        Public ReadOnly Property NumS_RighiRAIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumS_RighiRAI
            End Get
        End Property
        
        Public ReadOnly Property NumS_RighiS401Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumS_RighiS401
            End Get
        End Property
        
        Public ReadOnly Property NumS_RighiS402Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumS_RighiS402
            End Get
        End Property
        
        Public ReadOnly Property NumTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumT
            End Get
        End Property
        
        Public ReadOnly Property NumTSezIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumTSezIII
            End Get
        End Property
        
        Public ReadOnly Property NumTSezPartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumTSezPart
            End Get
        End Property
        
        Public ReadOnly Property NumTSezVIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumTSezVIII
            End Get
        End Property
        
        Public ReadOnly Property NumUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumU
            End Get
        End Property
        
        Public ReadOnly Property NumUSezIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumUSezI
            End Get
        End Property
        
        Public ReadOnly Property NumUSezIIIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIA
            End Get
        End Property
        
        Public ReadOnly Property NumUSezIIIBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIB
            End Get
        End Property
        
        Public ReadOnly Property NumUSezIIIC_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIC_3
            End Get
        End Property
        
        Public ReadOnly Property NumUSezIIIC_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIC_4
            End Get
        End Property
        
        Public ReadOnly Property NumUSezIIIC_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIC_5
            End Get
        End Property
        
        Public ReadOnly Property NumVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumV
            End Get
        End Property
        
        Public ReadOnly Property NumVSezIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumVSezI
            End Get
        End Property
        
        Public ReadOnly Property NumVSezIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumVSezII
            End Get
        End Property
        
        Public ReadOnly Property NumW_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumW_I
            End Get
        End Property
        
        Public ReadOnly Property NumWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumW
            End Get
        End Property
        
        Public ReadOnly Property NumACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumAC
            End Get
        End Property
        
        Public ReadOnly Property NumFCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumFC
            End Get
        End Property
        
        Public ReadOnly Property NumOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumOP
            End Get
        End Property
        
        Public ReadOnly Property NumDIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumDI
            End Get
        End Property
        
        Public ReadOnly Property LasBaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasBase
            End Get
        End Property
        
        Public ReadOnly Property LasAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasA
            End Get
        End Property
        
        Public ReadOnly Property LasBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasB
            End Get
        End Property
        
        Public ReadOnly Property LasDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasD
            End Get
        End Property
        
        Public ReadOnly Property LasEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasE
            End Get
        End Property
        
        Public ReadOnly Property LasFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasF
            End Get
        End Property
        
        Public ReadOnly Property LasGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasG
            End Get
        End Property
        
        Public ReadOnly Property LasTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasTR
            End Get
        End Property
        
        Public ReadOnly Property LasHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasH
            End Get
        End Property
        
        Public ReadOnly Property LasJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasJ
            End Get
        End Property
        
        Public ReadOnly Property LasKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasK
            End Get
        End Property
        
        Public ReadOnly Property LasLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasL
            End Get
        End Property
        
        Public ReadOnly Property LasMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasM
            End Get
        End Property
        
        Public ReadOnly Property LasNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasN
            End Get
        End Property
        
        Public ReadOnly Property LasOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasO
            End Get
        End Property
        
        Public ReadOnly Property LasPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasP
            End Get
        End Property
        
        Public ReadOnly Property LasQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasQ
            End Get
        End Property
        
        Public ReadOnly Property LasSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasS
            End Get
        End Property
        
        Public ReadOnly Property LasTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasT
            End Get
        End Property
        
        Public ReadOnly Property LasUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasU
            End Get
        End Property
        
        Public ReadOnly Property LasVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasV
            End Get
        End Property
        
        Public ReadOnly Property LasWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasW
            End Get
        End Property
        
        Public ReadOnly Property LasXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasX
            End Get
        End Property
        
        Public ReadOnly Property LasDIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasDI
            End Get
        End Property
        
        Public ReadOnly Property LasVOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasVO
            End Get
        End Property
        
        Public ReadOnly Property LasACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasAC
            End Get
        End Property
        
        Public ReadOnly Property LasFCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasFC
            End Get
        End Property
        
        Public ReadOnly Property LasOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasOP
            End Get
        End Property
        
        Public ReadOnly Property VistoConfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVistoConf
            End Get
        End Property
        
        Public ReadOnly Property EsoneroVistoConfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEsoneroVistoConf
            End Get
        End Property
        
        Public ReadOnly Property DatPresentaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatPresenta
            End Get
        End Property
        
        Public ReadOnly Property NumProtTel1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumProtTel1
            End Get
        End Property
        
        Public ReadOnly Property NumProtTel2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumProtTel2
            End Get
        End Property
        
        Public ReadOnly Property TipoPresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoPres
            End Get
        End Property
        
        Public ReadOnly Property CerTribColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCerTrib
            End Get
        End Property
        
        Public ReadOnly Property ScritContabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcScritContab
            End Get
        End Property
        
        Public ReadOnly Property InvioAvvisoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcInvioAvviso
            End Get
        End Property
        
        Public ReadOnly Property RicezAvvisoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRicezAvviso
            End Get
        End Property
        
        Public ReadOnly Property AnnotazioniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAnnotazioni
            End Get
        End Property
        
        Public ReadOnly Property VistoConf_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVistoConf_IRAP
            End Get
        End Property
        
        Public ReadOnly Property DatPresenta_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatPresenta_IRAP
            End Get
        End Property
        
        Public ReadOnly Property NumProtTel1_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumProtTel1_IRAP
            End Get
        End Property
        
        Public ReadOnly Property NumProtTel2_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumProtTel2_IRAP
            End Get
        End Property
        
        Public ReadOnly Property TipoPres_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoPres_IRAP
            End Get
        End Property
        
        Public ReadOnly Property InvioAvviso_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcInvioAvviso_IRAP
            End Get
        End Property
        
        Public ReadOnly Property RicezAvviso_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRicezAvviso_IRAP
            End Get
        End Property
        
        Public ReadOnly Property InvioAltreCom_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcInvioAltreCom_IRAP
            End Get
        End Property
        
        Public ReadOnly Property RicezAltreCom_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRicezAltreCom_IRAP
            End Get
        End Property
        
        Public ReadOnly Property Scartata_IRAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcScartata_IRAP
            End Get
        End Property
        
        Public ReadOnly Property Var_DataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Data
            End Get
        End Property
        
        Public ReadOnly Property Var_OraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Ora
            End Get
        End Property
        
        Public ReadOnly Property Var_SiglaOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp
            End Get
        End Property
        
        Public ReadOnly Property Var_Data_StudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Data_Studi
            End Get
        End Property
        
        Public ReadOnly Property Var_Ora_StudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Ora_Studi
            End Get
        End Property
        
        Public ReadOnly Property Var_SiglaOp_StudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp_Studi
            End Get
        End Property
        
        Public ReadOnly Property Var_Data_RedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Data_Red
            End Get
        End Property
        
        Public ReadOnly Property Var_Ora_RedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Ora_Red
            End Get
        End Property
        
        Public ReadOnly Property Var_SiglaOp_RedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp_Red
            End Get
        End Property
        
        Public ReadOnly Property DatCtrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatCtrl
            End Get
        End Property
        
        Public ReadOnly Property OraCtrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraCtrl
            End Get
        End Property
        
        Public ReadOnly Property SiglaOpCtrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSiglaOpCtrl
            End Get
        End Property
        
        Public ReadOnly Property Data_StaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcData_Sta
            End Get
        End Property
        
        Public ReadOnly Property Ora_StaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOra_Sta
            End Get
        End Property
        
        Public ReadOnly Property SiglaOp_StaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSiglaOp_Sta
            End Get
        End Property
        
        Public ReadOnly Property DatVarFornColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarForn
            End Get
        End Property
        
        Public ReadOnly Property OraVarFornColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarForn
            End Get
        End Property
        
        Public ReadOnly Property SiglaOp_ScaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSiglaOp_Sca
            End Get
        End Property
        
        Public ReadOnly Property Var_Data_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Data_Irap
            End Get
        End Property
        
        Public ReadOnly Property Var_Ora_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_Ora_Irap
            End Get
        End Property
        
        Public ReadOnly Property Var_SiglaOp_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp_Irap
            End Get
        End Property
        
        Public ReadOnly Property DatCtrl_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatCtrl_Irap
            End Get
        End Property
        
        Public ReadOnly Property OraCtrl_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraCtrl_Irap
            End Get
        End Property
        
        Public ReadOnly Property SiglaOpCtrl_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSiglaOpCtrl_Irap
            End Get
        End Property
        
        Public ReadOnly Property Data_Sta_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcData_Sta_Irap
            End Get
        End Property
        
        Public ReadOnly Property Ora_Sta_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOra_Sta_Irap
            End Get
        End Property
        
        Public ReadOnly Property SiglaOp_Sta_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSiglaOp_Sta_Irap
            End Get
        End Property
        
        Public ReadOnly Property DatVarForn_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarForn_Irap
            End Get
        End Property
        
        Public ReadOnly Property OraVarForn_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarForn_Irap
            End Get
        End Property
        
        Public ReadOnly Property SiglaOp_Sca_IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSiglaOp_Sca_Irap
            End Get
        End Property
        
        Public ReadOnly Property CompTerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompTer
            End Get
        End Property
        
        Public ReadOnly Property CompFabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompFab
            End Get
        End Property
        
        Public ReadOnly Property MessaggiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMessaggi
            End Get
        End Property
        
        Public ReadOnly Property EseguiMesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEseguiMes
            End Get
        End Property
        
    End Class
    
End Class
