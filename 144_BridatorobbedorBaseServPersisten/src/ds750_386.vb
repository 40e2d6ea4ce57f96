' Defines a typed DataSet holding one table named 750_386, along with its typed table and row
' classes. The dataset builds that table in code through InitClass. When deserialized, it rebuilds
' the table from an XML schema string and then restores the data. On either path, InitVars must
' run afterwards so the cached table and column fields point at the live objects. The table class
' declares nine columns and a five-column primary key, and offers typed add, remove, lookup and
' enumeration. Each row caches its owning table and routes every field read and write through
' base-class helpers, passing the column name.
Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml

<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_386
    Inherits DataSetBase

    ''' <summary>
    ''' Cached reference to the single table, returned by the _750_386 property. It is refreshed by
    ''' InitVars whenever the Tables collection is rebuilt, so it never points at a table from
    ''' another instance.
    ''' </summary>
    Private dt750_386 As _750_386DataTable

    Public Sub New()
        MyBase.New()

        InitClass()

    End Sub

    ''' <summary>
    ''' Deserializing constructor. The schema comes from the "XmlSchema" entry, and the rows are
    ''' restored afterwards by GetSerializationData.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New()

        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)

        If Not strSchema Is Nothing Then

            Dim ds As New DataSet()

            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))

            ' The wrapper constructor copies only the table name, so the typed table starts with
            ' no columns. Adding it before Merge means Merge finds a table named 750_386 and adds
            ' the schema's columns to it, rather than creating a plain DataTable.
            If Not ds.Tables("750_386") Is Nothing Then Tables.Add(New _750_386DataTable(ds.Tables("750_386")))

            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Merge(ds, False, System.Data.MissingSchemaAction.Add)

            ' Rebinds dt750_386 and the column fields now that Merge has created the columns.
            Me.InitVars()

        Else

            ' Without a schema string, the table is built from code exactly as in the
            ' parameterless constructor.
            Me.InitClass()

        End If

        ' Runs last because the data can only be loaded once the table and its columns exist.
        Me.GetSerializationData(info, context)

    End Sub

    ''' <summary>
    ''' Looks the table up by name. If the table is absent, the field becomes Nothing and column
    ''' binding is skipped.
    ''' </summary>
    Friend Sub InitVars()

        Me.dt750_386 = CType(Tables("750_386"), _750_386DataTable)

        If Not Me.dt750_386 Is Nothing Then Me.dt750_386.InitVars()

    End Sub

    ''' <summary>
    ''' With EnforceConstraints True, the primary key declared in the table's InitClass is checked
    ''' on every row add.
    ''' </summary>
    Private Sub InitClass()

        Me.DataSetName = "ds750_386"
        Me.EnforceConstraints = True

        dt750_386 = New _750_386DataTable()
        Me.Tables.Add(dt750_386)

    End Sub


    ''' <summary>
    ''' Returning False keeps the Tables collection from being persisted on its own. The table
    ''' layout is recreated by InitClass or from the schema in the deserializing constructor.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean

        Return False

    End Function


    Protected Overrides Function ShouldSerializeRelations() As Boolean

        Return False

    End Function


    ''' <summary>
    ''' Linear scan comparing exact runtime types, so a table of a derived type does not match.
    ''' Returns Nothing when no table matches. The matched table is cast to DataTableBase, so
    ''' objtype must be a DataTableBase type.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase

        Dim dt As DataTable

        For Each dt In Tables

            If Object.Equals(dt.GetType(), objtype) Then

                Return CType(dt, DataTableBase)

            End If

        Next

        Return Nothing


    End Function


    Public ReadOnly Property _750_386() As _750_386DataTable
        Get
            Return Me.dt750_386
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies structure only. InitVars then binds the clone's cached field to its
    ''' own table, so _750_386 on the clone does not return this instance's table.
    ''' </summary>
    Public Overrides Function Clone() As DataSet

        Dim cln As ds750_386 = CType(MyBase.Clone(), ds750_386)

        cln.InitVars()

        Return cln

    End Function

    ''' <summary>
    ''' Typed table with nine columns. The column fields are filled by InitClass when built from
    ''' code, or by InitVars when the columns come from a schema.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_386DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable


        ''' <summary>
        ''' The column properties return these fields directly, so they are Nothing until InitClass
        ''' or InitVars has run.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcChiaveMov As DataColumn
        Private dcAliCampione As DataColumn
        Private dcImpCampione As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_ProcessId As DataColumn
        Private dcSys_UserNumber As DataColumn

        Friend Sub New()

            MyBase.New("750_386")
            InitClass()

            ' The same five DataTableBase properties are set in both constructors. A change to one
            ' constructor has to be repeated in the other.
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"

        End Sub

        ''' <summary>
        ''' Creates an empty table with the given name and no columns. The caller must add the
        ''' columns and then call InitVars before using the column properties or the row accessors.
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
        ''' Binds the fields by column name. A missing column leaves its field Nothing, and any row
        ''' accessor for that column then fails.
        ''' </summary>
        Friend Sub InitVars()

            dcFLAG = Columns("FLAG")
            dcChiavePadre = Columns("ChiavePadre")
            dcChiaveCustom = Columns("ChiaveCustom")
            dcChiaveMov = Columns("ChiaveMov")
            dcAliCampione = Columns("AliCampione")
            dcImpCampione = Columns("ImpCampione")
            dcSys_Identity = Columns("Sys_Identity")
            dcSys_ProcessId = Columns("Sys_ProcessId")
            dcSys_UserNumber = Columns("Sys_UserNumber")

        End Sub

        Private Sub InitClass()

            ' MaxLength is enforced on assignment: setting FLAG to a two-character string like
            ' "AB" throws, while "A" is accepted.
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            Columns.Add(dcFLAG)

            dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The "PK" extended property marks the three code columns for code that reads
            ' ExtendedProperties. The unique constraint below is what actually enforces the key.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadre)

            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveCustom)

            dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveMov.MaxLength = 4
            dcChiaveMov.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveMov)

            dcAliCampione = New DataColumn("AliCampione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAliCampione.MaxLength = 6
            Columns.Add(dcAliCampione)

            ' ImpCampione is a 64-bit integer with no length limit, and may be null.
            dcImpCampione = New DataColumn("ImpCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpCampione)

            ' Each new row gets the next counter value: with seed 1 and step 1, the first row gets
            ' 1, the second 2, and so on. The column is not part of the unique key, so a value set
            ' by hand may repeat.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Columns.Add(dcSys_Identity)

            ' Sys_ProcessId and Sys_UserNumber allow nulls here, but as part of the primary key
            ' below they become required. Both must be set before a row is added.
            dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcSys_ProcessId)

            dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcSys_UserNumber)

            ' Composite primary key. The same three codes may appear once per process and user
            ' pair. Adding a duplicate throws ConstraintException while constraints are enforced.
            ' FindByKey depends on this key and bridator column order.
            Constraints.Add(New UniqueConstraint("Uqc750_386", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcChiaveMov, dcSys_ProcessId, dcSys_UserNumber}, True))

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

        Public ReadOnly Property AliCampioneColumn() As DataColumn
            Get
                Return dcAliCampione
            End Get
        End Property

        Public ReadOnly Property ImpCampioneColumn() As DataColumn
            Get
                Return dcImpCampione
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

        ''' <summary>
        ''' Counts every row in the collection, including rows whose state is Deleted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at the index to the typed row. An index outside 0 to Count - 1 throws.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Int32) As _750_386Row
            Get
                Return CType(Rows(index), _750_386Row)
            End Get
        End Property

        ''' <summary>
        ''' Rebinds the clone's column fields to the clone's own columns; without this, the fields
        ''' would be left unset.
        ''' </summary>
        Public Overrides Function Clone() As DataTable

            Dim cln As _750_386DataTable = CType(MyBase.Clone(), _750_386DataTable)

            cln.InitVars()
            Return cln

        End Function

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the result is a typed row. It stays detached
        ''' until passed to Add_750_386Row.
        ''' </summary>
        Public Function New_750_386Row() As _750_386Row

            Return CType(Me.NewRow(), _750_386Row)

        End Function

        ''' <summary>
        ''' Rows.Remove removes the row outright instead of marking it Deleted, so no pending
        ''' deletion remains in the table's changes.
        ''' </summary>
        Public Sub Remove_750_386Row(ByVal row As _750_386Row)

            Rows.Remove(row)

        End Sub

        ''' <summary>
        ''' Throws if the row breaks the unique key or leaves a required column null.
        ''' </summary>
        Public Sub Add_750_386Row(ByVal row As _750_386Row)

            Rows.Add(row)

        End Sub

        ''' <summary>
        ''' Yields the rows as Object. Each item can be cast to _750_386Row.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator

            Return Rows.GetEnumerator()

        End Function


        ''' <summary>
        ''' Makes NewRow and internal row creation produce _750_386Row instances instead of plain
        ''' DataRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow

            Return New _750_386Row(builder)

        End Function


        ''' <summary>
        ''' Tells the base table which row type to use when it builds arrays of rows.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type

            Return GetType(_750_386Row)

        End Function

        ''' <summary>
        ''' Returns Nothing when no row matches. For example, FindByKey("A", "B", "C", 7, 2) finds
        ''' only the row whose three codes are A, B, C with process 7 and user 2.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_ProcessId As Integer, ByVal Sys_UserNumber As Integer) As _750_386Row

            Return CType(Rows.Find(New Object() {ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber}), _750_386Row)

        End Function

    End Class

    ''' <summary>
    ''' Typed row whose properties read and write the columns of the owning _750_386DataTable.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_386Row
        Inherits DataRowBase

        ''' <summary>
        ''' Set once in the constructor. Every property reaches its column through this field.
        ''' </summary>
        Private dt750_386 As _750_386DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)

            Me.dt750_386 = CType(Me.Table, _750_386DataTable)

        End Sub

        Public Property FLAG() As String
            Get
                ' Passes the current cell value and the column name to the base helper, which
                ' produces the returned string.
                Return Me.GetFieldString(Me(Me.dt750_386.FLAGColumn), Me.dt750_386.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Passes the current cell value, the new value and the column name to the base
                ' helper, which performs the write.
                Me.SetField(Me(Me.dt750_386.FLAGColumn), Value, Me.dt750_386.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadre() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_386.ChiavePadreColumn), Me.dt750_386.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_386.ChiavePadreColumn), Value, Me.dt750_386.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_386.ChiaveCustomColumn), Me.dt750_386.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_386.ChiaveCustomColumn), Value, Me.dt750_386.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_386.ChiaveMovColumn), Me.dt750_386.ChiaveMovColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_386.ChiaveMovColumn), Value, Me.dt750_386.ChiaveMovColumn.ColumnName)
            End Set
        End Property

        Public Property AliCampione() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_386.AliCampioneColumn), Me.dt750_386.AliCampioneColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_386.AliCampioneColumn), Value, Me.dt750_386.AliCampioneColumn.ColumnName)
            End Set
        End Property

        Public Property ImpCampione() As Int64
            Get
                ' The parameterless form always passes False as the last argument. The overload
                ' below lets the caller choose that flag.
                Return Me.GetFieldlong(Me(Me.dt750_386.ImpCampioneColumn), Me.dt750_386.ImpCampioneColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Me(Me.dt750_386.ImpCampioneColumn), Value, Me.dt750_386.ImpCampioneColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpCampione(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_386.ImpCampioneColumn), Me.dt750_386.ImpCampioneColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_386.Sys_IdentityColumn), Me.dt750_386.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                ' Writing Sys_Identity replaces the auto-incremented value. Nothing here prevents
                ' two rows from ending up with the same number.
                Me.SetField(Me(Me.dt750_386.Sys_IdentityColumn), Value, Me.dt750_386.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_ProcessId() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_386.Sys_ProcessIdColumn), Me.dt750_386.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                Me.SetField(Me(Me.dt750_386.Sys_ProcessIdColumn), Value, Me.dt750_386.Sys_ProcessIdColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_UserNumber() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_386.Sys_UserNumberColumn), Me.dt750_386.Sys_UserNumberColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                ' Sys_UserNumber is part of the unique key, so changing it on a row already in the
                ' table throws if another row then has the same five key values.
                Me.SetField(Me(Me.dt750_386.Sys_UserNumberColumn), Value, Me.dt750_386.Sys_UserNumberColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
