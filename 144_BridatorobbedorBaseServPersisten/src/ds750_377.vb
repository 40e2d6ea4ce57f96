' Defines a typed DataSet that holds one table named "750_377", with eight columns and a typed row
' class whose properties read and write those columns through base-class helpers. The DataSet is
' built in one of two ways: from code through InitClass, or from an XML schema carried in
' serialization data. In the schema path InitVars binds the cached table and column fields after
' the merge, while InitClass assigns them as it creates the columns. Rows come from the table's
' NewRowFromBuilder override, so each row caches its owning table and reaches the column objects
' through it. Lookups use the five-column primary key that the unique constraint sets up.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml

Imports Bridator.Framework.Base.Serv_DefBase


<Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_377
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    ''' <summary>
    ''' Cached typed table, returned by the _750_377 property. InitClass or InitVars sets it, and it
    ''' stays Nothing when a deserialized schema had no "750_377" table.
    ''' </summary>
    Private dt750_377 As _750_377DataTable

    Public Sub New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization path. When the stored "XmlSchema" string is present, the table is rebuilt
    ''' from it. When it is absent, the default table is built from code instead.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)

        If Not (strSchema Is Nothing) Then
            Dim ds As DataSet = New DataSet()
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))

            ' The table is added only if the schema names it. The DataTable overload of the
            ' constructor copies just the table name, so the typed table starts with no columns.
            If Not (ds.Tables("750_377") Is Nothing) Then MyBase.Tables.Add(New _750_377DataTable(ds.Tables("750_377")))

            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merging with MissingSchemaAction.Add brings the schema's columns and constraints
            ' into the empty typed table. Passing False means incoming values do not preserve
            ' existing changes.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Binding must come after the merge, because before it the typed table has no columns
            ' for InitVars to find.
            InitVars()
        Else
            InitClass()
        End If

        ' Runs in both branches, only after the table collection has been set up.
        GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Rebinds the cached table, then its column fields. If no table with that name exists, the
    ''' field stays Nothing and the column binding is skipped.
    ''' </summary>
    Friend Sub InitVars()
        dt750_377 = CType(MyBase.Tables("750_377"), _750_377DataTable)

        If Not dt750_377 Is Nothing Then dt750_377.InitVars()
    End Sub

    ''' <summary>
    ''' EnforceConstraints is set to True, so the five-column unique key is checked as rows are
    ''' added.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_377"
        Me.EnforceConstraints = True
        dt750_377 = New _750_377DataTable()
        MyBase.Tables.Add(dt750_377)
    End Sub

    ''' <summary>
    ''' Returning False keeps the Tables collection from being persisted as a property. The table is
    ''' recreated by InitClass or by the schema path instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Matches on the exact runtime type, so a subclass of objtype is not returned. The first match
    ''' wins, and the result is Nothing if no table matches.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase

        Dim obj As DataTable
        For Each obj In MyBase.Tables
            If obj.GetType.Equals(objtype) Then Return CType(obj, Bridator.Framework.Base.Serv_DefBase.DataTableBase)
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _750_377() As _750_377DataTable
        Get
            Return dt750_377
        End Get
    End Property

    Public Overrides Function Clone() As DataSet
        ' The cast expects MyBase.Clone to return an instance of this same class.
        Dim cln As ds750_377 = CType(MyBase.Clone, ds750_377)
        ' The clone's typed table field must be rebound to bridator own table. Without this, _750_377
        ' on the copy would not point at the copy's table.
        cln.InitVars()

        Return cln
    End Function

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_377DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column fields that the row accessors read through the table. InitClass sets them when it
        ''' creates the columns, and InitVars sets them by looking the columns up by name.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcChiaveMov As DataColumn
        Private dcNumRifTransf As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_ProcessId As DataColumn
        Private dcSys_UserNumber As DataColumn

        ''' <summary>
        ''' Builds the eight columns and the key, then sets the base-class properties. Both
        ''' constructors assign the same values to those properties.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_377")
            Me.InitClass()
            MyBase.NomeDatabase = "TELROTRO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one creates no columns. They arrive later
        ''' through the DataSet's merge, followed by InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            MyBase.NomeDatabase = "TELROTRO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Looks each column up by name. A column missing from the table leaves its field as
        ''' Nothing.
        ''' </summary>
        Friend Sub InitVars()
            dcFLAG = MyBase.Columns("FLAG")
            dcChiavePadre = MyBase.Columns("ChiavePadre")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcChiaveMov = MyBase.Columns("ChiaveMov")
            dcNumRifTransf = MyBase.Columns("NumRifTransf")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")
        End Sub

        Private Sub InitClass()
            ' MaxLength limits the string length, so ADO.NET rejects a FLAG value longer than 1
            ' character when it is assigned. The other string columns allow 4, 3, 4 and 17
            ' characters.
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)

            dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The "PK" extended property is set only on ChiavePadre, ChiaveCustom and ChiaveMov.
            ' The constraint below adds Sys_ProcessId and Sys_UserNumber to the key.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadre)

            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)

            dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveMov.MaxLength = 4
            dcChiaveMov.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveMov)

            dcNumRifTransf = New DataColumn("NumRifTransf", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNumRifTransf.MaxLength = 17
            MyBase.Columns.Add(dcNumRifTransf)

            ' Gets a value automatically on each new row, starting at 1 and rising by 1, so the
            ' first three rows get 1, 2 and 3. Nulls are not allowed, and the column is not part
            ' of the key.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)

            dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSys_ProcessId)

            dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSys_UserNumber)

            ' Passing True makes these five columns the table's primary key, which FindByKey
            ' depends on. For example, two rows that both have ChiavePadre "A", ChiaveCustom "B"
            ' and ChiaveMov "C" can coexist only if their Sys_ProcessId or Sys_UserNumber differ.
            Dim uk As UniqueConstraint = New UniqueConstraint("Uqc750_377", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcChiaveMov, dcSys_ProcessId, dcSys_UserNumber}, True)
            MyBase.Constraints.Add(uk)

        End Sub

        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveMovColumn() As DataColumn
            Get
                Return dcChiaveMov
            End Get
        End Property

        Public ReadOnly Property NumRifTransfColumn() As DataColumn
            Get
                Return dcNumRifTransf
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_ProcessIdColumn() As DataColumn
            Get
                Return dcSys_ProcessId
            End Get
        End Property

        Public ReadOnly Property Sys_UserNumberColumn() As DataColumn
            Get
                Return dcSys_UserNumber
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes Rows by position, so an index outside 0 to Count minus 1 throws.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_377Row
            Get
                Return CType(MyBase.Rows(index), _750_377Row)
            End Get
        End Property

        ''' <summary>
        ''' Rebinds the column fields to the copy's own columns, so the copy's typed accessors do
        ''' not point at this table's columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim dt750_377 As _750_377DataTable = CType(MyBase.Clone, _750_377DataTable)
            dt750_377.InitVars()

            Return dt750_377
        End Function

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the cast succeeds. The new row is detached
        ''' until Add_750_377Row is called.
        ''' </summary>
        Public Function New_750_377Row() As _750_377Row
            Return CType(NewRow, _750_377Row)
        End Function

        ''' <summary>
        ''' Takes the row out of the collection entirely, rather than marking it as deleted.
        ''' </summary>
        Public Sub Remove_750_377Row(ByVal row As _750_377Row)
            MyBase.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding checks the unique key, so a duplicate of the five key values throws a
        ''' ConstraintException.
        ''' </summary>
        Public Sub Add_750_377Row(ByVal row As _750_377Row)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates the underlying Rows, so For Each over the table yields DataRow items that
        ''' must be cast to _750_377Row.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Creating rows here is why every row in the table is a _750_377Row that carries its
        ''' cached table.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_377Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_377Row)
        End Function


        ''' <summary>
        ''' The values must follow the key's column order: ChiavePadre, ChiaveCustom, ChiaveMov,
        ''' Sys_ProcessId, then Sys_UserNumber. For example, FindByKey("A", "B", "C", 5, 7) returns
        ''' the row with exactly those values, or Nothing if no row has them.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_ProcessId As Integer, ByVal Sys_UserNumber As Integer) As _750_377Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber}), _750_377Row)
        End Function

    End Class 'Fine Datatable _750_377DataTable

    ''' <summary>
    ''' Typed row class. Each property passes the current cell value and the column name to a
    ''' base-class helper for reading or writing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_377Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_377 As _750_377DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The typed table is cached once, so every property accessor reads bridator columns through
            ' this field.
            dt750_377 = CType(MyBase.Table, _750_377DataTable)
        End Sub

        ''' <summary>
        ''' The accessors depend on the table's column fields being bound. They look each column up
        ''' through the cached table on every call.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return GetFieldString(MyBase.Item(dt750_377.FLAGColumn), dt750_377.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dt750_377.FLAGColumn), Value, dt750_377.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadre() As String
            Get
                Return GetFieldString(MyBase.Item(dt750_377.ChiavePadreColumn), dt750_377.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dt750_377.ChiavePadreColumn), Value, dt750_377.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return GetFieldString(MyBase.Item(dt750_377.ChiaveCustomColumn), dt750_377.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dt750_377.ChiaveCustomColumn), Value, dt750_377.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                Return GetFieldString(MyBase.Item(dt750_377.ChiaveMovColumn), dt750_377.ChiaveMovColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dt750_377.ChiaveMovColumn), Value, dt750_377.ChiaveMovColumn.ColumnName)
            End Set
        End Property

        Public Property NumRifTransf() As String
            Get
                Return GetFieldString(MyBase.Item(dt750_377.NumRifTransfColumn), dt750_377.NumRifTransfColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(MyBase.Item(dt750_377.NumRifTransfColumn), Value, dt750_377.NumRifTransfColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Assigning this property overrides the auto-increment value that the table gave the row.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return GetFieldInt(MyBase.Item(dt750_377.Sys_IdentityColumn), dt750_377.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                SetField(MyBase.Item(dt750_377.Sys_IdentityColumn), Value, dt750_377.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_ProcessId() As Integer
            Get
                Return GetFieldInt(MyBase.Item(dt750_377.Sys_ProcessIdColumn), dt750_377.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                SetField(MyBase.Item(dt750_377.Sys_ProcessIdColumn), Value, dt750_377.Sys_ProcessIdColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_UserNumber() As Integer
            Get
                Return GetFieldInt(MyBase.Item(dt750_377.Sys_UserNumberColumn), dt750_377.Sys_UserNumberColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                SetField(MyBase.Item(dt750_377.Sys_UserNumberColumn), Value, dt750_377.Sys_UserNumberColumn.ColumnName)
            End Set
        End Property

    End Class 'Fine Datarow _750_377Row

End Class
