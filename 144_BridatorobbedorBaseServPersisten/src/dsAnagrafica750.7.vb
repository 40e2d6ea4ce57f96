Imports System.Data.SqlClient

Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsAnagrafica750
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_088DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Every property in this table is a read-only getter that returns the DataColumn object
        ''' held in bridator dc field. Nothing is built or looked up on access. There is no setter, so
        ''' callers cannot swap a column. DataColumn is a reference type, though, so changing
        ''' Caption, DefaultValue, AllowDBNull, ReadOnly and similar settings through a returned
        ''' column changes that column for the whole table and for anything bound to it. If a
        ''' backing field has not been assigned, bridator getter returns Nothing, and indexing a row with
        ''' that fails.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                ' A column taken from one instance of this table indexes only that instance's
                ' rows. ADO.NET raises an ArgumentException when the column is used on a row of
                ' another table, including a table made with Copy or Clone. VB identifiers ignore
                ' case, so FLAGColumn would clash with any new member named FlagColumn;
                ' FlagEditColumn below is a different column.
                Return Me.dcFLAG
            End Get
        End Property

        ''' <summary>
        ''' DatVarColumn and OraVarColumn return dcDatVar and dcOraVar. These are different fields
        ''' from the Var_Data, Var_Ora, DatVarForn and OraVarForn columns further down. Matching
        ''' columns by a name fragment such as "Var" or "Ora" will mix them up.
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

        Public ReadOnly Property ChiavePadreColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property PronStaColumn() As System.Data.DataColumn
            Get
                Return Me.dcPronSta
            End Get
        End Property


        Public ReadOnly Property ForzaturaColumn() As System.Data.DataColumn
            Get
                Return Me.dcForzatura
            End Get
        End Property

        Public ReadOnly Property CompIvaColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompIva
            End Get
        End Property

        ''' <summary>
        ''' CompVOColumn returns dcCompVO. Comp_VOColumn, in the Comp group below, returns a
        ''' different field, dcComp_VO. The two names differ only by the underscore, so a
        ''' search-and-replace or a lookup built from a suffix can pick the wrong one.
        ''' </summary>
        Public ReadOnly Property CompVOColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompVO
            End Get
        End Property

        Public ReadOnly Property CompReddColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompRedd
            End Get
        End Property

        Public ReadOnly Property CalcISAColumn() As System.Data.DataColumn
            Get
                Return Me.dcCalcISA
            End Get
        End Property

        Public ReadOnly Property ISAColumn() As System.Data.DataColumn
            Get
                Return Me.dcISA
            End Get
        End Property

        ''' <summary>
        ''' The IRAP counterparts are not named consistently. RettPrimaPresIRAP and
        ''' IntErroriContIRAP append IRAP with no underscore. DatPresDich_IRAP, M750Impegno_IRAP and
        ''' the filing columns use _IRAP. The Var_, DatCtrl_, Data_Sta_ and Forn columns use _Irap.
        ''' Building the partner's name by appending one fixed suffix works for only some pairs.
        ''' </summary>
        Public ReadOnly Property RettPrimaPresColumn() As System.Data.DataColumn
            Get
                Return Me.dcRettPrimaPres
            End Get
        End Property

        Public ReadOnly Property DatPresDichColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatPresDich
            End Get
        End Property

        Public ReadOnly Property RettPrimaPresIRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcRettPrimaPresIRAP
            End Get
        End Property

        Public ReadOnly Property DatPresDich_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatPresDich_IRAP
            End Get
        End Property

        Public ReadOnly Property BarISARHColumn() As System.Data.DataColumn
            Get
                Return Me.dcBarISARH
            End Get
        End Property

        Public ReadOnly Property IntErroriContColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntErroriCont
            End Get
        End Property

        Public ReadOnly Property IntErroriContIRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntErroriContIRAP
            End Get
        End Property

        ''' <summary>
        ''' The Rich group starts with AC, FC and OP, then runs through the letters with extra
        ''' entries TR, Irap, V_2 and an O split into O_I, O_II, O_II_2 and O_II_3. It ends with DI,
        ''' VO, Comp, Acconti and SocNoOp. It has no K and no plain O entry, and S sits between N
        ''' and P rather than in alphabetical place.
        ''' </summary>
        Public ReadOnly Property RichACColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichAC
            End Get
        End Property

        Public ReadOnly Property RichFCColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichFC
            End Get
        End Property

        Public ReadOnly Property RichOPColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichOP
            End Get
        End Property

        Public ReadOnly Property RichAColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichA
            End Get
        End Property

        Public ReadOnly Property RichBColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichB
            End Get
        End Property

        Public ReadOnly Property RichDColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichD
            End Get
        End Property

        Public ReadOnly Property RichEColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichE
            End Get
        End Property


        Public ReadOnly Property RichFColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichF
            End Get
        End Property

        Public ReadOnly Property RichGColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichG
            End Get
        End Property

        Public ReadOnly Property RichTRColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichTR
            End Get
        End Property

        Public ReadOnly Property RichHColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichH
            End Get
        End Property

        Public ReadOnly Property RichIrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichIrap
            End Get
        End Property

        Public ReadOnly Property RichJColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichJ
            End Get
        End Property

        ''' <summary>
        ''' RichO_I, RichO_II, RichO_II_2 and RichO_II_3 are four independent columns. None is
        ''' computed from another by these getters, so each must be read or bound on bridator own.
        ''' </summary>
        Public ReadOnly Property RichO_IColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichO_I
            End Get
        End Property

        Public ReadOnly Property RichO_IIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichO_II
            End Get
        End Property

        Public ReadOnly Property RichO_II_2Column() As System.Data.DataColumn
            Get
                Return Me.dcRichO_II_2
            End Get
        End Property

        Public ReadOnly Property RichO_II_3Column() As System.Data.DataColumn
            Get
                Return Me.dcRichO_II_3
            End Get
        End Property

        Public ReadOnly Property RichLColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichL
            End Get
        End Property

        Public ReadOnly Property RichMColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichM
            End Get
        End Property

        Public ReadOnly Property RichNColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichN
            End Get
        End Property

        Public ReadOnly Property RichSColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichS
            End Get
        End Property

        Public ReadOnly Property RichPColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichP
            End Get
        End Property

        Public ReadOnly Property RichQColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichQ
            End Get
        End Property

        Public ReadOnly Property RichTColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichT
            End Get
        End Property

        Public ReadOnly Property RichUColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichU
            End Get
        End Property

        Public ReadOnly Property RichVColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichV
            End Get
        End Property

        Public ReadOnly Property RichV_2Column() As System.Data.DataColumn
            Get
                Return Me.dcRichV_2
            End Get
        End Property

        Public ReadOnly Property RichWColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichW
            End Get
        End Property

        Public ReadOnly Property RichXColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichX
            End Get
        End Property

        Public ReadOnly Property RichDIColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichDI
            End Get
        End Property

        Public ReadOnly Property RichVOColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichVO
            End Get
        End Property

        Public ReadOnly Property RichCompColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichComp
            End Get
        End Property

        Public ReadOnly Property RichAccontiColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichAcconti
            End Get
        End Property

        Public ReadOnly Property RichSocNoOpColumn() As System.Data.DataColumn
            Get
                Return Me.dcRichSocNoOp
            End Get
        End Property


        ''' <summary>
        ''' The Comp group follows the Rich suffixes one for one through X and DI. In place of a
        ''' second CompVO it uses Comp_VO, because CompVOColumn already names the column near the
        ''' top. It then has CompComp, CompAcconti and CompSocNoOp, and adds CompEC, which has no
        ''' Rich partner. Code that pairs a Rich column with the Comp column of the same suffix must
        ''' special-case VO and EC.
        ''' </summary>
        Public ReadOnly Property CompACColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompAC
            End Get
        End Property

        Public ReadOnly Property CompFCColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompFC
            End Get
        End Property

        Public ReadOnly Property CompOPColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompOP
            End Get
        End Property

        Public ReadOnly Property CompAColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompA
            End Get
        End Property

        Public ReadOnly Property CompBColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompB
            End Get
        End Property

        Public ReadOnly Property CompDColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompD
            End Get
        End Property

        Public ReadOnly Property CompEColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompE
            End Get
        End Property

        Public ReadOnly Property CompFColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompF
            End Get
        End Property

        Public ReadOnly Property CompGColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompG
            End Get
        End Property


        Public ReadOnly Property CompTRColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompTR
            End Get
        End Property

        Public ReadOnly Property CompHColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompH
            End Get
        End Property

        Public ReadOnly Property CompIrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompIrap
            End Get
        End Property

        Public ReadOnly Property CompJColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompJ
            End Get
        End Property

        Public ReadOnly Property CompO_IColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompO_I
            End Get
        End Property

        Public ReadOnly Property CompO_IIColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompO_II
            End Get
        End Property

        Public ReadOnly Property CompO_II_2Column() As System.Data.DataColumn
            Get
                Return Me.dcCompO_II_2
            End Get
        End Property

        Public ReadOnly Property CompO_II_3Column() As System.Data.DataColumn
            Get
                Return Me.dcCompO_II_3
            End Get
        End Property

        Public ReadOnly Property CompLColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompL
            End Get
        End Property

        Public ReadOnly Property CompMColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompM
            End Get
        End Property

        Public ReadOnly Property CompNColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompN
            End Get
        End Property

        Public ReadOnly Property CompSColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompS
            End Get
        End Property

        Public ReadOnly Property CompPColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompP
            End Get
        End Property

        Public ReadOnly Property CompQColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompQ
            End Get
        End Property

        Public ReadOnly Property CompTColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompT
            End Get
        End Property

        Public ReadOnly Property CompUColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompU
            End Get
        End Property

        Public ReadOnly Property CompVColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompV
            End Get
        End Property

        Public ReadOnly Property CompV_2Column() As System.Data.DataColumn
            Get
                Return Me.dcCompV_2
            End Get
        End Property

        Public ReadOnly Property CompWColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompW
            End Get
        End Property

        Public ReadOnly Property CompXColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompX
            End Get
        End Property

        Public ReadOnly Property CompDIColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompDI
            End Get
        End Property

        ''' <summary>
        ''' Comp_VOColumn returns dcComp_VO, not dcCompVO; see CompVOColumn near the top of the
        ''' table.
        ''' </summary>
        Public ReadOnly Property Comp_VOColumn() As System.Data.DataColumn
            Get
                Return Me.dcComp_VO
            End Get
        End Property

        Public ReadOnly Property CompCompColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompComp
            End Get
        End Property

        Public ReadOnly Property CompAccontiColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompAcconti
            End Get
        End Property

        Public ReadOnly Property CompSocNoOpColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompSocNoOp
            End Get
        End Property

        Public ReadOnly Property CompECColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompEC
            End Get
        End Property

        ''' <summary>
        ''' The Old_Comp group does not mirror the Comp group. It has K and a plain O, which the
        ''' Comp group lacks. It has no TR, no O_I to O_II_3, no DI, no VO and no Acconti entry. S
        ''' comes after X here instead of after N. Code that compares an Old_Comp column with the
        ''' Comp column of the same suffix must allow for a missing partner in either direction.
        ''' </summary>
        Public ReadOnly Property Old_CompACColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompAC
            End Get
        End Property

        Public ReadOnly Property Old_CompFCColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompFC
            End Get
        End Property

        Public ReadOnly Property Old_CompOPColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompOP
            End Get
        End Property

        Public ReadOnly Property Old_CompAColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompA
            End Get
        End Property

        Public ReadOnly Property Old_CompBColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompB
            End Get
        End Property

        Public ReadOnly Property Old_CompDColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompD
            End Get
        End Property

        Public ReadOnly Property Old_CompEColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompE
            End Get
        End Property

        Public ReadOnly Property Old_CompFColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompF
            End Get
        End Property

        Public ReadOnly Property Old_CompGColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompG
            End Get
        End Property


        Public ReadOnly Property Old_CompHColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompH
            End Get
        End Property

        Public ReadOnly Property Old_CompIrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompIrap
            End Get
        End Property

        Public ReadOnly Property Old_CompJColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompJ
            End Get
        End Property

        ''' <summary>
        ''' Old_CompK and Old_CompO have no like-named Comp column among these properties. A lookup
        ''' that builds "Comp" plus the same suffix finds nothing for them.
        ''' </summary>
        Public ReadOnly Property Old_CompKColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompK
            End Get
        End Property

        Public ReadOnly Property Old_CompLColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompL
            End Get
        End Property

        Public ReadOnly Property Old_CompMColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompM
            End Get
        End Property


        Public ReadOnly Property Old_CompNColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompN
            End Get
        End Property

        Public ReadOnly Property Old_CompOColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompO
            End Get
        End Property

        Public ReadOnly Property Old_CompPColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompP
            End Get
        End Property

        Public ReadOnly Property Old_CompQColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompQ
            End Get
        End Property

        Public ReadOnly Property Old_CompTColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompT
            End Get
        End Property

        Public ReadOnly Property Old_CompUColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompU
            End Get
        End Property

        Public ReadOnly Property Old_CompVColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompV
            End Get
        End Property

        Public ReadOnly Property Old_CompV_2Column() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompV_2
            End Get
        End Property


        Public ReadOnly Property Old_CompWColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompW
            End Get
        End Property

        Public ReadOnly Property Old_CompXColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompX
            End Get
        End Property

        Public ReadOnly Property Old_CompSColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompS
            End Get
        End Property


        Public ReadOnly Property Old_CompCompColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompComp
            End Get
        End Property

        Public ReadOnly Property Old_CompECColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompEC
            End Get
        End Property

        Public ReadOnly Property Old_CompSocNoOpColumn() As System.Data.DataColumn
            Get
                Return Me.dcOld_CompSocNoOp
            End Get
        End Property

        ''' <summary>
        ''' The _F group covers only A, B, D, E, F, FC, OP, G, TR, H, J, L, M, N, O, P, Q, S, T, U,
        ''' V, X and DI. FC and OP come after F here, not first. There is a CompO_F, although the
        ''' Comp group splits O into O_I to O_II_3. There is no AC, Irap, W, V_2, VO, Comp, Acconti,
        ''' SocNoOp or EC entry with the _F suffix.
        ''' </summary>
        Public ReadOnly Property CompA_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompA_F
            End Get
        End Property

        Public ReadOnly Property CompB_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompB_F
            End Get
        End Property

        Public ReadOnly Property CompD_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompD_F
            End Get
        End Property

        Public ReadOnly Property CompE_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompE_F
            End Get
        End Property

        Public ReadOnly Property CompF_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompF_F
            End Get
        End Property

        Public ReadOnly Property CompFC_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompFC_F
            End Get
        End Property

        Public ReadOnly Property CompOP_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompOP_F
            End Get
        End Property

        Public ReadOnly Property CompG_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompG_F
            End Get
        End Property


        Public ReadOnly Property CompTR_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompTR_F
            End Get
        End Property

        Public ReadOnly Property CompH_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompH_F
            End Get
        End Property

        Public ReadOnly Property CompJ_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompJ_F
            End Get
        End Property

        Public ReadOnly Property CompL_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompL_F
            End Get
        End Property

        Public ReadOnly Property CompM_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompM_F
            End Get
        End Property

        Public ReadOnly Property CompN_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompN_F
            End Get
        End Property

        ''' <summary>
        ''' CompO_FColumn has no CompO partner among the Comp columns; the Comp group only has the
        ''' O_I to O_II_3 split.
        ''' </summary>
        Public ReadOnly Property CompO_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompO_F
            End Get
        End Property

        Public ReadOnly Property CompP_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompP_F
            End Get
        End Property

        Public ReadOnly Property CompQ_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompQ_F
            End Get
        End Property

        Public ReadOnly Property CompS_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompS_F
            End Get
        End Property

        Public ReadOnly Property CompT_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompT_F
            End Get
        End Property

        Public ReadOnly Property CompU_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompU_F
            End Get
        End Property

        Public ReadOnly Property CompV_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompV_F
            End Get
        End Property

        Public ReadOnly Property CompX_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompX_F
            End Get
        End Property

        Public ReadOnly Property CompDI_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompDI_F
            End Get
        End Property

        Public ReadOnly Property SituazPartColumn() As System.Data.DataColumn
            Get
                Return Me.dcSituazPart
            End Get
        End Property

        Public ReadOnly Property NumIntSTSColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumIntSTS
            End Get
        End Property

        Public ReadOnly Property TipoStampaColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoStampa
            End Get
        End Property

        Public ReadOnly Property DisplayStColumn() As System.Data.DataColumn
            Get
                Return Me.dcDisplaySt
            End Get
        End Property

        Public ReadOnly Property M750ImpegnoColumn() As System.Data.DataColumn
            Get
                Return Me.dcM750Impegno
            End Get
        End Property

        Public ReadOnly Property M750Impegno_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcM750Impegno_IRAP
            End Get
        End Property
        ''' <summary>
        ''' NumBase opens the Num group, matching LasBase in the Las group; neither the Rich nor the
        ''' Comp group has a Base entry. Beside the single-letter columns, the Num group has Sez,
        ''' numbered and lettered variants, and each one is a column of bridator own. NumM, for instance,
        ''' is not derived here from NumMSezI to NumMSezVII.
        ''' </summary>
        Public ReadOnly Property NumBaseColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumBase
            End Get
        End Property

        Public ReadOnly Property NumAColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumA
            End Get
        End Property

        Public ReadOnly Property NumBColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumB
            End Get
        End Property

        Public ReadOnly Property NumDColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumD
            End Get
        End Property

        Public ReadOnly Property NumEColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumE
            End Get
        End Property

        Public ReadOnly Property NumFColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumF
            End Get
        End Property

        Public ReadOnly Property NumGColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumG
            End Get
        End Property


        Public ReadOnly Property NumTRColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumTR
            End Get
        End Property

        Public ReadOnly Property NumHColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumH
            End Get
        End Property

        Public ReadOnly Property NumHSezIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumHSezI
            End Get
        End Property

        Public ReadOnly Property NumJColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumJ
            End Get
        End Property

        Public ReadOnly Property NumJSezIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumJSezI
            End Get
        End Property

        Public ReadOnly Property NumLColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumL
            End Get
        End Property

        Public ReadOnly Property NumL1Column() As System.Data.DataColumn
            Get
                Return Me.dcNumL1
            End Get
        End Property

        Public ReadOnly Property NumL2Column() As System.Data.DataColumn
            Get
                Return Me.dcNumL2
            End Get
        End Property

        Public ReadOnly Property NumMColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumM
            End Get
        End Property

        Public ReadOnly Property NumMSezIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumMSezI
            End Get
        End Property

        Public ReadOnly Property NumMSezIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumMSezII
            End Get
        End Property

        Public ReadOnly Property NumMSezIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumMSezIII
            End Get
        End Property

        Public ReadOnly Property NumMSezIVColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumMSezIV
            End Get
        End Property

        Public ReadOnly Property NumMSezVColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumMSezV
            End Get
        End Property

        ''' <summary>
        ''' The M subsections jump from NumMSezV to NumMSezVII, and there is no NumMSezVI. A loop
        ''' that generates the Sez names in sequence will ask for a column that does not exist.
        ''' </summary>
        Public ReadOnly Property NumMSezVIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumMSezVII
            End Get
        End Property


        Public ReadOnly Property NumOColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumO
            End Get
        End Property

        Public ReadOnly Property NumOSezIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumOSezI
            End Get
        End Property

        Public ReadOnly Property NumOSezIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumOSezII
            End Get
        End Property

        Public ReadOnly Property NumPColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumP
            End Get
        End Property

        Public ReadOnly Property NumQColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumQ
            End Get
        End Property

        Public ReadOnly Property NumQSezIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumQSezIII
            End Get
        End Property

        Public ReadOnly Property NumQSezVIBColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumQSezVIB
            End Get
        End Property

        Public ReadOnly Property NumQSezXIXColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumQSezXIX
            End Get
        End Property

        Public ReadOnly Property NumSColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumS
            End Get
        End Property

        ''' <summary>
        ''' NumS_F, NumS_G and NumS_N return dcNumS_F, dcNumS_G and dcNumS_N, not dcNumF or dcNumG.
        ''' A name built as "NumS" plus a suffix and one built as "Num" plus the same suffix land on
        ''' different columns.
        ''' </summary>
        Public ReadOnly Property NumS_FColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumS_F
            End Get
        End Property

        Public ReadOnly Property NumS_GColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumS_G
            End Get
        End Property

        Public ReadOnly Property NumS_NColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumS_N
            End Get
        End Property

        ''' <summary>
        ''' The NumS_Righi columns are interleaved with Filler01 and are separate fields.
        ''' NumS_RighiS401 and NumS_RighiS402 are not a split of NumS_RighiS41.
        ''' </summary>
        Public ReadOnly Property NumS_RighiS41Column() As System.Data.DataColumn
            Get
                Return Me.dcNumS_RighiS41
            End Get
        End Property

        Public ReadOnly Property Filler01Column() As System.Data.DataColumn
            Get
                Return Me.dcFiller01
            End Get
        End Property

        Public ReadOnly Property NumS_RighiRAIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumS_RighiRAI
            End Get
        End Property

        Public ReadOnly Property NumS_RighiS401Column() As System.Data.DataColumn
            Get
                Return Me.dcNumS_RighiS401
            End Get
        End Property

        Public ReadOnly Property NumS_RighiS402Column() As System.Data.DataColumn
            Get
                Return Me.dcNumS_RighiS402
            End Get
        End Property


        Public ReadOnly Property NumTColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumT
            End Get
        End Property

        Public ReadOnly Property NumTSezIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumTSezIII
            End Get
        End Property

        Public ReadOnly Property NumTSezPartColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumTSezPart
            End Get
        End Property

        Public ReadOnly Property NumTSezVIIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumTSezVIII
            End Get
        End Property


        Public ReadOnly Property NumUColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumU
            End Get
        End Property

        Public ReadOnly Property NumUSezIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumUSezI
            End Get
        End Property

        Public ReadOnly Property NumUSezIIIAColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIA
            End Get
        End Property

        Public ReadOnly Property NumUSezIIIBColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIB
            End Get
        End Property

        ''' <summary>
        ''' The IIIC subsection of U appears only as _3, _4 and _5. There is no plain NumUSezIIIC
        ''' and no _1 or _2 variant.
        ''' </summary>
        Public ReadOnly Property NumUSezIIIC_3Column() As System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIC_3
            End Get
        End Property


        Public ReadOnly Property NumUSezIIIC_4Column() As System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIC_4
            End Get
        End Property


        Public ReadOnly Property NumUSezIIIC_5Column() As System.Data.DataColumn
            Get
                Return Me.dcNumUSezIIIC_5
            End Get
        End Property


        Public ReadOnly Property NumVColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumV
            End Get
        End Property

        Public ReadOnly Property NumVSezIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumVSezI
            End Get
        End Property

        Public ReadOnly Property NumVSezIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumVSezII
            End Get
        End Property

        ''' <summary>
        ''' NumW_I is declared before NumW and is backed by bridator own field, dcNumW_I.
        ''' </summary>
        Public ReadOnly Property NumW_IColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumW_I
            End Get
        End Property

        Public ReadOnly Property NumWColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumW
            End Get
        End Property

        ''' <summary>
        ''' In the Num and Las groups AC, FC, OP and DI come last, while the Rich and Comp groups
        ''' put AC, FC and OP first. Anything that walks two groups side by side should match by
        ''' suffix, not by position.
        ''' </summary>
        Public ReadOnly Property NumACColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumAC
            End Get
        End Property

        Public ReadOnly Property NumFCColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumFC
            End Get
        End Property

        Public ReadOnly Property NumOPColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumOP
            End Get
        End Property

        Public ReadOnly Property NumDIColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumDI
            End Get
        End Property

        ''' <summary>
        ''' The Las group has K and a plain O, like Old_Comp, but also TR, DI and VO. It has no Irap
        ''' and no V_2 entry. As in the Num group, AC, FC and OP come at the end.
        ''' </summary>
        Public ReadOnly Property LasBaseColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasBase
            End Get
        End Property

        Public ReadOnly Property LasAColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasA
            End Get
        End Property

        Public ReadOnly Property LasBColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasB
            End Get
        End Property

        Public ReadOnly Property LasDColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasD
            End Get
        End Property

        Public ReadOnly Property LasEColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasE
            End Get
        End Property


        Public ReadOnly Property LasFColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasF
            End Get
        End Property


        Public ReadOnly Property LasGColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasG
            End Get
        End Property


        Public ReadOnly Property LasTRColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasTR
            End Get
        End Property

        Public ReadOnly Property LasHColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasH
            End Get
        End Property

        Public ReadOnly Property LasJColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasJ
            End Get
        End Property

        Public ReadOnly Property LasKColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasK
            End Get
        End Property

        Public ReadOnly Property LasLColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasL
            End Get
        End Property

        Public ReadOnly Property LasMColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasM
            End Get
        End Property


        Public ReadOnly Property LasNColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasN
            End Get
        End Property


        Public ReadOnly Property LasOColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasO
            End Get
        End Property


        Public ReadOnly Property LasPColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasP
            End Get
        End Property


        Public ReadOnly Property LasQColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasQ
            End Get
        End Property


        Public ReadOnly Property LasSColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasS
            End Get
        End Property


        Public ReadOnly Property LasTColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasT
            End Get
        End Property


        Public ReadOnly Property LasUColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasU
            End Get
        End Property


        Public ReadOnly Property LasVColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasV
            End Get
        End Property


        Public ReadOnly Property LasWColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasW
            End Get
        End Property


        Public ReadOnly Property LasXColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasX
            End Get
        End Property


        Public ReadOnly Property LasDIColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasDI
            End Get
        End Property


        Public ReadOnly Property LasVOColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasVO
            End Get
        End Property


        Public ReadOnly Property LasACColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasAC
            End Get
        End Property


        Public ReadOnly Property LasFCColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasFC
            End Get
        End Property

        Public ReadOnly Property LasOPColumn() As System.Data.DataColumn
            Get
                Return Me.dcLasOP
            End Get
        End Property

        ''' <summary>
        ''' The filing columns that follow come in two sets. VistoConf, DatPresenta, NumProtTel1,
        ''' NumProtTel2, TipoPres, InvioAvviso and RicezAvviso each have an _IRAP partner further
        ''' down. EsoneroVistoConf, CerTrib, ScritContab and Annotazioni have none.
        ''' </summary>
        Public ReadOnly Property VistoConfColumn() As System.Data.DataColumn
            Get
                Return Me.dcVistoConf
            End Get
        End Property

        Public ReadOnly Property EsoneroVistoConfColumn() As System.Data.DataColumn
            Get
                Return Me.dcEsoneroVistoConf
            End Get
        End Property

        ''' <summary>
        ''' DatPresentaColumn returns dcDatPresenta. This is a different field from dcDatPresDich,
        ''' exposed near the top, and the same holds for their _IRAP versions.
        ''' </summary>
        Public ReadOnly Property DatPresentaColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatPresenta
            End Get
        End Property

        ''' <summary>
        ''' NumProtTel1 and NumProtTel2 are two separate columns. Neither getter combines or splits
        ''' the other.
        ''' </summary>
        Public ReadOnly Property NumProtTel1Column() As System.Data.DataColumn
            Get
                Return Me.dcNumProtTel1
            End Get
        End Property

        Public ReadOnly Property NumProtTel2Column() As System.Data.DataColumn
            Get
                Return Me.dcNumProtTel2
            End Get
        End Property

        Public ReadOnly Property TipoPresColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoPres
            End Get
        End Property

        Public ReadOnly Property CerTribColumn() As System.Data.DataColumn
            Get
                Return Me.dcCerTrib
            End Get
        End Property

        Public ReadOnly Property ScritContabColumn() As System.Data.DataColumn
            Get
                Return Me.dcScritContab
            End Get
        End Property

        Public ReadOnly Property InvioAvvisoColumn() As System.Data.DataColumn
            Get
                Return Me.dcInvioAvviso
            End Get
        End Property

        Public ReadOnly Property RicezAvvisoColumn() As System.Data.DataColumn
            Get
                Return Me.dcRicezAvviso
            End Get
        End Property

        Public ReadOnly Property AnnotazioniColumn() As System.Data.DataColumn
            Get
                Return Me.dcAnnotazioni
            End Get
        End Property

        ''' <summary>
        ''' VistoConf_IRAP starts the _IRAP filing set. Besides the partners of the columns above,
        ''' it adds InvioAltreCom_IRAP, RicezAltreCom_IRAP and Scartata_IRAP, which have no
        ''' un-suffixed partner.
        ''' </summary>
        Public ReadOnly Property VistoConf_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcVistoConf_IRAP
            End Get
        End Property

        Public ReadOnly Property DatPresenta_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatPresenta_IRAP
            End Get
        End Property

        Public ReadOnly Property NumProtTel1_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumProtTel1_IRAP
            End Get
        End Property

        Public ReadOnly Property NumProtTel2_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcNumProtTel2_IRAP
            End Get
        End Property

        Public ReadOnly Property TipoPres_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoPres_IRAP
            End Get
        End Property

        Public ReadOnly Property InvioAvviso_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcInvioAvviso_IRAP
            End Get
        End Property

        Public ReadOnly Property RicezAvviso_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcRicezAvviso_IRAP
            End Get
        End Property

        ''' <summary>
        ''' InvioAltreCom_IRAP, RicezAltreCom_IRAP and Scartata_IRAP exist only with the _IRAP
        ''' suffix. Stripping the suffix to find a partner column yields no match.
        ''' </summary>
        Public ReadOnly Property InvioAltreCom_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcInvioAltreCom_IRAP
            End Get
        End Property

        Public ReadOnly Property RicezAltreCom_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcRicezAltreCom_IRAP
            End Get
        End Property

        Public ReadOnly Property Scartata_IRAPColumn() As System.Data.DataColumn
            Get
                Return Me.dcScartata_IRAP
            End Get
        End Property


        ''' <summary>
        ''' Data, Ora and SiglaOp values are kept in parallel sets of three separate columns:
        ''' Var_Data, Var_Ora and Var_SiglaOp, then the _Studi and _Red variants. Nothing in these
        ''' getters ties the three together, so writing one column leaves the other two untouched.
        ''' </summary>
        Public ReadOnly Property Var_DataColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Data
            End Get
        End Property

        Public ReadOnly Property Var_OraColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Ora
            End Get
        End Property

        Public ReadOnly Property Var_SiglaOpColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp
            End Get
        End Property

        Public ReadOnly Property Var_Data_StudiColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Data_Studi
            End Get
        End Property

        Public ReadOnly Property Var_Ora_StudiColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Ora_Studi
            End Get
        End Property

        Public ReadOnly Property Var_SiglaOp_StudiColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp_Studi
            End Get
        End Property

        Public ReadOnly Property Var_Data_RedColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Data_Red
            End Get
        End Property

        Public ReadOnly Property Var_Ora_RedColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Ora_Red
            End Get
        End Property

        Public ReadOnly Property Var_SiglaOp_RedColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp_Red
            End Get
        End Property

        ''' <summary>
        ''' DatCtrl, OraCtrl and SiglaOpCtrl form another such set. Unlike the Var_ columns, they
        ''' put the qualifier at the end (Ctrl) and use Dat rather than Data.
        ''' </summary>
        Public ReadOnly Property DatCtrlColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatCtrl
            End Get
        End Property

        Public ReadOnly Property OraCtrlColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraCtrl
            End Get
        End Property

        Public ReadOnly Property SiglaOpCtrlColumn() As System.Data.DataColumn
            Get
                Return Me.dcSiglaOpCtrl
            End Get
        End Property

        ''' <summary>
        ''' Data_Sta, Ora_Sta and SiglaOp_Sta use yet another pattern, with the qualifier after an
        ''' underscore. A name derived from the Ctrl set by swapping Ctrl for Sta does not match
        ''' them.
        ''' </summary>
        Public ReadOnly Property Data_StaColumn() As System.Data.DataColumn
            Get
                Return Me.dcData_Sta
            End Get
        End Property

        Public ReadOnly Property Ora_StaColumn() As System.Data.DataColumn
            Get
                Return Me.dcOra_Sta
            End Get
        End Property

        Public ReadOnly Property SiglaOp_StaColumn() As System.Data.DataColumn
            Get
                Return Me.dcSiglaOp_Sta
            End Get
        End Property

        ''' <summary>
        ''' DatVarForn and OraVarForn are followed by SiglaOp_Sca, and there is no SiglaOpForn
        ''' column. The _Irap set below repeats this naming with SiglaOp_Sca_Irap.
        ''' </summary>
        Public ReadOnly Property DatVarFornColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatVarForn
            End Get
        End Property

        Public ReadOnly Property OraVarFornColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraVarForn
            End Get
        End Property

        Public ReadOnly Property SiglaOp_ScaColumn() As System.Data.DataColumn
            Get
                Return Me.dcSiglaOp_Sca
            End Get
        End Property

        ''' <summary>
        ''' These use _Irap where the filing set above uses _IRAP. VB identifiers ignore case, so a
        ''' new property named Var_Data_IRAPColumn would collide with Var_Data_IrapColumn at compile
        ''' time.
        ''' </summary>
        Public ReadOnly Property Var_Data_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Data_Irap
            End Get
        End Property

        Public ReadOnly Property Var_Ora_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_Ora_Irap
            End Get
        End Property

        Public ReadOnly Property Var_SiglaOp_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcVar_SiglaOp_Irap
            End Get
        End Property

        Public ReadOnly Property DatCtrl_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatCtrl_Irap
            End Get
        End Property

        Public ReadOnly Property OraCtrl_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraCtrl_Irap
            End Get
        End Property

        Public ReadOnly Property SiglaOpCtrl_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcSiglaOpCtrl_Irap
            End Get
        End Property

        Public ReadOnly Property Data_Sta_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcData_Sta_Irap
            End Get
        End Property

        Public ReadOnly Property Ora_Sta_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcOra_Sta_Irap
            End Get
        End Property

        Public ReadOnly Property SiglaOp_Sta_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcSiglaOp_Sta_Irap
            End Get
        End Property

        ''' <summary>
        ''' DatVarForn_Irap and OraVarForn_Irap pair with SiglaOp_Sca_Irap, matching the un-suffixed
        ''' DatVarForn, OraVarForn and SiglaOp_Sca set.
        ''' </summary>
        Public ReadOnly Property DatVarForn_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatVarForn_Irap
            End Get
        End Property

        Public ReadOnly Property OraVarForn_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraVarForn_Irap
            End Get
        End Property

        Public ReadOnly Property SiglaOp_Sca_IrapColumn() As System.Data.DataColumn
            Get
                Return Me.dcSiglaOp_Sca_Irap
            End Get
        End Property

        Public ReadOnly Property CompTerColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompTer
            End Get
        End Property

        Public ReadOnly Property CompFabColumn() As System.Data.DataColumn
            Get
                Return Me.dcCompFab
            End Get
        End Property

        Public ReadOnly Property MessaggiColumn() As System.Data.DataColumn
            Get
                Return Me.dcMessaggi
            End Get
        End Property

        Public ReadOnly Property EseguiMesColumn() As System.Data.DataColumn
            Get
                Return Me.dcEseguiMes
            End Get
        End Property
    End Class
End Class
