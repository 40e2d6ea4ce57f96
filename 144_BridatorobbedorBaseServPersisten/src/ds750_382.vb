' A typed DataSet that holds a single table named "750_382" with eleven columns and a three-column
' primary key, plus typed row and table classes for reading and writing it. A new instance builds
' the table, its columns and the key in code. A deserialized instance rebuilds them from a stored
' schema string and then merges rows in. Every typed accessor reads column references cached in
' fields. Those fields must be bound by InitClass or InitVars before any row property is used, and
' each Clone rebinds them on the copy.
Imports System.IO
Imports System.Xml
Imports Bridator.Framework.Base.Serv_DefBase
<Serializable(), DebuggerStepThrough()> _
Public Class ds750_382
    Inherits DataSetBase
    ''' <summary>
    ''' Typed reference to the only table. It is filled by InitClass or InitVars, and stays Nothing
    ''' if a deserialized schema had no table called "750_382".
    ''' </summary>
    Private dt750_382 As _750_382DataTable
    Public Sub New()
        MyBase.New()
        ' InitClass sets the set's name, turns on constraint checking, and adds the table with its
        ' columns and key.
        Me.InitClass()

    End Sub
    ''' <summary>
    ''' Rebuilds the set from serialized data. With a schema string, the table comes from that
    ''' schema and bridator rows from Merge; without one, InitClass supplies the default layout.
    ''' GetSerializationData runs on both paths.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' SerializationInfo.GetValue throws SerializationException if the stream has no
        ' "XmlSchema" entry, so a stream lacking it cannot reach the Else branch.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As DataSet = New DataSet
            ds.ReadXmlSchema(New XmlTextReader(New StringReader(strSchema)))
            If (Not (ds.Tables("750_382")) Is Nothing) Then
                ' The table constructor used here copies only the name, so this table starts with
                ' no columns. Merge below, with MissingSchemaAction.Add, brings in the columns,
                ' constraints and rows from ds.
                Me.Tables.Add(New _750_382DataTable(ds.Tables("750_382")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' This call has to come after Merge, because the column fields can only be bound once
            ' the merged columns exist.
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        Me.GetSerializationData(info, context)

    End Sub
    Friend Sub InitVars()
        ' The cast yields Nothing when no table has this name, and the table's column fields are
        ' then left unbound.
        Me.dt750_382 = CType(MyBase.Tables("750_382"), _750_382DataTable)
        If (Not (Me.dt750_382) Is Nothing) Then
            Me.dt750_382.InitVars()
        End If

    End Sub
    Private Sub InitClass()
        Me.DataSetName = "ds750_382"
        ' With enforcement on, the unique key on the table is checked on every row add and key
        ' edit, not only at save time.
        Me.EnforceConstraints = True
        Me.dt750_382 = New _750_382DataTable()
        Me.Tables.Add(Me.dt750_382)

    End Sub
    ''' <summary>
    ''' Returning False keeps Tables and Relations from being written as separate properties. The
    ''' layout comes from InitClass or the schema string instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False

    End Function
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False

    End Function
    ''' <summary>
    ''' Compares exact runtime types, so a subclass of objtype does not match. The first match is
    ''' returned, or Nothing if none is found. For example,
    ''' GetTabellaByType(GetType(ds750_382._750_382DataTable)) returns this set's one table.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        Dim objTable As DataTable
        For Each objTable In Me.Tables
            If objTable.GetType.Equals(objtype) Then
                Return CType(objTable, DataTableBase)
            End If
        Next
        Return Nothing
    End Function
    Public ReadOnly Property _750_382() As _750_382DataTable
        Get
            Return Me.dt750_382
        End Get
    End Property
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_382
        cln = CType(MyBase.Clone, ds750_382)
        ' Rebinds the copy's cached table and column fields to its own objects, so the typed
        ' accessors work on the clone.
        cln.InitVars()
        Return cln

    End Function

    <DebuggerStepThrough()> _
    Public Class _750_382DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
        ''' <summary>
        ''' Cached column references behind every ...Column property and every row property. They
        ''' are set by InitClass for a new table, or by InitVars for a merged or cloned one.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiave As DataColumn
        Private dcDescr As DataColumn
        Private dcManuale As DataColumn
        Private dcDataVar As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_ProcessId As DataColumn
        Private dcSys_UserNumber As DataColumn
        Friend Sub New()
            MyBase.New("750_382")
            Me.InitClass()
            ' These base values are set the same way in both constructors, so a change here must
            ' be repeated in the other one.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Takes only the table name and creates no columns. A table built this way needs its
        ''' columns added, for example by Merge, and then InitVars before any typed access.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"


        End Sub

        Friend Sub InitVars()
            ' Columns(name) returns Nothing for a missing column, and the matching row property
            ' then fails with NullReferenceException when used.
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiave = MyBase.Columns("Chiave")
            Me.dcDescr = MyBase.Columns("Descr")
            Me.dcManuale = MyBase.Columns("Manuale")
            Me.dcDataVar = MyBase.Columns("DataVar")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            Me.dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")

        End Sub

        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, MappingType.Element)
            ' MaxLength is checked when a value is stored in a row. For example, Descr accepts 60
            ' characters, and a 61-character value throws ArgumentException.
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcChiave = New DataColumn("Chiave", GetType(String), Nothing, MappingType.Element)
            Me.dcChiave.MaxLength = 2
            ' The "PK" marker is stored only as column metadata. The key that is actually enforced
            ' is the constraint added at the end of this method.
            Me.dcChiave.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiave)
            Me.dcDescr = New DataColumn("Descr", GetType(String), Nothing, MappingType.Element)
            Me.dcDescr.MaxLength = 60
            MyBase.Columns.Add(Me.dcDescr)
            Me.dcManuale = New DataColumn("Manuale", GetType(String), Nothing, MappingType.Element)
            Me.dcManuale.MaxLength = 1
            MyBase.Columns.Add(Me.dcManuale)
            Me.dcDataVar = New DataColumn("DataVar", GetType(String), Nothing, MappingType.Element)
            Me.dcDataVar.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataVar)
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            ' With seed 1 and step 1, rows created through NewRow get 1, 2, 3 and so on, unless a
            ' value is set explicitly.
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            ' No length or null rule is set here. Being part of the key below makes this column
            ' and Sys_UserNumber non-null.
            Me.dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(Integer), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcSys_ProcessId)
            Me.dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(Integer), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.dcSys_UserNumber)
            ' Declared as the primary key, so bridator three columns reject DBNull. Add throws on a
            ' second row with the same code, process and user while constraints are enforced.
            ' FindByKey must pass bridator values in this column order.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_382", New DataColumn() {Me.dcChiave, Me.dcSys_ProcessId, Me.dcSys_UserNumber}, True))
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
        Public ReadOnly Property ChiaveColumn() As DataColumn
            Get
                Return Me.dcChiave
            End Get
        End Property
        Public ReadOnly Property DescrColumn() As DataColumn
            Get
                Return Me.dcDescr
            End Get
        End Property
        Public ReadOnly Property ManualeColumn() As DataColumn
            Get
                Return Me.dcManuale
            End Get
        End Property
        Public ReadOnly Property DataVarColumn() As DataColumn
            Get
                Return Me.dcDataVar
            End Get
        End Property
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        Public ReadOnly Property Sys_ProcessIdColumn() As DataColumn
            Get
                Return Me.dcSys_ProcessId
            End Get
        End Property
        Public ReadOnly Property Sys_UserNumberColumn() As DataColumn
            Get
                Return Me.dcSys_UserNumber
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' Rows(index) throws IndexOutOfRangeException outside 0 to Count - 1. The cast holds
        ''' because NewRowFromBuilder creates every row as _750_382Row.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_382Row
            Get
                Return CType(Me.Rows(index), _750_382Row)
            End Get
        End Property
        Public Overloads Overrides Function Clone() As DataTable
            Dim cln As _750_382DataTable = CType(MyBase.Clone, _750_382DataTable)
            cln.InitVars()
            Return cln

        End Function

        Public Function New_750_382Row() As _750_382Row
            ' NewRow goes through NewRowFromBuilder, so the cast succeeds. The row stays detached,
            ' and its key is not checked, until Add_750_382Row.
            Return CType(Me.NewRow, _750_382Row)
        End Function
        Public Sub Remove_750_382Row(ByVal row As _750_382Row)
            ' Rows.Remove takes the row out of the collection at once, so no Deleted row remains
            ' to be sent in a later update.
            Me.Rows.Remove(row)
        End Sub
        Public Sub Add_750_382Row(ByVal row As _750_382Row)
            ' Throws ConstraintException if another row already has the same Chiave, Sys_ProcessId
            ' and Sys_UserNumber while constraints are enforced.
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Yields the rows as plain DataRow objects, so callers cast each one to _750_382Row.
            Return Me.Rows.GetEnumerator()

        End Function
        ''' <summary>
        ''' Overriding this makes every row created by NewRow, Merge or deserialization a
        ''' _750_382Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_382Row(builder)

        End Function
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_382Row)

        End Function
        Public Function FindByKey(ByVal Chiave As String, ByVal Sys_ProcessId As Integer, ByVal Sys_UserNumber As Integer) As _750_382Row
            ' Rows.Find searches by the primary key and returns Nothing when no row matches. For
            ' example, FindByKey("A1", 10, 3) returns the row whose key columns hold "A1", 10 and
            ' 3.
            Return CType(Me.Rows.Find(New Object() {Chiave, Sys_ProcessId, Sys_UserNumber}), _750_382Row)
        End Function


    End Class
    <DebuggerStepThrough()> _
    Public Class _750_382Row
        Inherits DataRowBase
        ''' <summary>
        ''' Every property below follows one pattern: it takes the cached column from the owning
        ''' table, indexes this row by it, and passes the value and the column name to the base
        ''' field helpers.
        ''' </summary>
        Private dt750_382 As _750_382DataTable

        ''' <summary>
        ''' Caches the owning table so the properties reach bridator column fields. Those fields are
        ''' unset until the table's InitClass or InitVars has run.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_382 = CType(Me.Table, _750_382DataTable)

        End Sub

        Public Property FLAG() As String
            Get
                Return GetFieldString(Me(Me.dt750_382.FLAGColumn), Me.dt750_382.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dt750_382.FLAGColumn), Value, Me.dt750_382.FLAGColumn.ColumnName)
            End Set
        End Property
        Public Property DatVar() As String
            Get
                Return GetFieldString(Me(Me.dt750_382.DatVarColumn), Me.dt750_382.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dt750_382.DatVarColumn), Value, Me.dt750_382.DatVarColumn.ColumnName)
            End Set
        End Property
        Public Property OraVar() As String
            Get
                Return GetFieldString(Me(Me.dt750_382.OraVarColumn), Me.dt750_382.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dt750_382.OraVarColumn), Value, Me.dt750_382.OraVarColumn.ColumnName)
            End Set
        End Property
        Public Property FlagEdit() As String
            Get
                Return GetFieldString(Me(Me.dt750_382.FlagEditColumn), Me.dt750_382.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dt750_382.FlagEditColumn), Value, Me.dt750_382.FlagEditColumn.ColumnName)
            End Set
        End Property
        Public Property Chiave() As String
            Get
                Return GetFieldString(Me(Me.dt750_382.ChiaveColumn), Me.dt750_382.ChiaveColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Changing Chiave on an attached row so that its key matches another row's throws
                ' ConstraintException while constraints are enforced.
                SetField(Me(Me.dt750_382.ChiaveColumn), Value, Me.dt750_382.ChiaveColumn.ColumnName)
            End Set
        End Property
        Public Property Descr() As String
            Get
                Return GetFieldString(Me(Me.dt750_382.DescrColumn), Me.dt750_382.DescrColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dt750_382.DescrColumn), Value, Me.dt750_382.DescrColumn.ColumnName)
            End Set
        End Property
        Public Property Manuale() As String
            Get
                Return GetFieldString(Me(Me.dt750_382.ManualeColumn), Me.dt750_382.ManualeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dt750_382.ManualeColumn), Value, Me.dt750_382.ManualeColumn.ColumnName)
            End Set
        End Property
        Public Property DataVar() As String
            Get
                Return GetFieldString(Me(Me.dt750_382.DataVarColumn), Me.dt750_382.DataVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dt750_382.DataVarColumn), Value, Me.dt750_382.DataVarColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_Identity() As Integer
            Get
                Return GetFieldInt(Me(Me.dt750_382.Sys_IdentityColumn), Me.dt750_382.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                ' An explicit value here overrides the autoincrement sequence. This column is not
                ' part of any unique constraint, so duplicate values are not rejected.
                SetField(Me(Me.dt750_382.Sys_IdentityColumn), Value, Me.dt750_382.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_ProcessId() As Integer
            Get
                Return GetFieldInt(Me(Me.dt750_382.Sys_ProcessIdColumn), Me.dt750_382.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                ' Sys_ProcessId is part of the key, so changing it on an attached row is subject
                ' to the same duplicate check as Chiave.
                SetField(Me(Me.dt750_382.Sys_ProcessIdColumn), Value, Me.dt750_382.Sys_ProcessIdColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_UserNumber() As Integer
            Get
                Return GetFieldInt(Me(Me.dt750_382.Sys_UserNumberColumn), Me.dt750_382.Sys_UserNumberColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                SetField(Me(Me.dt750_382.Sys_UserNumberColumn), Value, Me.dt750_382.Sys_UserNumberColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
