' Defines a typed DataSet that holds one table, "750_253", made of typed column definitions, a
' five-column primary key and typed row accessors. A new instance builds the table through
' InitClass. A deserialized instance instead rebuilds it from an XML schema string, merges that
' schema in, and then rebinds the cached column fields through InitVars. Row objects reach their
' columns through the table's column properties, so those fields must be bound before any row
' property is read. Clone and deserialization both depend on InitVars running after the columns
' exist.
Imports Bridator.Framework.Base.Serv_DefBase

<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_253
    Inherits DataSetBase

    ''' <summary>
    ''' Cached typed reference to the single table. InitClass sets it and InitVars refreshes it. The
    ''' _750_253 property returns this field, not a fresh lookup in Tables.
    ''' </summary>
    Private dt750_253 As _750_253DataTable


    ''' <summary>
    ''' Builds an empty set with the one typed table, bridator columns and bridator key constraint already in
    ''' place.
    ''' </summary>
    Public Sub New()
        MyBase.New

        ' Creates and registers the typed table with its columns and key, so a set built this way
        ' needs no InitVars call.
        InitClass()
    End Sub

    'Costruttore usato in remoting
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' GetValue throws SerializationException when the entry is absent, so the Nothing check
        ' below only handles an entry that is present but holds no value.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Not (strSchema Is Nothing) Then
            Dim ds As New DataSet
            ' The schema is read into a scratch DataSet first, so the typed table can be created
            ' from its name before anything is merged into this instance.
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If Not (ds.Tables("750_253") Is Nothing) Then
                ' This typed table is created without columns, because the DataTable constructor
                ' skips InitClass. Bridator columns arrive through the Merge below.
                Me.Tables.Add(New _750_253DataTable(ds.Tables("750_253")))
            End If
            Me.DataSetName = ds.DataSetName
            ' EnforceConstraints is copied before the merge, so merged content is checked under
            ' the sender's setting rather than the default.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' preserveChanges False with MissingSchemaAction.Add adds to this set every column and
            ' table the schema has that this set lacks. This is how the column-less typed table
            ' gets its columns.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Must follow the merge, because the column fields can only be bound by name once the
            ' merged columns exist.
            Me.InitVars()
        Else
            ' With no schema to read, the table is built from code exactly as in the public
            ' constructor.
            Me.InitClass()
        End If
        ' Loads the serialized data into the tables built above, so it has to come after the
        ' schema steps.
        Me.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Rebinds the cached table field by name. If Tables has no "750_253" entry, the field becomes
    ''' Nothing and the table's own InitVars is skipped, leaving _750_253 returning Nothing.
    ''' </summary>
    Friend Sub InitVars()
        dt750_253 = CType(Me.Tables("750_253"), _750_253DataTable)
        If Not (dt750_253 Is Nothing) Then
            dt750_253.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Sets the set's name and constraint checking, then adds a fully built typed table.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_253"
        ' With enforcement on, key and null rules are checked as each row is added, not deferred.
        Me.EnforceConstraints = True

        dt750_253 = New _750_253DataTable
        Me.Tables.Add(dt750_253)
    End Sub

    ''' <summary>
    ''' Returning False keeps the Tables collection out of property-based persistence. The
    ''' deserializing constructor rebuilds tables from the XmlSchema entry instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same as ShouldSerializeTables, for Relations. This set defines no relations.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Linear scan over Tables that returns the first table whose runtime type is exactly ObjType.
    ''' A subclass or base type of ObjType does not match, and the method returns Nothing when
    ''' nothing matches.
    ''' </summary>
    Public Function GetTabellaByType(ObjType As System.Type) As DataTableBase
        For Each dtCurr As DataTable In Me.Tables
            If Equals(dtCurr.GetType, ObjType) Then
                ' The cast throws InvalidCastException if ObjType names a DataTable type that does
                ' not derive from DataTableBase.
                Return CType(dtCurr, DataTableBase)
            End If
        Next
        ' Reached on an empty Tables collection as well as on no match.
        Return Nothing
    End Function


    ''' <summary>
    ''' Returns the cached field. After a merge or deserialization it is only correct once InitVars
    ''' has run.
    ''' </summary>
    Public ReadOnly Property _750_253() As _750_253DataTable
        Get
            Return dt750_253
        End Get
    End Property


    ''' <summary>
    ''' The base clone builds a fresh instance with bridator own table copies. InitVars must repoint
    ''' dt750_253 at the clone's table, not the source's.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_253 = CType(MyBase.Clone, ds750_253)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Typed table for "750_253". It keeps one DataColumn field per column, so row properties avoid
    ''' name lookups. Rows are created as _750_253Row through the factory overrides below.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_253DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column fields are set by InitClass when built from code, or by InitVars when the columns
        ''' came from elsewhere. Until then they are Nothing.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcChiaveMov As DataColumn
        Private dcCalcolo As DataColumn
        Private dcQ38CodFis As DataColumn
        Private dcQ38DivC2 As DataColumn
        Private dcQ38AliC3 As DataColumn
        Private dcQ38ImpC4 As DataColumn
        Private dcQ38DivC5 As DataColumn
        Private dcQ38AliC6 As DataColumn
        Private dcQ38ImpC7 As DataColumn
        Private dcQ38AliC8 As DataColumn
        Private dcQ38ImpC9 As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Full construction path: columns and key first, then the DataTableBase settings. The same
        ''' settings are repeated in the schema-based constructor.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_253")
            Me.InitClass()
            ' These values go to DataTableBase properties. Both constructors assign identical
            ' values, so a table rebuilt from a schema carries the same settings as one built from
            ' code.
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Takes only the name from the given table and copies no columns, constraints or rows from
        ''' it.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Looks columns up by name. A column missing from the table leaves bridator field Nothing, and
        ''' the matching row property then fails when used.
        ''' </summary>
        Friend Sub InitVars()
            ' Needed on every path that creates columns without InitClass, namely deserialization
            ' and cloning. If a column is missing, only that field becomes Nothing and the rest
            ' still bind.
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcChiaveMov = MyBase.Columns("ChiaveMov")
            Me.dcCalcolo = MyBase.Columns("Calcolo")
            Me.dcQ38CodFis = MyBase.Columns("Q38CodFis")
            Me.dcQ38DivC2 = MyBase.Columns("Q38DivC2")
            Me.dcQ38AliC3 = MyBase.Columns("Q38AliC3")
            Me.dcQ38ImpC4 = MyBase.Columns("Q38ImpC4")
            Me.dcQ38DivC5 = MyBase.Columns("Q38DivC5")
            Me.dcQ38AliC6 = MyBase.Columns("Q38AliC6")
            Me.dcQ38ImpC7 = MyBase.Columns("Q38ImpC7")
            Me.dcQ38AliC8 = MyBase.Columns("Q38AliC8")
            Me.dcQ38ImpC9 = MyBase.Columns("Q38ImpC9")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

        ''' <summary>
        ''' Builds all twenty-one columns in a fixed order and then adds the key constraint. The
        ''' column order is the one seen by index-based access and by schema output.
        ''' </summary>
        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Assigning a string longer than MaxLength throws ArgumentException. For example, a
            ' FLAG value of two characters is rejected because the limit is 1.
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            ' Only ChiavePadreDic, ChiavePadreCustom, ChiaveCustom and ChiaveMov carry the PK
            ' extended property. The key constraint below also includes Sys_NumArc.
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadreDic)
            Me.dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadreCustom)
            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            Me.dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveMov.MaxLength = 4
            Me.dcChiaveMov.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiaveMov)
            ' Stored as Int16, so values outside -32768 to 32767 cannot be held in this column.
            Me.dcCalcolo = New DataColumn("Calcolo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalcolo)
            Me.dcQ38CodFis = New DataColumn("Q38CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcQ38CodFis.MaxLength = 11
            MyBase.Columns.Add(Me.dcQ38CodFis)
            ' The Div and Imp columns are Int64 with no length limit. The Ali columns in between
            ' are Decimal.
            Me.dcQ38DivC2 = New DataColumn("Q38DivC2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQ38DivC2)
            Me.dcQ38AliC3 = New DataColumn("Q38AliC3", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQ38AliC3)
            Me.dcQ38ImpC4 = New DataColumn("Q38ImpC4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQ38ImpC4)
            Me.dcQ38DivC5 = New DataColumn("Q38DivC5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQ38DivC5)
            Me.dcQ38AliC6 = New DataColumn("Q38AliC6", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQ38AliC6)
            Me.dcQ38ImpC7 = New DataColumn("Q38ImpC7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQ38ImpC7)
            Me.dcQ38AliC8 = New DataColumn("Q38AliC8", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQ38AliC8)
            Me.dcQ38ImpC9 = New DataColumn("Q38ImpC9", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcQ38ImpC9)
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' The column cannot hold DBNull, and NewRow fills it automatically. With seed 1 and
            ' step 1, the first new row gets 1, the next 2, and so on.
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' No default and no auto-increment. A row whose Sys_NumDic is still DBNull makes Add
            ' throw NoNullAllowedException.
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)
            ' True makes this the primary key. All five columns become non-null, so each must be
            ' filled before the row is added. A second row with the same five values makes the add
            ' throw ConstraintException. FindByKey depends on this key and bridator column order.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_253", New DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcChiaveMov, Me.dcSys_NumArc}, True))
        End Sub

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

        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreDicColumn() As DataColumn
            Get
                Return Me.dcChiavePadreDic
            End Get
        End Property

        Public ReadOnly Property ChiavePadreCustomColumn() As DataColumn
            Get
                Return Me.dcChiavePadreCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveMovColumn() As DataColumn
            Get
                Return Me.dcChiaveMov
            End Get
        End Property

        Public ReadOnly Property CalcoloColumn() As DataColumn
            Get
                Return Me.dcCalcolo
            End Get
        End Property

        Public ReadOnly Property Q38CodFisColumn() As DataColumn
            Get
                Return Me.dcQ38CodFis
            End Get
        End Property

        Public ReadOnly Property Q38DivC2Column() As DataColumn
            Get
                Return Me.dcQ38DivC2
            End Get
        End Property

        Public ReadOnly Property Q38AliC3Column() As DataColumn
            Get
                Return Me.dcQ38AliC3
            End Get
        End Property

        Public ReadOnly Property Q38ImpC4Column() As DataColumn
            Get
                Return Me.dcQ38ImpC4
            End Get
        End Property

        Public ReadOnly Property Q38DivC5Column() As DataColumn
            Get
                Return Me.dcQ38DivC5
            End Get
        End Property

        Public ReadOnly Property Q38AliC6Column() As DataColumn
            Get
                Return Me.dcQ38AliC6
            End Get
        End Property

        Public ReadOnly Property Q38ImpC7Column() As DataColumn
            Get
                Return Me.dcQ38ImpC7
            End Get
        End Property

        Public ReadOnly Property Q38AliC8Column() As DataColumn
            Get
                Return Me.dcQ38AliC8
            End Get
        End Property

        Public ReadOnly Property Q38ImpC9Column() As DataColumn
            Get
                Return Me.dcQ38ImpC9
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

        ''' <summary>
        ''' Rows.Count includes rows marked Deleted until changes are accepted. Such rows still
        ''' count here, but reading their fields throws.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside 0 to Count minus 1 throws. The cast holds because every row is created
        ''' by NewRowFromBuilder.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_253Row
            Get
                Return CType(MyBase.Rows(index), _750_253Row)
            End Get
        End Property

        ''' <summary>
        ''' InitVars rebinds the column fields by name to the clone's own Columns collection, so row
        ''' properties on the clone read the clone's columns.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_253DataTable = CType(MyBase.Clone, _750_253DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The row is detached. It gets bridator Sys_Identity here but is not in the table until
        ''' Add_750_253Row.
        ''' </summary>
        Public Function New_750_253Row() As _750_253Row
            Return CType(MyBase.NewRow, _750_253Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection entirely rather than marking it Deleted,
        ''' so change tracking keeps no pending delete for it.
        ''' </summary>
        Public Sub Remove_750_253Row(ByVal row As _750_253Row)
            MyBase.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Throws ConstraintException on a duplicate five-part key and NoNullAllowedException for a
        ''' key or non-null column left empty. A row created by another table is rejected.
        ''' </summary>
        Public Sub Add_750_253Row(ByVal row As _750_253Row)
            MyBase.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Yields the rows as plain objects. Each one is a _750_253Row, so callers can cast while
        ''' iterating.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' DataTable calls this for every row it creates, including rows added by NewRow, Merge and
        ''' loading, which is what makes the typed casts elsewhere valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As System.Data.DataRow
            Return New _750_253Row(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable the row class to use, keeping it consistent with NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_253Row)
        End Function

        ''' <summary>
        ''' The values must follow the constraint's column order. For example, FindByKey("A001",
        ''' "X01", "Y01", "M001", "001") matches only a row holding exactly those five values, and
        ''' returns Nothing when none does. Rows.Find throws MissingPrimaryKeyException if the table
        ''' has no primary key.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_NumArc As String) As _750_253Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_253Row)
        End Function
    End Class

    ''' <summary>
    ''' Typed row. Each property reads or writes one column through the DataRowBase helpers and
    ''' passes the column name along.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_253Row
        Inherits DataRowBase

        ''' <summary>
        ''' The owning table, captured once at construction. It is used to reach the column objects
        ''' without name lookups.
        ''' </summary>
        Private dt750_253 As _750_253DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The row is created by its table, so Table is already set and the cast to the typed
            ' table holds.
            Me.dt750_253 = CType(Me.Table, _750_253DataTable)
        End Sub

        Public Property FLAG() As System.String
            Get
                ' Me(column) returns the current value, which may be DBNull. The helper receives
                ' both that value and the column name.
                Return MyBase.GetFieldString(Me(Me.dt750_253.FLAGColumn), Me.dt750_253.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As System.String)
                ' The setter passes the current value, the new value and the column name to
                ' SetField. For string columns, MaxLength is still enforced by the column itself.
                MyBase.SetField(Of System.String)(Me(Me.dt750_253.FLAGColumn), value, Me.dt750_253.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_253.DatVarColumn), Me.dt750_253.DatVarColumn.ColumnName)
            End Get
            Set(ByVal value As System.String)
                MyBase.SetField(Of System.String)(Me(Me.dt750_253.DatVarColumn), value, Me.dt750_253.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_253.OraVarColumn), Me.dt750_253.OraVarColumn.ColumnName)
            End Get
            Set(ByVal value As System.String)
                MyBase.SetField(Of System.String)(Me(Me.dt750_253.OraVarColumn), value, Me.dt750_253.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_253.FlagEditColumn), Me.dt750_253.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal value As System.String)
                MyBase.SetField(Of System.String)(Me(Me.dt750_253.FlagEditColumn), value, Me.dt750_253.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreDic() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_253.ChiavePadreDicColumn), Me.dt750_253.ChiavePadreDicColumn.ColumnName)
            End Get
            Set(ByVal value As System.String)
                MyBase.SetField(Of System.String)(Me(Me.dt750_253.ChiavePadreDicColumn), value, Me.dt750_253.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreCustom() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_253.ChiavePadreCustomColumn), Me.dt750_253.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set(ByVal value As System.String)
                MyBase.SetField(Of System.String)(Me(Me.dt750_253.ChiavePadreCustomColumn), value, Me.dt750_253.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_253.ChiaveCustomColumn), Me.dt750_253.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As System.String)
                MyBase.SetField(Of System.String)(Me(Me.dt750_253.ChiaveCustomColumn), value, Me.dt750_253.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveMov() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_253.ChiaveMovColumn), Me.dt750_253.ChiaveMovColumn.ColumnName)
            End Get
            Set(ByVal value As System.String)
                MyBase.SetField(Of System.String)(Me(Me.dt750_253.ChiaveMovColumn), value, Me.dt750_253.ChiaveMovColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Values are Int16, matching the column type set in InitClass.
        ''' </summary>
        Public Property Calcolo() As System.Int16
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_253.CalcoloColumn), Me.dt750_253.CalcoloColumn.ColumnName)
            End Get
            Set(ByVal value As System.Int16)
                MyBase.SetField(Of System.Int16)(Me(Me.dt750_253.CalcoloColumn), value, Me.dt750_253.CalcoloColumn.ColumnName)
            End Set
        End Property

        Public Property Q38CodFis() As System.String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_253.Q38CodFisColumn), Me.dt750_253.Q38CodFisColumn.ColumnName)
            End Get
            Set(ByVal value As System.String)
                MyBase.SetField(Of System.String)(Me(Me.dt750_253.Q38CodFisColumn), value, Me.dt750_253.Q38CodFisColumn.ColumnName)
            End Set
        End Property

        Public Property Q38DivC2() As Long
            Get
                ' The parameterless getter passes False for the sign flag, so Q38DivC2 returns the
                ' same as Q38DivC2(False).
                Return MyBase.GetFieldlong(Me(Me.dt750_253.Q38DivC2Column), Me.dt750_253.Q38DivC2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_253.Q38DivC2Column), value, Me.dt750_253.Q38DivC2Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload that passes the caller's bolNegative through to GetFieldlong. Writing
        ''' is only possible through the parameterless property.
        ''' </summary>
        Public ReadOnly Property Q38DivC2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_253.Q38DivC2Column), Me.dt750_253.Q38DivC2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q38AliC3() As Decimal
            Get
                ' Same pattern for Decimal columns: the parameterless form passes False to
                ' GetFieldDec, and the overload below passes the caller's flag.
                Return MyBase.GetFieldDec(Me(Me.dt750_253.Q38AliC3Column), Me.dt750_253.Q38AliC3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_253.Q38AliC3Column), value, Me.dt750_253.Q38AliC3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q38AliC3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_253.Q38AliC3Column), Me.dt750_253.Q38AliC3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q38ImpC4() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_253.Q38ImpC4Column), Me.dt750_253.Q38ImpC4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_253.Q38ImpC4Column), value, Me.dt750_253.Q38ImpC4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q38ImpC4(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_253.Q38ImpC4Column), Me.dt750_253.Q38ImpC4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q38DivC5() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_253.Q38DivC5Column), Me.dt750_253.Q38DivC5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_253.Q38DivC5Column), value, Me.dt750_253.Q38DivC5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q38DivC5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_253.Q38DivC5Column), Me.dt750_253.Q38DivC5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q38AliC6() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_253.Q38AliC6Column), Me.dt750_253.Q38AliC6Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_253.Q38AliC6Column), value, Me.dt750_253.Q38AliC6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q38AliC6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_253.Q38AliC6Column), Me.dt750_253.Q38AliC6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q38ImpC7() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_253.Q38ImpC7Column), Me.dt750_253.Q38ImpC7Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_253.Q38ImpC7Column), value, Me.dt750_253.Q38ImpC7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q38ImpC7(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_253.Q38ImpC7Column), Me.dt750_253.Q38ImpC7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q38AliC8() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_253.Q38AliC8Column), Me.dt750_253.Q38AliC8Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Of Decimal)(Me(Me.dt750_253.Q38AliC8Column), value, Me.dt750_253.Q38AliC8Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q38AliC8(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_253.Q38AliC8Column), Me.dt750_253.Q38AliC8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q38ImpC9() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_253.Q38ImpC9Column), Me.dt750_253.Q38ImpC9Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_253.Q38ImpC9Column), value, Me.dt750_253.Q38ImpC9Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q38ImpC9(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_253.Q38ImpC9Column), Me.dt750_253.Q38ImpC9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Sys_NumArc() As System.String
            Get
                ' One of the five key columns. Changing it on a row already in the table is
                ' checked against the key constraint at once.
                Return MyBase.GetFieldString(Me(Me.dt750_253.Sys_NumArcColumn), Me.dt750_253.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As System.String)
                MyBase.SetField(Of System.String)(Me(Me.dt750_253.Sys_NumArcColumn), value, Me.dt750_253.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_Identity() As Integer
            Get
                ' Normally filled by auto-increment when the row is created. The setter can
                ' overwrite that value, and AllowDBNull False still applies.
                Return MyBase.GetFieldInt(Me(Me.dt750_253.Sys_IdentityColumn), Me.dt750_253.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                MyBase.SetField(Of Integer)(Me(Me.dt750_253.Sys_IdentityColumn), value, Me.dt750_253.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_NumDic() As Integer
            Get
                ' Must be set before the row is added, because the column has no default and
                ' rejects DBNull.
                Return MyBase.GetFieldInt(Me(Me.dt750_253.Sys_NumDicColumn), Me.dt750_253.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                MyBase.SetField(Of Integer)(Me(Me.dt750_253.Sys_NumDicColumn), value, Me.dt750_253.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
