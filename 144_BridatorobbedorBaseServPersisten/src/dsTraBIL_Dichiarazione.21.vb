Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_005DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each accessor in this table returns the DataColumn object held in bridator dc field, not
        ''' a cell value. Read or write a row through it, as in row(table.FLAGColumn). The
        ''' column belongs to this table instance, so indexing a row of another table with it
        ''' makes the DataRow indexer throw ArgumentException. That holds even when the other
        ''' table is also a _BIL_005DataTable.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                ' The property is ReadOnly only in the sense that the field cannot be
                ' reassigned through it. The DataColumn it hands out is mutable, and setting
                ' ColumnName, DataType, DefaultValue or Expression on it changes the table for
                ' every caller.
                Return Me.dcFLAG
            End Get
        End Property

        ''' <summary>
        ''' A cell that was never set, or was cleared, reads back as DBNull.Value through the
        ''' DataRow indexer, not Nothing. Test with row.IsNull(DataVarColumn) before converting,
        ''' or the conversion throws InvalidCastException.
        ''' </summary>
        Public ReadOnly Property DataVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcDataVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property

        ''' <summary>
        ''' The getter is a plain field read, so callers can fetch the column on every use
        ''' without caching it in a local.
        ''' </summary>
        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property

        ''' <summary>
        ''' If this column's AllowDBNull is False, assigning DBNull.Value to it throws
        ''' NoNullAllowedException. Check ChiavePadreColumn.AllowDBNull rather than assuming
        ''' either way.
        ''' </summary>
        Public ReadOnly Property ChiavePadreColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property

        ''' <summary>
        ''' For DataView.RowFilter, DataTable.Select or Compute, build the filter text from
        ''' ChiaveCustomColumn.ColumnName instead of a literal string. The column object keeps
        ''' working after a rename, but a hard-coded name does not.
        ''' </summary>
        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        ''' <summary>
        ''' CostoBI1, FAmmoBI1 and FSvalBI1 begin a run of three accessors per group, BI1 to BI7
        ''' and then BII1 to BII5. Assigning through row(CostoBI1Column) raises the table's
        ''' ColumnChanging and ColumnChanged events. On an attached row in the Unchanged state,
        ''' it also moves RowState to Modified.
        ''' </summary>
        Public ReadOnly Property CostoBI1Column() As System.Data.DataColumn
            Get
                Return Me.dcCostoBI1
            End Get
        End Property

        ''' <summary>
        ''' Keep the Costo, FAmmo and FSval accessors of one group together when adding a group,
        ''' because code walking the groups pairs them by their common suffix.
        ''' </summary>
        Public ReadOnly Property FAmmoBI1Column() As System.Data.DataColumn
            Get
                Return Me.dcFAmmoBI1
            End Get
        End Property

        Public ReadOnly Property FSvalBI1Column() As System.Data.DataColumn
            Get
                Return Me.dcFSvalBI1
            End Get
        End Property

        Public ReadOnly Property CostoBI2Column() As System.Data.DataColumn
            Get
                Return Me.dcCostoBI2
            End Get
        End Property

        Public ReadOnly Property FAmmoBI2Column() As System.Data.DataColumn
            Get
                Return Me.dcFAmmoBI2
            End Get
        End Property

        Public ReadOnly Property FSvalBI2Column() As System.Data.DataColumn
            Get
                Return Me.dcFSvalBI2
            End Get
        End Property

        Public ReadOnly Property CostoBI3Column() As System.Data.DataColumn
            Get
                Return Me.dcCostoBI3
            End Get
        End Property

        Public ReadOnly Property FAmmoBI3Column() As System.Data.DataColumn
            Get
                Return Me.dcFAmmoBI3
            End Get
        End Property

        Public ReadOnly Property FSvalBI3Column() As System.Data.DataColumn
            Get
                Return Me.dcFSvalBI3
            End Get
        End Property

        Public ReadOnly Property CostoBI4Column() As System.Data.DataColumn
            Get
                Return Me.dcCostoBI4
            End Get
        End Property

        Public ReadOnly Property FAmmoBI4Column() As System.Data.DataColumn
            Get
                Return Me.dcFAmmoBI4
            End Get
        End Property

        Public ReadOnly Property FSvalBI4Column() As System.Data.DataColumn
            Get
                Return Me.dcFSvalBI4
            End Get
        End Property

        Public ReadOnly Property CostoBI5Column() As System.Data.DataColumn
            Get
                Return Me.dcCostoBI5
            End Get
        End Property

        Public ReadOnly Property FAmmoBI5Column() As System.Data.DataColumn
            Get
                Return Me.dcFAmmoBI5
            End Get
        End Property

        Public ReadOnly Property FSvalBI5Column() As System.Data.DataColumn
            Get
                Return Me.dcFSvalBI5
            End Get
        End Property

        ''' <summary>
        ''' The three-accessor pattern breaks here. BI6 has CostoBI6Column and FSvalBI6Column in
        ''' this list, with no FAmmoBI6Column between them. A loop that builds "FAmmo" &amp;
        ''' group &amp; "Column" for every group will not find a member for BI6.
        ''' </summary>
        Public ReadOnly Property CostoBI6Column() As System.Data.DataColumn
            Get
                Return Me.dcCostoBI6
            End Get
        End Property

        Public ReadOnly Property FSvalBI6Column() As System.Data.DataColumn
            Get
                Return Me.dcFSvalBI6
            End Get
        End Property

        Public ReadOnly Property CostoBI7Column() As System.Data.DataColumn
            Get
                Return Me.dcCostoBI7
            End Get
        End Property

        Public ReadOnly Property FAmmoBI7Column() As System.Data.DataColumn
            Get
                Return Me.dcFAmmoBI7
            End Get
        End Property

        Public ReadOnly Property FSvalBI7Column() As System.Data.DataColumn
            Get
                Return Me.dcFSvalBI7
            End Get
        End Property

        ''' <summary>
        ''' The BII groups use the same Costo/FAmmo/FSval triple, with suffixes BII1 onward.
        ''' </summary>
        Public ReadOnly Property CostoBII1Column() As System.Data.DataColumn
            Get
                Return Me.dcCostoBII1
            End Get
        End Property

        Public ReadOnly Property FAmmoBII1Column() As System.Data.DataColumn
            Get
                Return Me.dcFAmmoBII1
            End Get
        End Property

        Public ReadOnly Property FSvalBII1Column() As System.Data.DataColumn
            Get
                Return Me.dcFSvalBII1
            End Get
        End Property

        Public ReadOnly Property CostoBII2Column() As System.Data.DataColumn
            Get
                Return Me.dcCostoBII2
            End Get
        End Property

        Public ReadOnly Property FAmmoBII2Column() As System.Data.DataColumn
            Get
                Return Me.dcFAmmoBII2
            End Get
        End Property

        Public ReadOnly Property FSvalBII2Column() As System.Data.DataColumn
            Get
                Return Me.dcFSvalBII2
            End Get
        End Property

        Public ReadOnly Property CostoBII3Column() As System.Data.DataColumn
            Get
                Return Me.dcCostoBII3
            End Get
        End Property

        Public ReadOnly Property FAmmoBII3Column() As System.Data.DataColumn
            Get
                Return Me.dcFAmmoBII3
            End Get
        End Property

        Public ReadOnly Property FSvalBII3Column() As System.Data.DataColumn
            Get
                Return Me.dcFSvalBII3
            End Get
        End Property

        Public ReadOnly Property CostoBII4Column() As System.Data.DataColumn
            Get
                Return Me.dcCostoBII4
            End Get
        End Property

        Public ReadOnly Property FAmmoBII4Column() As System.Data.DataColumn
            Get
                Return Me.dcFAmmoBII4
            End Get
        End Property

        Public ReadOnly Property FSvalBII4Column() As System.Data.DataColumn
            Get
                Return Me.dcFSvalBII4
            End Get
        End Property

        ''' <summary>
        ''' BII5 breaks the pattern the same way as BI6: this list has CostoBII5Column and
        ''' FSvalBII5Column, but no FAmmoBII5Column.
        ''' </summary>
        Public ReadOnly Property CostoBII5Column() As System.Data.DataColumn
            Get
                Return Me.dcCostoBII5
            End Get
        End Property

        Public ReadOnly Property FSvalBII5Column() As System.Data.DataColumn
            Get
                Return Me.dcFSvalBII5
            End Get
        End Property

        ''' <summary>
        ''' BIIITot, BTot, CTot and TotAttivo are only exposed here; nothing in this class sums
        ''' other columns into them. If one has a non-empty Expression, the table computes it,
        ''' and assigning to that column throws. Check BIIITotColumn.Expression before writing.
        ''' </summary>
        Public ReadOnly Property BIIITotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIIITot
            End Get
        End Property

        Public ReadOnly Property BTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBTot
            End Get
        End Property

        Public ReadOnly Property CTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcCTot
            End Get
        End Property

        ''' <summary>
        ''' Any agreement between TotAttivo and the other totals is kept by whatever writes the
        ''' rows, unless an Expression on the column does it. Check TotAttivoColumn.Expression
        ''' before assuming either.
        ''' </summary>
        Public ReadOnly Property TotAttivoColumn() As System.Data.DataColumn
            Get
                Return Me.dcTotAttivo
            End Get
        End Property

        ''' <summary>
        ''' The order of these properties does not set column ordinals; Ordinal comes from the
        ''' order columns were added to the Columns collection. Code that reads by position must
        ''' use FILLER04Column.Ordinal rather than counting accessors.
        ''' </summary>
        Public ReadOnly Property FILLER04Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER04
            End Get
        End Property

        Public ReadOnly Property FILLER05Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER05
            End Get
        End Property

        Public ReadOnly Property FILLER06Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER06
            End Get
        End Property

        Public ReadOnly Property FILLER07Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER07
            End Get
        End Property

        Public ReadOnly Property FILLER08Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER08
            End Get
        End Property

        Public ReadOnly Property FILLER09Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER09
            End Get
        End Property

        ''' <summary>
        ''' FILLER12 is listed ahead of FILLER10 and FILLER11. For the reason above, this says
        ''' nothing about where it sits in Columns, so never infer bridator index from bridator place in
        ''' this list.
        ''' </summary>
        Public ReadOnly Property FILLER12Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER12
            End Get
        End Property

        Public ReadOnly Property FILLER10Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER10
            End Get
        End Property

        Public ReadOnly Property FILLER11Column() As System.Data.DataColumn
            Get
                Return Me.dcFILLER11
            End Get
        End Property

        ''' <summary>
        ''' CIIEntroA, CIIEntroImp and CIIEntroAltri are mirrored by CIIOltreA, CIIOltreImp and
        ''' CIIOltreAltri below, with the same three endings. Keep the two sets aligned when
        ''' adding or renaming one.
        ''' </summary>
        Public ReadOnly Property CIIEntroAColumn() As System.Data.DataColumn
            Get
                Return Me.dcCIIEntroA
            End Get
        End Property

        ''' <summary>
        ''' Assigning a value that the column's DataType cannot convert makes the DataRow
        ''' indexer throw ArgumentException, and the cell keeps bridator previous value.
        ''' </summary>
        Public ReadOnly Property CIIEntroImpColumn() As System.Data.DataColumn
            Get
                Return Me.dcCIIEntroImp
            End Get
        End Property

        Public ReadOnly Property CIIEntroAltriColumn() As System.Data.DataColumn
            Get
                Return Me.dcCIIEntroAltri
            End Get
        End Property

        ''' <summary>
        ''' These three accessors pair one-to-one with the CIIEntro accessors above by their
        ''' endings A, Imp and Altri.
        ''' </summary>
        Public ReadOnly Property CIIOltreAColumn() As System.Data.DataColumn
            Get
                Return Me.dcCIIOltreA
            End Get
        End Property

        Public ReadOnly Property CIIOltreImpColumn() As System.Data.DataColumn
            Get
                Return Me.dcCIIOltreImp
            End Get
        End Property

        Public ReadOnly Property CIIOltreAltriColumn() As System.Data.DataColumn
            Get
                Return Me.dcCIIOltreAltri
            End Get
        End Property

        Public ReadOnly Property CII5terRipDaColumn() As System.Data.DataColumn
            Get
                Return Me.dcCII5terRipDa
            End Get
        End Property

        ''' <summary>
        ''' IntroNota is the first of several Intro columns: IntroNota, IntroNotaAtti, IntroA,
        ''' IntroImmo, IntroMovImmo, IntroImmoimm, IntroBI, IntroImmoMat and IntroBII. Their
        ''' names share no numbering, so code that collects them must list each accessor by
        ''' name.
        ''' </summary>
        Public ReadOnly Property IntroNotaColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntroNota
            End Get
        End Property

        Public ReadOnly Property CalcMutuaColumn() As System.Data.DataColumn
            Get
                Return Me.dcCalcMutua
            End Get
        End Property

        Public ReadOnly Property TipoMutuaColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoMutua
            End Get
        End Property

        ''' <summary>
        ''' Each of the _Consu, _Lavo, _Confe and _Servi groups lists bridator input columns first
        ''' and closes with a Prevale column of the same suffix. Nothing in this class computes
        ''' the Prevale value from the inputs.
        ''' </summary>
        Public ReadOnly Property RicaSoci_ConsuColumn() As System.Data.DataColumn
            Get
                Return Me.dcRicaSoci_Consu
            End Get
        End Property

        Public ReadOnly Property RicaVend_ConsuColumn() As System.Data.DataColumn
            Get
                Return Me.dcRicaVend_Consu
            End Get
        End Property

        Public ReadOnly Property Prevale_ConsuColumn() As System.Data.DataColumn
            Get
                Return Me.dcPrevale_Consu
            End Get
        End Property

        ''' <summary>
        ''' The _Lavo group has three inputs before Prevale_Lavo, one more than the other
        ''' groups. Code that assumes two inputs per group will skip AltriCosti_Lavo.
        ''' </summary>
        Public ReadOnly Property CostoSoci_LavoColumn() As System.Data.DataColumn
            Get
                Return Me.dcCostoSoci_Lavo
            End Get
        End Property

        Public ReadOnly Property OneriSoc_LavoColumn() As System.Data.DataColumn
            Get
                Return Me.dcOneriSoc_Lavo
            End Get
        End Property

        Public ReadOnly Property AltriCosti_LavoColumn() As System.Data.DataColumn
            Get
                Return Me.dcAltriCosti_Lavo
            End Get
        End Property

        Public ReadOnly Property Prevale_LavoColumn() As System.Data.DataColumn
            Get
                Return Me.dcPrevale_Lavo
            End Get
        End Property

        Public ReadOnly Property CostoMate_ConfeColumn() As System.Data.DataColumn
            Get
                Return Me.dcCostoMate_Confe
            End Get
        End Property

        Public ReadOnly Property CostoPri_ConfeColumn() As System.Data.DataColumn
            Get
                Return Me.dcCostoPri_Confe
            End Get
        End Property

        Public ReadOnly Property Prevale_ConfeColumn() As System.Data.DataColumn
            Get
                Return Me.dcPrevale_Confe
            End Get
        End Property

        ''' <summary>
        ''' The _Agri group differs from bridator neighbours. Stampa_Agri comes first, followed by
        ''' two input/Prevale sets: QuaConf/QuaTota closing with PrevaleQua_Agri, and
        ''' ValConf/ValTota closing with PrevaleVal_Agri. No plain Prevale_Agri accessor exists
        ''' in this list.
        ''' </summary>
        Public ReadOnly Property Stampa_AgriColumn() As System.Data.DataColumn
            Get
                Return Me.dcStampa_Agri
            End Get
        End Property

        Public ReadOnly Property QuaConf_AgriColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuaConf_Agri
            End Get
        End Property

        Public ReadOnly Property QuaTota_AgriColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuaTota_Agri
            End Get
        End Property

        Public ReadOnly Property PrevaleQua_AgriColumn() As System.Data.DataColumn
            Get
                Return Me.dcPrevaleQua_Agri
            End Get
        End Property

        Public ReadOnly Property ValConf_AgriColumn() As System.Data.DataColumn
            Get
                Return Me.dcValConf_Agri
            End Get
        End Property

        Public ReadOnly Property ValTota_AgriColumn() As System.Data.DataColumn
            Get
                Return Me.dcValTota_Agri
            End Get
        End Property

        Public ReadOnly Property PrevaleVal_AgriColumn() As System.Data.DataColumn
            Get
                Return Me.dcPrevaleVal_Agri
            End Get
        End Property

        Public ReadOnly Property CostoSoci_ServiColumn() As System.Data.DataColumn
            Get
                Return Me.dcCostoSoci_Servi
            End Get
        End Property

        Public ReadOnly Property CostoSer_ServiColumn() As System.Data.DataColumn
            Get
                Return Me.dcCostoSer_Servi
            End Get
        End Property

        Public ReadOnly Property Prevale_ServiColumn() As System.Data.DataColumn
            Get
                Return Me.dcPrevale_Servi
            End Get
        End Property

        ''' <summary>
        ''' Prevale_Miste stands alone: there are no _Miste input columns in this list, so it
        ''' has no sibling inputs to pair with.
        ''' </summary>
        Public ReadOnly Property Prevale_MisteColumn() As System.Data.DataColumn
            Get
                Return Me.dcPrevale_Miste
            End Get
        End Property

        Public ReadOnly Property IntroNotaAttiColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntroNotaAtti
            End Get
        End Property

        ''' <summary>
        ''' IncludiMutua is one of several Includi accessors, along with IncludiRival,
        ''' IncludiBI1Dett and IncludiBI2Dett. Each one has bridator own column, and setting one has
        ''' no effect on the others through this class.
        ''' </summary>
        Public ReadOnly Property IncludiMutuaColumn() As System.Data.DataColumn
            Get
                Return Me.dcIncludiMutua
            End Get
        End Property

        ''' <summary>
        ''' AII, AParteDaRich and AI appear in that order, not by numbering. Their Var
        ''' counterparts below keep the same order, and code pairing them should match by name,
        ''' not by position.
        ''' </summary>
        Public ReadOnly Property IntroAColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntroA
            End Get
        End Property

        Public ReadOnly Property AIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcAII
            End Get
        End Property

        Public ReadOnly Property AParteDaRichColumn() As System.Data.DataColumn
            Get
                Return Me.dcAParteDaRich
            End Get
        End Property

        Public ReadOnly Property AIColumn() As System.Data.DataColumn
            Get
                Return Me.dcAI
            End Get
        End Property

        ''' <summary>
        ''' AIIVar, AParteDaRichVar and AIVar append Var to the three names above. Adding a new
        ''' A column means adding bridator Var accessor too, or name-built pairs come up short.
        ''' </summary>
        Public ReadOnly Property AIIVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIIVar
            End Get
        End Property

        Public ReadOnly Property AParteDaRichVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcAParteDaRichVar
            End Get
        End Property

        Public ReadOnly Property AIVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcAIVar
            End Get
        End Property

        ''' <summary>
        ''' CommentoA is separate from CommentoBI and CommentoImmoImm further down; each comment
        ''' section has bridator own column.
        ''' </summary>
        Public ReadOnly Property CommentoAColumn() As System.Data.DataColumn
            Get
                Return Me.dcCommentoA
            End Get
        End Property

        Public ReadOnly Property IntroImmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntroImmo
            End Get
        End Property

        Public ReadOnly Property IntroMovImmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntroMovImmo
            End Get
        End Property

        Public ReadOnly Property IntroImmoimmColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntroImmoimm
            End Get
        End Property

        Public ReadOnly Property IntroBIColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntroBI
            End Get
        End Property

        ''' <summary>
        ''' This starts a block of 19 accessors for BI1, in a fixed order: BI1, Q_BI1, Incre,
        ''' Ricla, Decre, Rival, Ammo, AmmoConto, UtiFndAmmo, UtiFndSval, Sval, AltreVar,
        ''' TotVar, Costo, RivalTot, RivalLegge, RivalEconomica, AmmoTot and SvalTot. BI2
        ''' through BI7 repeat it exactly.
        ''' </summary>
        Public ReadOnly Property BI1Column() As System.Data.DataColumn
            Get
                Return Me.dcBI1
            End Get
        End Property

        ''' <summary>
        ''' Q_ is a prefix, not a suffix. A name built as "BI" &amp; n &amp; suffix &amp;
        ''' "Column" covers 18 of the 19 accessors, and Q_BI1Column needs "Q_BI" &amp; n &amp;
        ''' "Column". For example, n = 3 with suffix "Ricla" gives BI3RiclaColumn, while the Q_
        ''' member for n = 3 is Q_BI3Column.
        ''' </summary>
        Public ReadOnly Property Q_BI1Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_BI1
            End Get
        End Property

        Public ReadOnly Property BI1IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1Incre
            End Get
        End Property

        Public ReadOnly Property BI1RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1Ricla
            End Get
        End Property

        Public ReadOnly Property BI1DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1Decre
            End Get
        End Property

        Public ReadOnly Property BI1RivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1Rival
            End Get
        End Property

        Public ReadOnly Property BI1AmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1Ammo
            End Get
        End Property

        ''' <summary>
        ''' AmmoConto, UtiFndAmmo and UtiFndSval exist for BI1 to BI7 but not for the aggregate
        ''' BI block further down. Loops that include the aggregate must skip these three
        ''' suffixes.
        ''' </summary>
        Public ReadOnly Property BI1AmmoContoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1AmmoConto
            End Get
        End Property

        Public ReadOnly Property BI1UtiFndAmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1UtiFndAmmo
            End Get
        End Property

        Public ReadOnly Property BI1UtiFndSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1UtiFndSval
            End Get
        End Property

        Public ReadOnly Property BI1SvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1Sval
            End Get
        End Property

        Public ReadOnly Property BI1AltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1AltreVar
            End Get
        End Property

        Public ReadOnly Property BI1TotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1TotVar
            End Get
        End Property

        Public ReadOnly Property BI1CostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1Costo
            End Get
        End Property

        ''' <summary>
        ''' RivalTot is followed by RivalLegge and RivalEconomica. Nothing in this class links
        ''' them, so if they must agree, the writer of the row has to keep them agreeing.
        ''' </summary>
        Public ReadOnly Property BI1RivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1RivalTot
            End Get
        End Property

        ''' <summary>
        ''' RivalLegge and RivalEconomica, like AmmoConto and the UtiFnd pair, have no
        ''' counterpart in the aggregate BI block.
        ''' </summary>
        Public ReadOnly Property BI1RivalLeggeColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1RivalLegge
            End Get
        End Property

        Public ReadOnly Property BI1RivalEconomicaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1RivalEconomica
            End Get
        End Property

        Public ReadOnly Property BI1AmmoTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1AmmoTot
            End Get
        End Property

        Public ReadOnly Property BI1SvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI1SvalTot
            End Get
        End Property

        ''' <summary>
        ''' BI2 repeats the BI1 block: the same 19 suffixes in the same order.
        ''' </summary>
        Public ReadOnly Property BI2Column() As System.Data.DataColumn
            Get
                Return Me.dcBI2
            End Get
        End Property

        Public ReadOnly Property Q_BI2Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_BI2
            End Get
        End Property

        Public ReadOnly Property BI2IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2Incre
            End Get
        End Property

        Public ReadOnly Property BI2RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2Ricla
            End Get
        End Property

        Public ReadOnly Property BI2DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2Decre
            End Get
        End Property

        Public ReadOnly Property BI2RivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2Rival
            End Get
        End Property

        Public ReadOnly Property BI2AmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2Ammo
            End Get
        End Property

        Public ReadOnly Property BI2AmmoContoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2AmmoConto
            End Get
        End Property

        Public ReadOnly Property BI2UtiFndAmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2UtiFndAmmo
            End Get
        End Property

        Public ReadOnly Property BI2UtiFndSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2UtiFndSval
            End Get
        End Property

        Public ReadOnly Property BI2SvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2Sval
            End Get
        End Property

        Public ReadOnly Property BI2AltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2AltreVar
            End Get
        End Property

        Public ReadOnly Property BI2TotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2TotVar
            End Get
        End Property

        Public ReadOnly Property BI2CostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2Costo
            End Get
        End Property

        Public ReadOnly Property BI2RivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2RivalTot
            End Get
        End Property

        Public ReadOnly Property BI2RivalLeggeColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2RivalLegge
            End Get
        End Property

        Public ReadOnly Property BI2RivalEconomicaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2RivalEconomica
            End Get
        End Property

        Public ReadOnly Property BI2AmmoTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2AmmoTot
            End Get
        End Property

        Public ReadOnly Property BI2SvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI2SvalTot
            End Get
        End Property

        ''' <summary>
        ''' BI3 repeats the BI1 block. With a block of 19 accessors, the suffix at a given
        ''' position is the same for every n from 1 to 7.
        ''' </summary>
        Public ReadOnly Property BI3Column() As System.Data.DataColumn
            Get
                Return Me.dcBI3
            End Get
        End Property

        Public ReadOnly Property Q_BI3Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_BI3
            End Get
        End Property

        Public ReadOnly Property BI3IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3Incre
            End Get
        End Property

        Public ReadOnly Property BI3RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3Ricla
            End Get
        End Property

        Public ReadOnly Property BI3DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3Decre
            End Get
        End Property

        Public ReadOnly Property BI3RivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3Rival
            End Get
        End Property

        Public ReadOnly Property BI3AmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3Ammo
            End Get
        End Property

        Public ReadOnly Property BI3AmmoContoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3AmmoConto
            End Get
        End Property

        Public ReadOnly Property BI3UtiFndAmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3UtiFndAmmo
            End Get
        End Property

        Public ReadOnly Property BI3UtiFndSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3UtiFndSval
            End Get
        End Property

        Public ReadOnly Property BI3SvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3Sval
            End Get
        End Property

        Public ReadOnly Property BI3AltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3AltreVar
            End Get
        End Property

        Public ReadOnly Property BI3TotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3TotVar
            End Get
        End Property

        Public ReadOnly Property BI3CostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3Costo
            End Get
        End Property

        Public ReadOnly Property BI3RivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3RivalTot
            End Get
        End Property

        Public ReadOnly Property BI3RivalLeggeColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3RivalLegge
            End Get
        End Property

        Public ReadOnly Property BI3RivalEconomicaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3RivalEconomica
            End Get
        End Property

        Public ReadOnly Property BI3AmmoTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3AmmoTot
            End Get
        End Property

        Public ReadOnly Property BI3SvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI3SvalTot
            End Get
        End Property

        ''' <summary>
        ''' BI4 repeats the BI1 block, with the same 19 suffixes.
        ''' </summary>
        Public ReadOnly Property BI4Column() As System.Data.DataColumn
            Get
                Return Me.dcBI4
            End Get
        End Property

        Public ReadOnly Property Q_BI4Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_BI4
            End Get
        End Property

        Public ReadOnly Property BI4IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4Incre
            End Get
        End Property

        Public ReadOnly Property BI4RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4Ricla
            End Get
        End Property

        Public ReadOnly Property BI4DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4Decre
            End Get
        End Property

        Public ReadOnly Property BI4RivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4Rival
            End Get
        End Property

        Public ReadOnly Property BI4AmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4Ammo
            End Get
        End Property

        Public ReadOnly Property BI4AmmoContoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4AmmoConto
            End Get
        End Property

        Public ReadOnly Property BI4UtiFndAmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4UtiFndAmmo
            End Get
        End Property

        Public ReadOnly Property BI4UtiFndSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4UtiFndSval
            End Get
        End Property

        Public ReadOnly Property BI4SvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4Sval
            End Get
        End Property

        Public ReadOnly Property BI4AltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4AltreVar
            End Get
        End Property

        Public ReadOnly Property BI4TotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4TotVar
            End Get
        End Property

        Public ReadOnly Property BI4CostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4Costo
            End Get
        End Property

        Public ReadOnly Property BI4RivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4RivalTot
            End Get
        End Property

        Public ReadOnly Property BI4RivalLeggeColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4RivalLegge
            End Get
        End Property

        Public ReadOnly Property BI4RivalEconomicaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4RivalEconomica
            End Get
        End Property

        Public ReadOnly Property BI4AmmoTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4AmmoTot
            End Get
        End Property

        Public ReadOnly Property BI4SvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI4SvalTot
            End Get
        End Property

        ''' <summary>
        ''' BI5 repeats the BI1 block, with the same 19 suffixes.
        ''' </summary>
        Public ReadOnly Property BI5Column() As System.Data.DataColumn
            Get
                Return Me.dcBI5
            End Get
        End Property

        Public ReadOnly Property Q_BI5Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_BI5
            End Get
        End Property

        Public ReadOnly Property BI5IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5Incre
            End Get
        End Property

        Public ReadOnly Property BI5RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5Ricla
            End Get
        End Property

        Public ReadOnly Property BI5DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5Decre
            End Get
        End Property

        Public ReadOnly Property BI5RivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5Rival
            End Get
        End Property

        Public ReadOnly Property BI5AmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5Ammo
            End Get
        End Property

        Public ReadOnly Property BI5AmmoContoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5AmmoConto
            End Get
        End Property

        Public ReadOnly Property BI5UtiFndAmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5UtiFndAmmo
            End Get
        End Property

        Public ReadOnly Property BI5UtiFndSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5UtiFndSval
            End Get
        End Property

        Public ReadOnly Property BI5SvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5Sval
            End Get
        End Property

        Public ReadOnly Property BI5AltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5AltreVar
            End Get
        End Property

        Public ReadOnly Property BI5TotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5TotVar
            End Get
        End Property

        Public ReadOnly Property BI5CostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5Costo
            End Get
        End Property

        Public ReadOnly Property BI5RivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5RivalTot
            End Get
        End Property

        Public ReadOnly Property BI5RivalLeggeColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5RivalLegge
            End Get
        End Property

        Public ReadOnly Property BI5RivalEconomicaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5RivalEconomica
            End Get
        End Property

        Public ReadOnly Property BI5AmmoTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5AmmoTot
            End Get
        End Property

        Public ReadOnly Property BI5SvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI5SvalTot
            End Get
        End Property

        ''' <summary>
        ''' BI6 has the full 19-accessor block here, although bridator triple near the top of the
        ''' table lacks FAmmoBI6. Code that handles both sets for one group must treat them
        ''' separately.
        ''' </summary>
        Public ReadOnly Property BI6Column() As System.Data.DataColumn
            Get
                Return Me.dcBI6
            End Get
        End Property

        Public ReadOnly Property Q_BI6Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_BI6
            End Get
        End Property

        Public ReadOnly Property BI6IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6Incre
            End Get
        End Property

        Public ReadOnly Property BI6RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6Ricla
            End Get
        End Property

        Public ReadOnly Property BI6DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6Decre
            End Get
        End Property

        Public ReadOnly Property BI6RivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6Rival
            End Get
        End Property

        Public ReadOnly Property BI6AmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6Ammo
            End Get
        End Property

        Public ReadOnly Property BI6AmmoContoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6AmmoConto
            End Get
        End Property

        Public ReadOnly Property BI6UtiFndAmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6UtiFndAmmo
            End Get
        End Property

        Public ReadOnly Property BI6UtiFndSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6UtiFndSval
            End Get
        End Property

        Public ReadOnly Property BI6SvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6Sval
            End Get
        End Property

        Public ReadOnly Property BI6AltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6AltreVar
            End Get
        End Property

        Public ReadOnly Property BI6TotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6TotVar
            End Get
        End Property

        Public ReadOnly Property BI6CostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6Costo
            End Get
        End Property

        Public ReadOnly Property BI6RivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6RivalTot
            End Get
        End Property

        Public ReadOnly Property BI6RivalLeggeColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6RivalLegge
            End Get
        End Property

        Public ReadOnly Property BI6RivalEconomicaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6RivalEconomica
            End Get
        End Property

        Public ReadOnly Property BI6AmmoTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6AmmoTot
            End Get
        End Property

        Public ReadOnly Property BI6SvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI6SvalTot
            End Get
        End Property

        ''' <summary>
        ''' BI7 is the last numbered block. Name-built loops over this table's BI groups run n
        ''' from 1 to 7 inclusive; n = 8 finds nothing.
        ''' </summary>
        Public ReadOnly Property BI7Column() As System.Data.DataColumn
            Get
                Return Me.dcBI7
            End Get
        End Property

        Public ReadOnly Property Q_BI7Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_BI7
            End Get
        End Property

        Public ReadOnly Property BI7IncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7Incre
            End Get
        End Property

        Public ReadOnly Property BI7RiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7Ricla
            End Get
        End Property

        Public ReadOnly Property BI7DecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7Decre
            End Get
        End Property

        Public ReadOnly Property BI7RivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7Rival
            End Get
        End Property

        Public ReadOnly Property BI7AmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7Ammo
            End Get
        End Property

        Public ReadOnly Property BI7AmmoContoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7AmmoConto
            End Get
        End Property

        Public ReadOnly Property BI7UtiFndAmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7UtiFndAmmo
            End Get
        End Property

        Public ReadOnly Property BI7UtiFndSvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7UtiFndSval
            End Get
        End Property

        Public ReadOnly Property BI7SvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7Sval
            End Get
        End Property

        Public ReadOnly Property BI7AltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7AltreVar
            End Get
        End Property

        Public ReadOnly Property BI7TotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7TotVar
            End Get
        End Property

        Public ReadOnly Property BI7CostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7Costo
            End Get
        End Property

        Public ReadOnly Property BI7RivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7RivalTot
            End Get
        End Property

        Public ReadOnly Property BI7RivalLeggeColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7RivalLegge
            End Get
        End Property

        Public ReadOnly Property BI7RivalEconomicaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7RivalEconomica
            End Get
        End Property

        Public ReadOnly Property BI7AmmoTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7AmmoTot
            End Get
        End Property

        Public ReadOnly Property BI7SvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI7SvalTot
            End Get
        End Property

        ''' <summary>
        ''' The aggregate BI block has 14 accessors, not 19: BI, Q_BI, Incre, Ricla, Decre,
        ''' Rival, Ammo, Sval, AltreVar, TotVar, Costo, RivalTot, AmmoTot and SvalTot.
        ''' AmmoConto, UtiFndAmmo, UtiFndSval, RivalLegge and RivalEconomica are absent, so a
        ''' loop over the full 19 suffixes fails here.
        ''' </summary>
        Public ReadOnly Property BIColumn() As System.Data.DataColumn
            Get
                Return Me.dcBI
            End Get
        End Property

        ''' <summary>
        ''' Q_BI follows the same prefix rule as Q_BI1 to Q_BI7; the name is "Q_BI" with no
        ''' number.
        ''' </summary>
        Public ReadOnly Property Q_BIColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_BI
            End Get
        End Property

        Public ReadOnly Property BIIncreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIIncre
            End Get
        End Property

        Public ReadOnly Property BIRiclaColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIRicla
            End Get
        End Property

        Public ReadOnly Property BIDecreColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIDecre
            End Get
        End Property

        Public ReadOnly Property BIRivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIRival
            End Get
        End Property

        Public ReadOnly Property BIAmmoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIAmmo
            End Get
        End Property

        ''' <summary>
        ''' Sval directly follows Ammo in this block, because the AmmoConto and UtiFnd accessors
        ''' found at this point in the numbered blocks are missing. Positional offsets taken
        ''' from BI1 do not hold for the aggregate.
        ''' </summary>
        Public ReadOnly Property BISvalColumn() As System.Data.DataColumn
            Get
                Return Me.dcBISval
            End Get
        End Property

        Public ReadOnly Property BIAltreVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIAltreVar
            End Get
        End Property

        Public ReadOnly Property BITotVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcBITotVar
            End Get
        End Property

        Public ReadOnly Property BICostoColumn() As System.Data.DataColumn
            Get
                Return Me.dcBICosto
            End Get
        End Property

        ''' <summary>
        ''' Nothing in this class derives BIRivalTot, BIAmmoTot or BISvalTot from the numbered
        ''' blocks. Any sum over BI1 to BI7 is kept by the writer, unless the column's
        ''' Expression sets it.
        ''' </summary>
        Public ReadOnly Property BIRivalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIRivalTot
            End Get
        End Property

        Public ReadOnly Property BIAmmoTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBIAmmoTot
            End Get
        End Property

        Public ReadOnly Property BISvalTotColumn() As System.Data.DataColumn
            Get
                Return Me.dcBISvalTot
            End Get
        End Property

        Public ReadOnly Property IncludiRivalColumn() As System.Data.DataColumn
            Get
                Return Me.dcIncludiRival
            End Get
        End Property

        ''' <summary>
        ''' Only BI1 and BI2 have Dett accessors in this list, each a run of nine. These names
        ''' put the group in the middle, as in ValIniBI1Dett, rather than at the front as in the
        ''' blocks above.
        ''' </summary>
        Public ReadOnly Property ValIniBI1DettColumn() As System.Data.DataColumn
            Get
                Return Me.dcValIniBI1Dett
            End Get
        End Property

        ''' <summary>
        ''' The second accessor differs between the two Dett runs: CalcValIniBI1D here,
        ''' FlagValIniBI2D for BI2. Both also end in D, not Dett. A loop building "ValIni" &amp;
        ''' group &amp; "Dett"-style names cannot reach either one.
        ''' </summary>
        Public ReadOnly Property CalcValIniBI1DColumn() As System.Data.DataColumn
            Get
                Return Me.dcCalcValIniBI1D
            End Get
        End Property

        Public ReadOnly Property IncreBI1DettColumn() As System.Data.DataColumn
            Get
                Return Me.dcIncreBI1Dett
            End Get
        End Property

        Public ReadOnly Property DecreBI1DettColumn() As System.Data.DataColumn
            Get
                Return Me.dcDecreBI1Dett
            End Get
        End Property

        Public ReadOnly Property AmmoBI1DettColumn() As System.Data.DataColumn
            Get
                Return Me.dcAmmoBI1Dett
            End Get
        End Property

        ''' <summary>
        ''' ArroBI1Dett sits between AmmoBI1Dett and ValFinBI1Dett in both Dett runs. Keep that
        ''' position if new detail columns are added, because paired code reads the two runs
        ''' side by side.
        ''' </summary>
        Public ReadOnly Property ArroBI1DettColumn() As System.Data.DataColumn
            Get
                Return Me.dcArroBI1Dett
            End Get
        End Property

        Public ReadOnly Property ValFinBI1DettColumn() As System.Data.DataColumn
            Get
                Return Me.dcValFinBI1Dett
            End Get
        End Property

        ''' <summary>
        ''' Q_ValFin is the only Q_-prefixed member of each Dett run. Like the other Q_ names,
        ''' it needs the prefix added in front, not a suffix after the group.
        ''' </summary>
        Public ReadOnly Property Q_ValFinBI1DettColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_ValFinBI1Dett
            End Get
        End Property

        ''' <summary>
        ''' IncludiBI1Dett closes the BI1 run, and IncludiBI2Dett closes the BI2 run in the same
        ''' ninth position.
        ''' </summary>
        Public ReadOnly Property IncludiBI1DettColumn() As System.Data.DataColumn
            Get
                Return Me.dcIncludiBI1Dett
            End Get
        End Property

        Public ReadOnly Property ValIniBI2DettColumn() As System.Data.DataColumn
            Get
                Return Me.dcValIniBI2Dett
            End Get
        End Property

        ''' <summary>
        ''' This is the BI2 counterpart of CalcValIniBI1D, but it is named with Flag instead of
        ''' Calc. Match the two by position in the run, not by name.
        ''' </summary>
        Public ReadOnly Property FlagValIniBI2DColumn() As System.Data.DataColumn
            Get
                Return Me.dcFlagValIniBI2D
            End Get
        End Property

        Public ReadOnly Property IncreBI2DettColumn() As System.Data.DataColumn
            Get
                Return Me.dcIncreBI2Dett
            End Get
        End Property

        Public ReadOnly Property DecreBI2DettColumn() As System.Data.DataColumn
            Get
                Return Me.dcDecreBI2Dett
            End Get
        End Property

        Public ReadOnly Property AmmoBI2DettColumn() As System.Data.DataColumn
            Get
                Return Me.dcAmmoBI2Dett
            End Get
        End Property

        Public ReadOnly Property ArroBI2DettColumn() As System.Data.DataColumn
            Get
                Return Me.dcArroBI2Dett
            End Get
        End Property

        Public ReadOnly Property ValFinBI2DettColumn() As System.Data.DataColumn
            Get
                Return Me.dcValFinBI2Dett
            End Get
        End Property

        Public ReadOnly Property Q_ValFinBI2DettColumn() As System.Data.DataColumn
            Get
                Return Me.dcQ_ValFinBI2Dett
            End Get
        End Property

        Public ReadOnly Property IncludiBI2DettColumn() As System.Data.DataColumn
            Get
                Return Me.dcIncludiBI2Dett
            End Get
        End Property

        ''' <summary>
        ''' CommentoBI and CommentoImmoImm are two distinct columns, and writing one leaves the
        ''' other untouched.
        ''' </summary>
        Public ReadOnly Property CommentoBIColumn() As System.Data.DataColumn
            Get
                Return Me.dcCommentoBI
            End Get
        End Property

        Public ReadOnly Property CommentoImmoImmColumn() As System.Data.DataColumn
            Get
                Return Me.dcCommentoImmoImm
            End Get
        End Property

        Public ReadOnly Property IntroImmoMatColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntroImmoMat
            End Get
        End Property

        Public ReadOnly Property IntroBIIColumn() As System.Data.DataColumn
            Get
                Return Me.dcIntroBII
            End Get
        End Property

        ''' <summary>
        ''' BII1 opens like a numbered BI block, with the bare column followed by bridator Q_
        ''' prefixed one. No further BII1 accessors follow in this list, so the 19-suffix
        ''' pattern of the BI blocks does not extend to the BII names.
        ''' </summary>
        Public ReadOnly Property BII1Column() As System.Data.DataColumn
            Get
                Return Me.dcBII1
            End Get
        End Property

        Public ReadOnly Property Q_BII1Column() As System.Data.DataColumn
            Get
                Return Me.dcQ_BII1
            End Get
        End Property

    End Class

End Class
