Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_005DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed table: every row it creates is a _BIL_005Row (see NewRowFromBuilder), so the casts
        ''' in Item, New_BIL_005Row and FindByKey hold. The column accessors return the DataColumn
        ''' held by this instance, for use with row indexers, Select or Find; indexing a row with a
        ''' column from another table throws.
        ''' </summary>
        Public ReadOnly Property EscludiBIIIGeoColumn() As DataColumn
            Get
                Return Me.dcEscludiBIIIGeo
            End Get
        End Property

        Public ReadOnly Property EscludiBIIIRetroColumn() As DataColumn
            Get
                Return Me.dcEscludiBIIIRetro
            End Get
        End Property

        Public ReadOnly Property EscludiCIIGeoColumn() As DataColumn
            Get
                Return Me.dcEscludiCIIGeo
            End Get
        End Property

        Public ReadOnly Property EscludiCIIRetroColumn() As DataColumn
            Get
                Return Me.dcEscludiCIIRetro
            End Get
        End Property

        Public ReadOnly Property EscludiRateiColumn() As DataColumn
            Get
                Return Me.dcEscludiRatei
            End Get
        End Property

        Public ReadOnly Property EscludiBIIIOltre5Column() As DataColumn
            Get
                Return Me.dcEscludiBIIIOltre5
            End Get
        End Property

        Public ReadOnly Property EscludiCIIOltre5Column() As DataColumn
            Get
                Return Me.dcEscludiCIIOltre5
            End Get
        End Property

        Public ReadOnly Property BloccaBColumn() As DataColumn
            Get
                Return Me.dcBloccaB
            End Get
        End Property

        Public ReadOnly Property BloccaBIColumn() As DataColumn
            Get
                Return Me.dcBloccaBI
            End Get
        End Property

        Public ReadOnly Property BloccaBIIColumn() As DataColumn
            Get
                Return Me.dcBloccaBII
            End Get
        End Property

        Public ReadOnly Property BloccaBIII134Column() As DataColumn
            Get
                Return Me.dcBloccaBIII134
            End Get
        End Property

        Public ReadOnly Property BloccaBIII2Column() As DataColumn
            Get
                Return Me.dcBloccaBIII2
            End Get
        End Property

        Public ReadOnly Property BloccaCIIColumn() As DataColumn
            Get
                Return Me.dcBloccaCII
            End Get
        End Property

        Public ReadOnly Property BloccaDColumn() As DataColumn
            Get
                Return Me.dcBloccaD
            End Get
        End Property

        Public ReadOnly Property BloccaOneriFinColumn() As DataColumn
            Get
                Return Me.dcBloccaOneriFin
            End Get
        End Property

        Public ReadOnly Property ImmobVenditaColumn() As DataColumn
            Get
                Return Me.dcImmobVendita
            End Get
        End Property

        Public ReadOnly Property ImmobVenditaVarColumn() As DataColumn
            Get
                Return Me.dcImmobVenditaVar
            End Get
        End Property

        Public ReadOnly Property IntroImmobVenditaColumn() As DataColumn
            Get
                Return Me.dcIntroImmobVendita
            End Get
        End Property

        Public ReadOnly Property CommImmobVenditaColumn() As DataColumn
            Get
                Return Me.dcCommImmobVendita
            End Get
        End Property

        Public ReadOnly Property DettCIII7_MemoColumn() As DataColumn
            Get
                Return Me.dcDettCIII7_Memo
            End Get
        End Property

        Public ReadOnly Property BloccaLocFinColumn() As DataColumn
            Get
                Return Me.dcBloccaLocFin
            End Get
        End Property

        Public ReadOnly Property BloccaValImmColumn() As DataColumn
            Get
                Return Me.dcBloccaValImm
            End Get
        End Property

        Public ReadOnly Property BloccaPartContr_IColumn() As DataColumn
            Get
                Return Me.dcBloccaPartContr_I
            End Get
        End Property

        Public ReadOnly Property BloccaPartColl_IColumn() As DataColumn
            Get
                Return Me.dcBloccaPartColl_I
            End Get
        End Property

        Public ReadOnly Property BloccaPartContr_CColumn() As DataColumn
            Get
                Return Me.dcBloccaPartContr_C
            End Get
        End Property

        Public ReadOnly Property BloccaPartColl_CColumn() As DataColumn
            Get
                Return Me.dcBloccaPartColl_C
            End Get
        End Property

        Public ReadOnly Property Q_BI_AbbColumn() As DataColumn
            Get
                Return Me.dcQ_BI_Abb
            End Get
        End Property

        Public ReadOnly Property Q_BII_AbbColumn() As DataColumn
            Get
                Return Me.dcQ_BII_Abb
            End Get
        End Property

        Public ReadOnly Property Q_BIII_AbbColumn() As DataColumn
            Get
                Return Me.dcQ_BIII_Abb
            End Get
        End Property

        Public ReadOnly Property BITotAmmoContoColumn() As DataColumn
            Get
                Return Me.dcBITotAmmoConto
            End Get
        End Property

        Public ReadOnly Property BITotUtiFndAmmoColumn() As DataColumn
            Get
                Return Me.dcBITotUtiFndAmmo
            End Get
        End Property

        Public ReadOnly Property BIITotUtiFndAmmoColumn() As DataColumn
            Get
                Return Me.dcBIITotUtiFndAmmo
            End Get
        End Property

        Public ReadOnly Property BITotUtiFndSvalColumn() As DataColumn
            Get
                Return Me.dcBITotUtiFndSval
            End Get
        End Property

        Public ReadOnly Property BIITotUtiFndSvalColumn() As DataColumn
            Get
                Return Me.dcBIITotUtiFndSval
            End Get
        End Property

        Public ReadOnly Property B_Ammo_Abbr_FlagColumn() As DataColumn
            Get
                Return Me.dcB_Ammo_Abbr_Flag
            End Get
        End Property

        Public ReadOnly Property B_Sval_Abbr_FlagColumn() As DataColumn
            Get
                Return Me.dcB_Sval_Abbr_Flag
            End Get
        End Property

        Public ReadOnly Property BI_Ammo_Ord_FlagColumn() As DataColumn
            Get
                Return Me.dcBI_Ammo_Ord_Flag
            End Get
        End Property

        Public ReadOnly Property BI_Sval_Ord_FlagColumn() As DataColumn
            Get
                Return Me.dcBI_Sval_Ord_Flag
            End Get
        End Property

        Public ReadOnly Property BII_Ammo_Ord_FlagColumn() As DataColumn
            Get
                Return Me.dcBII_Ammo_Ord_Flag
            End Get
        End Property

        Public ReadOnly Property BII_Sval_Ord_FlagColumn() As DataColumn
            Get
                Return Me.dcBII_Sval_Ord_Flag
            End Get
        End Property

        Public ReadOnly Property BI1AltreVarTotColumn() As DataColumn
            Get
                Return Me.dcBI1AltreVarTot
            End Get
        End Property

        Public ReadOnly Property BI2AltreVarTotColumn() As DataColumn
            Get
                Return Me.dcBI2AltreVarTot
            End Get
        End Property

        Public ReadOnly Property BI3AltreVarTotColumn() As DataColumn
            Get
                Return Me.dcBI3AltreVarTot
            End Get
        End Property

        Public ReadOnly Property BI4AltreVarTotColumn() As DataColumn
            Get
                Return Me.dcBI4AltreVarTot
            End Get
        End Property

        Public ReadOnly Property BI5AltreVarTotColumn() As DataColumn
            Get
                Return Me.dcBI5AltreVarTot
            End Get
        End Property

        Public ReadOnly Property BI6AltreVarTotColumn() As DataColumn
            Get
                Return Me.dcBI6AltreVarTot
            End Get
        End Property

        Public ReadOnly Property BI7AltreVarTotColumn() As DataColumn
            Get
                Return Me.dcBI7AltreVarTot
            End Get
        End Property

        Public ReadOnly Property BIAltreVarTotColumn() As DataColumn
            Get
                Return Me.dcBIAltreVarTot
            End Get
        End Property

        Public ReadOnly Property BIAltreVarTot_FlagColumn() As DataColumn
            Get
                Return Me.dcBIAltreVarTot_Flag
            End Get
        End Property

        Public ReadOnly Property BII1AltreVarTotColumn() As DataColumn
            Get
                Return Me.dcBII1AltreVarTot
            End Get
        End Property

        Public ReadOnly Property BII2AltreVarTotColumn() As DataColumn
            Get
                Return Me.dcBII2AltreVarTot
            End Get
        End Property

        Public ReadOnly Property BII3AltreVarTotColumn() As DataColumn
            Get
                Return Me.dcBII3AltreVarTot
            End Get
        End Property

        Public ReadOnly Property BII4AltreVarTotColumn() As DataColumn
            Get
                Return Me.dcBII4AltreVarTot
            End Get
        End Property

        Public ReadOnly Property BII5AltreVarTotColumn() As DataColumn
            Get
                Return Me.dcBII5AltreVarTot
            End Get
        End Property

        Public ReadOnly Property BIIAltreVarTotColumn() As DataColumn
            Get
                Return Me.dcBIIAltreVarTot
            End Get
        End Property

        Public ReadOnly Property BIIAltreVarTot_FlagColumn() As DataColumn
            Get
                Return Me.dcBIIAltreVarTot_Flag
            End Get
        End Property

        Public ReadOnly Property BAltreVarTot_FlagColumn() As DataColumn
            Get
                Return Me.dcBAltreVarTot_Flag
            End Get
        End Property

        Public ReadOnly Property CIIEntro_FlagColumn() As DataColumn
            Get
                Return Me.dcCIIEntro_Flag
            End Get
        End Property

        Public ReadOnly Property CIIEntroA_FlagColumn() As DataColumn
            Get
                Return Me.dcCIIEntroA_Flag
            End Get
        End Property

        Public ReadOnly Property CIIOltre_FlagColumn() As DataColumn
            Get
                Return Me.dcCIIOltre_Flag
            End Get
        End Property

        Public ReadOnly Property CIIOltreA_FlagColumn() As DataColumn
            Get
                Return Me.dcCIIOltreA_Flag
            End Get
        End Property

        Public ReadOnly Property PrincRedaColumn() As DataColumn
            Get
                Return Me.dcPrincReda
            End Get
        End Property

        Public ReadOnly Property CasiEccColumn() As DataColumn
            Get
                Return Me.dcCasiEcc
            End Get
        End Property

        Public ReadOnly Property CambioPrincipiColumn() As DataColumn
            Get
                Return Me.dcCambioPrincipi
            End Get
        End Property

        Public ReadOnly Property CorrezioneErroriColumn() As DataColumn
            Get
                Return Me.dcCorrezioneErrori
            End Get
        End Property

        Public ReadOnly Property ProbComparaColumn() As DataColumn
            Get
                Return Me.dcProbCompara
            End Get
        End Property

        Public ReadOnly Property CriValApplicatiColumn() As DataColumn
            Get
                Return Me.dcCriValApplicati
            End Get
        End Property

        Public ReadOnly Property AltreInfoColumn() As DataColumn
            Get
                Return Me.dcAltreInfo
            End Get
        End Property

        Public ReadOnly Property IncludiOpLocColumn() As DataColumn
            Get
                Return Me.dcIncludiOpLoc
            End Get
        End Property

        Public ReadOnly Property CII_FlagColumn() As DataColumn
            Get
                Return Me.dcCII_Flag
            End Get
        End Property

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

        Public ReadOnly Property EditCampiBColumn() As DataColumn
            Get
                Return Me.dcEditCampiB
            End Get
        End Property

        Public ReadOnly Property EditCampiBIColumn() As DataColumn
            Get
                Return Me.dcEditCampiBI
            End Get
        End Property

        Public ReadOnly Property EditCampiBIIColumn() As DataColumn
            Get
                Return Me.dcEditCampiBII
            End Get
        End Property

        Public ReadOnly Property EditCampiBIII134Column() As DataColumn
            Get
                Return Me.dcEditCampiBIII134
            End Get
        End Property

        Public ReadOnly Property EditCampiOneriFinColumn() As DataColumn
            Get
                Return Me.dcEditCampiOneriFin
            End Get
        End Property

        Public ReadOnly Property EditCampiBIII2Column() As DataColumn
            Get
                Return Me.dcEditCampiBIII2
            End Get
        End Property

        Public ReadOnly Property EditCampiCIIColumn() As DataColumn
            Get
                Return Me.dcEditCampiCII
            End Get
        End Property

        Public ReadOnly Property ProvenienzaBColumn() As DataColumn
            Get
                Return Me.dcProvenienzaB
            End Get
        End Property

        Public ReadOnly Property ProvenienzaBIColumn() As DataColumn
            Get
                Return Me.dcProvenienzaBI
            End Get
        End Property

        Public ReadOnly Property ProvenienzaBIIColumn() As DataColumn
            Get
                Return Me.dcProvenienzaBII
            End Get
        End Property

        Public ReadOnly Property ProvenienzaBIII134Column() As DataColumn
            Get
                Return Me.dcProvenienzaBIII134
            End Get
        End Property

        Public ReadOnly Property ProvenienzaOneriFinColumn() As DataColumn
            Get
                Return Me.dcProvenienzaOneriFin
            End Get
        End Property

        Public ReadOnly Property ProvenienzaBIII2Column() As DataColumn
            Get
                Return Me.dcProvenienzaBIII2
            End Get
        End Property

        Public ReadOnly Property ProvenienzaCIIColumn() As DataColumn
            Get
                Return Me.dcProvenienzaCII
            End Get
        End Property

        Public ReadOnly Property Blocca136Column() As DataColumn
            Get
                Return Me.dcBlocca136
            End Get
        End Property

        Public ReadOnly Property Blocca146Column() As DataColumn
            Get
                Return Me.dcBlocca146
            End Get
        End Property

        Public ReadOnly Property Blocca138Column() As DataColumn
            Get
                Return Me.dcBlocca138
            End Get
        End Property

        Public ReadOnly Property Blocca142Column() As DataColumn
            Get
                Return Me.dcBlocca142
            End Get
        End Property

        Public ReadOnly Property Blocca140Column() As DataColumn
            Get
                Return Me.dcBlocca140
            End Get
        End Property

        Public ReadOnly Property Blocca141Column() As DataColumn
            Get
                Return Me.dcBlocca141
            End Get
        End Property

        Public ReadOnly Property Blocca147Column() As DataColumn
            Get
                Return Me.dcBlocca147
            End Get
        End Property

        Public ReadOnly Property Blocca139Column() As DataColumn
            Get
                Return Me.dcBlocca139
            End Get
        End Property

        Public ReadOnly Property Blocca144Column() As DataColumn
            Get
                Return Me.dcBlocca144
            End Get
        End Property

        Public ReadOnly Property Blocca137Column() As DataColumn
            Get
                Return Me.dcBlocca137
            End Get
        End Property

        Public ReadOnly Property Blocca135Column() As DataColumn
            Get
                Return Me.dcBlocca135
            End Get
        End Property

        Public ReadOnly Property Blocca126Column() As DataColumn
            Get
                Return Me.dcBlocca126
            End Get
        End Property

        Public ReadOnly Property Blocca127Column() As DataColumn
            Get
                Return Me.dcBlocca127
            End Get
        End Property

        Public ReadOnly Property Blocca130Column() As DataColumn
            Get
                Return Me.dcBlocca130
            End Get
        End Property

        Public ReadOnly Property Blocca131Column() As DataColumn
            Get
                Return Me.dcBlocca131
            End Get
        End Property

        Public ReadOnly Property BloccaN86Column() As DataColumn
            Get
                Return Me.dcBloccaN86
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in Rows, including rows marked Deleted, because those stay in the
        ''' collection until AcceptChanges. The count can therefore exceed the number of live
        ''' entries.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Out-of-range indexes throw IndexOutOfRangeException. The row returned may be in the
        ''' Deleted state, and reading bridator fields then throws DeletedRowInaccessibleException.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _BIL_005Row
            Get
                Return CType(Me.Rows(index), _BIL_005Row)
            End Get
        End Property

        ''' <summary>
        ''' The base Clone copies the schema without the data, building a new instance of this type;
        ''' that is what lets the cast succeed.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim newTable As _BIL_005DataTable
            newTable = CType(MyBase.Clone(), _BIL_005DataTable)
            ' InitVars runs on the copy, not on this table. The copy's own column fields are what
            ' bridator accessors return, and it needs them bound once bridator columns exist.
            newTable.InitVars()
            Return newTable
        End Function

        ''' <summary>
        ''' The new row has the table's schema and default values but is Detached. It does not show
        ''' up in Rows or Count until it is passed to Add_BIL_005Row.
        ''' </summary>
        Public Function New_BIL_005Row() As _BIL_005Row
            Return CType(Me.NewRow(), _BIL_005Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out at once without leaving it in the Deleted state. Change
        ''' tracking keeps no record of it, and the row becomes Detached. Passing a row that is not
        ''' in this table throws.
        ''' </summary>
        Public Sub Remove_BIL_005Row(ByVal row As _BIL_005Row)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Throws if the row already belongs to this or another table. A row whose key duplicates
        ''' an existing row raises ConstraintException when a primary key is defined.
        ''' </summary>
        Public Sub Add_BIL_005Row(ByVal row As _BIL_005Row)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Yields the rows as plain Object, so callers must cast each one to _BIL_005Row. Deleted
        ''' rows are included. Adding or removing rows while enumerating invalidates the enumerator.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The table calls this for every row it creates, whether through NewRow, a fill or a
        ''' merge. That is why every row in this table is a _BIL_005Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _BIL_005Row(builder)
        End Function

        ''' <summary>
        ''' DataTable uses this type when it builds row arrays, for example in Select, so the arrays
        ''' it returns hold _BIL_005Row.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_BIL_005Row)
        End Function

        ''' <summary>
        ''' Rows.Find matches the values against the table's PrimaryKey columns in their declared
        ''' order. The arguments must follow that order: ChiavePadre, ChiaveCustom, Sys_NumArc. The
        ''' call throws MissingPrimaryKeyException when no primary key is set. It throws
        ''' ArgumentException when the key does not have exactly three columns. When no row matches,
        ''' Find returns Nothing, and the cast passes that through unchanged.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _BIL_005Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _BIL_005Row)
        End Function

    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _BIL_005Row
        Inherits DataRowBase

        ''' <summary>
        ''' Friend: rows are created only through the table (NewRowFromBuilder), never by callers
        ''' directly.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' This must follow MyBase.New, because the base constructor is what attaches the row
            ' to the builder's table. A builder from a table of any other type would make this
            ' cast throw InvalidCastException.
            Me.dtBIL_005 = CType(Me.Table, _BIL_005DataTable)
        End Sub

        ''' <summary>
        ''' In every property here, Me(column) is evaluated before GetFieldString or SetField is
        ''' called. For that reason the setter reads the current value too, and on a Deleted row
        ''' both the getter and the setter throw DeletedRowInaccessibleException.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.FLAGColumn), Me.dtBIL_005.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtBIL_005.FLAGColumn), Value, Me.dtBIL_005.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DataVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.DataVarColumn), Me.dtBIL_005.DataVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtBIL_005.DataVarColumn), Value, Me.dtBIL_005.DataVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.OraVarColumn), Me.dtBIL_005.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtBIL_005.OraVarColumn), Value, Me.dtBIL_005.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.FlagEditColumn), Me.dtBIL_005.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtBIL_005.FlagEditColumn), Value, Me.dtBIL_005.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Together with ChiaveCustom and Sys_NumArc, this is the lookup key that FindByKey uses.
        ''' After a change, the row is found only under the new values.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.ChiavePadreColumn), Me.dtBIL_005.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtBIL_005.ChiavePadreColumn), Value, Me.dtBIL_005.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Second part of the FindByKey lookup key. Assigning a value that matches another row's
        ''' full key raises ConstraintException when these columns form the primary key.
        ''' </summary>
        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_005.ChiaveCustomColumn), Me.dtBIL_005.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtBIL_005.ChiaveCustomColumn), Value, Me.dtBIL_005.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The parameterless form always passes False as bolNegative, and it is the only form that
        ''' can write the column. The same pattern is repeated for each cost, depreciation and
        ''' write-down amount below.
        ''' </summary>
        Public Property CostoBI1() As Long
            Get
                ' The trailing False is the bolNegative argument. The overload that takes a
                ' parameter reads the same column but forwards the caller's flag.
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.CostoBI1Column), Me.dtBIL_005.CostoBI1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dtBIL_005.CostoBI1Column), Value, Me.dtBIL_005.CostoBI1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A read-only overload over the same column as CostoBI1(). It differs only in letting the
        ''' caller choose the bolNegative argument passed to GetFieldlong. Calling it with False
        ''' gives the same result as the parameterless form.
        ''' </summary>
        Public ReadOnly Property CostoBI1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.CostoBI1Column), Me.dtBIL_005.CostoBI1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Follows the CostoBI1 pattern: the parameterless form reads and writes the column with
        ''' bolNegative set to False.
        ''' </summary>
        Public Property FAmmoBI1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.FAmmoBI1Column), Me.dtBIL_005.FAmmoBI1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dtBIL_005.FAmmoBI1Column), Value, Me.dtBIL_005.FAmmoBI1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The same column as FAmmoBI1(), read with the caller's bolNegative flag. It has no
        ''' setter.
        ''' </summary>
        Public ReadOnly Property FAmmoBI1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.FAmmoBI1Column), Me.dtBIL_005.FAmmoBI1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Follows the CostoBI1 pattern for this column.
        ''' </summary>
        Public Property FSvalBI1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.FSvalBI1Column), Me.dtBIL_005.FSvalBI1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dtBIL_005.FSvalBI1Column), Value, Me.dtBIL_005.FSvalBI1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The same column as FSvalBI1(), read with the caller's bolNegative flag. It has no
        ''' setter.
        ''' </summary>
        Public ReadOnly Property FSvalBI1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.FSvalBI1Column), Me.dtBIL_005.FSvalBI1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostoBI2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.CostoBI2Column), Me.dtBIL_005.CostoBI2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dtBIL_005.CostoBI2Column), Value, Me.dtBIL_005.CostoBI2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostoBI2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.CostoBI2Column), Me.dtBIL_005.CostoBI2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FAmmoBI2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.FAmmoBI2Column), Me.dtBIL_005.FAmmoBI2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dtBIL_005.FAmmoBI2Column), Value, Me.dtBIL_005.FAmmoBI2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FAmmoBI2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.FAmmoBI2Column), Me.dtBIL_005.FAmmoBI2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FSvalBI2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.FSvalBI2Column), Me.dtBIL_005.FSvalBI2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dtBIL_005.FSvalBI2Column), Value, Me.dtBIL_005.FSvalBI2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FSvalBI2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.FSvalBI2Column), Me.dtBIL_005.FSvalBI2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostoBI3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.CostoBI3Column), Me.dtBIL_005.CostoBI3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dtBIL_005.CostoBI3Column), Value, Me.dtBIL_005.CostoBI3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostoBI3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.CostoBI3Column), Me.dtBIL_005.CostoBI3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FAmmoBI3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.FAmmoBI3Column), Me.dtBIL_005.FAmmoBI3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(Me(Me.dtBIL_005.FAmmoBI3Column), Value, Me.dtBIL_005.FAmmoBI3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FAmmoBI3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_005.FAmmoBI3Column), Me.dtBIL_005.FAmmoBI3Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
