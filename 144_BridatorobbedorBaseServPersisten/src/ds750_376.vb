' Defines a typed DataSet holding one table named 750_376, with a typed table class and a typed
' row class nested inside it. A new dataset builds the table and its columns through InitClass. A
' deserialized one rebuilds the structure from a stored XML schema string and then binds its
' cached references by name through InitVars. The table keeps each DataColumn in a field, so the
' column accessors and row properties skip name lookups. Its five-column unique constraint acts as
' the primary key behind FindByKey, and NewRowFromBuilder makes every row a _750_376Row.
Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Data.SqlClient

''' <summary>
''' Serializable works with the SerializationInfo constructor below so the dataset can be rebuilt
''' after binary serialization, and DebuggerStepThrough makes the debugger step over all its
''' members.
''' </summary>
<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_376
    Inherits DataSetBase

#Region " Member variables "

    ''' <summary>
    ''' Cached reference to the single table, returned by the _750_376 property; it must be
    ''' refreshed through InitVars whenever the Tables collection is rebuilt, as after
    ''' deserialization or cloning.
    ''' </summary>
    Private dt750_376 As _750_376DataTable

#End Region

#Region " Constructors "

    Public Sub New()

        MyBase.New()
        ' InitClass creates the table with its columns and constraint, so a dataset made with this
        ' constructor is usable at once.
        InitClass()

    End Sub

    ''' <summary>
    ''' Deserialization constructor: the stored XmlSchema string carries the structure, and
    ''' GetSerializationData at the end loads the serialized data into it.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
                    ByVal context As System.Runtime.Serialization.StreamingContext)

        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)

        ' With no stored schema the dataset falls back to the same build as the public
        ' constructor.
        If (Not (strSchema) Is Nothing) Then
            Dim ds As DataSet = New DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))

            If (Not (ds.Tables("750_376")) Is Nothing) Then
                ' The typed table is added empty; the constructor taking a DataTable copies only
                ' its name, so the columns arrive with the Merge below.
                MyBase.Tables.Add(New _750_376DataTable(ds.Tables("750_376")))

            End If

            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add copies the schema's columns into the table of the
            ' same name; it has to run before InitVars, which looks columns up by name.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Without this call the column fields would stay Nothing and every row property would
            ' fail.
            Me.InitVars()
        Else
            Me.InitClass()

        End If

        MyBase.GetSerializationData(info, context)

    End Sub

#End Region

    ''' <summary>
    ''' Binds the table field by name; if no table named 750_376 exists the field becomes Nothing
    ''' and the column binding is skipped.
    ''' </summary>
    Friend Sub InitVars()

        dt750_376 = CType(Tables("750_376"), _750_376DataTable)
        If Not dt750_376 Is Nothing Then

            dt750_376.InitVars()

        End If

    End Sub

    Private Sub InitClass()

        DataSetName = "ds750_376"
        ' With constraints enforced, the table's unique key is checked as each row is added.
        MyBase.EnforceConstraints = True


        dt750_376 = New _750_376DataTable
        MyBase.Tables.Add(dt750_376)

    End Sub

    ''' <summary>
    ''' Returning False keeps the Tables collection out of the DataSet's own persisted output; the
    ''' table is recreated by InitClass or from the schema instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean

        Return False

    End Function

    ''' <summary>
    ''' Same as above for Relations; this dataset defines none.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean

        Return False

    End Function

    ''' <summary>
    ''' Returns the first table whose runtime type is exactly objtype, or Nothing when none matches;
    ''' for example GetType(_750_376DataTable) returns the one table built here.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase

        For Each tab As DataTable In MyBase.Tables

            ' Type equality, not assignability, so a table of a derived type does not match a base
            ' type argument.
            If Object.Equals(tab.GetType, objtype) Then

                Return tab

            End If

        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Returns Nothing when InitVars found no table of that name.
    ''' </summary>
    Public ReadOnly Property _750_376() As _750_376DataTable
        Get

            Return Me.dt750_376

        End Get
    End Property

    Public Overrides Function Clone() As DataSet

        Dim cln As ds750_376 = CType(MyBase.Clone, ds750_376)
        ' The clone owns new table objects, so its cached field is rebound to its own table
        ' instead of pointing at the original's.
        cln.InitVars()
        Return cln

    End Function

#Region " Table _750_376 "

    ''' <summary>
    ''' This is the typed table. Bridator columns are created in InitClass or bound by name in InitVars,
    ''' and all access goes through the cached column fields.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class _750_376DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

#Region " Member variables "

        ''' <summary>
        ''' The accessors and row properties read these fields directly, so each one must be set by
        ''' InitClass or InitVars before rows are used.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcChiaveMov As DataColumn
        Private dcParIva1 As DataColumn
        Private dcParIva2 As DataColumn
        Private dcParIva3 As DataColumn
        Private dcParIva4 As DataColumn
        Private dcParIva5 As DataColumn
        Private dcParIva6 As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_ProcessId As DataColumn
        Private dcSys_UserNumber As DataColumn

#End Region

        ''' <summary>
        ''' Builds the columns first, then sets the base-class settings; both constructors set these
        ''' the same way.
        ''' </summary>
        Friend Sub New()

            MyBase.New("750_376")

            Me.InitClass()

            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"

        End Sub

        ''' <summary>
        ''' Copies only the name of the given table; no columns, constraints or rows, so callers
        ''' must bring in the schema and then call InitVars, as the dataset does with Merge.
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
        ''' Columns(name) returns Nothing for a missing name, so a column absent from the schema
        ''' leaves its field Nothing without raising an error here.
        ''' </summary>
        Friend Sub InitVars()

            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcChiaveMov = MyBase.Columns("ChiaveMov")
            Me.dcParIva1 = MyBase.Columns("ParIva1")
            Me.dcParIva2 = MyBase.Columns("ParIva2")
            Me.dcParIva3 = MyBase.Columns("ParIva3")
            Me.dcParIva4 = MyBase.Columns("ParIva4")
            Me.dcParIva5 = MyBase.Columns("ParIva5")
            Me.dcParIva6 = MyBase.Columns("ParIva6")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            Me.dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")

        End Sub

        Private Sub InitClass()

            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' MaxLength is enforced on assignment: storing "AB" here raises an ArgumentException;
            ' the key and ParIva columns below work the same way with their own limits.
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)

            Me.dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadre.MaxLength = 4
            ' The "PK" extended property is only metadata on the column; the key actually enforced
            ' is the unique constraint at the end of this method.
            Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadre)

            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiaveCustom)

            Me.dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveMov.MaxLength = 4
            Me.dcChiaveMov.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiaveMov)

            Me.dcParIva1 = New DataColumn("ParIva1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcParIva1.MaxLength = 11
            MyBase.Columns.Add(Me.dcParIva1)

            Me.dcParIva2 = New DataColumn("ParIva2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcParIva2.MaxLength = 11
            MyBase.Columns.Add(Me.dcParIva2)

            Me.dcParIva3 = New DataColumn("ParIva3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcParIva3.MaxLength = 11
            MyBase.Columns.Add(Me.dcParIva3)

            Me.dcParIva4 = New DataColumn("ParIva4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcParIva4.MaxLength = 11
            MyBase.Columns.Add(Me.dcParIva4)

            Me.dcParIva5 = New DataColumn("ParIva5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcParIva5.MaxLength = 11
            MyBase.Columns.Add(Me.dcParIva5)

            Me.dcParIva6 = New DataColumn("ParIva6", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcParIva6.MaxLength = 11
            MyBase.Columns.Add(Me.dcParIva6)

            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = false
            ' Each new row gets the next number, starting at 1 and rising by 1: 1, 2, 3. This
            ' column is not part of the key.
            Me.dcSys_Identity.AutoIncrement = true
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)

            ' These two columns set no AllowDBNull here, but they become non-nullable once the
            ' primary-key constraint below includes them.
            Me.dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSys_ProcessId)

            Me.dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSys_UserNumber)


            ' Passing True makes this constraint the table's PrimaryKey, and its column order
            ' fixes the argument order of FindByKey; two rows may share ChiavePadre, ChiaveCustom
            ' and ChiaveMov if Sys_ProcessId or Sys_UserNumber differ.
            MyBase.Constraints.Add(New UniqueConstraint("Uqc750_376", New DataColumn() {Me.dcChiavePadre, Me.dcChiaveCustom, Me.dcChiaveMov, Me.dcSys_ProcessId, Me.dcSys_UserNumber}, true))


        End Sub

#Region " Column accessors "

        ''' <summary>
        ''' Each accessor returns the cached field and returns Nothing if InitVars did not find that
        ''' column.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property

        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return Me.dcChiavePadre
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

        Public ReadOnly Property ParIva1Column() As DataColumn
            Get
                Return Me.dcParIva1
            End Get
        End Property

        Public ReadOnly Property ParIva2Column() As DataColumn
            Get
                Return Me.dcParIva2
            End Get
        End Property

        Public ReadOnly Property ParIva3Column() As DataColumn
            Get
                Return Me.dcParIva3
            End Get
        End Property

        Public ReadOnly Property ParIva4Column() As DataColumn
            Get
                Return Me.dcParIva4
            End Get
        End Property

        Public ReadOnly Property ParIva5Column() As DataColumn
            Get
                Return Me.dcParIva5
            End Get
        End Property

        Public ReadOnly Property ParIva6Column() As DataColumn
            Get
                Return Me.dcParIva6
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

#End Region

        Public ReadOnly Property Count() As Int32
            Get
                ' Rows.Count still counts rows marked Deleted until changes are accepted.
                Return Me.Rows.Count

            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Int32) As _750_376Row
            Get
                ' The cast holds because NewRowFromBuilder creates every row as _750_376Row; an
                ' index outside 0 to Count - 1 raises IndexOutOfRangeException.
                Return CType(Me.Rows(index), _750_376Row)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable

            Dim cln As _750_376DataTable = CType(MyBase.Clone, _750_376DataTable)
            ' The base clone copies only the structure, so the column fields are rebound to the
            ' clone's own columns.
            cln.InitVars()
            Return cln

        End Function

        Public Function New_750_376Row() As _750_376Row

            ' NewRow goes through NewRowFromBuilder, so the result is typed; it is detached, and
            ' Sys_Identity already holds the next autoincrement value.
            Return CType(Me.NewRow, _750_376Row)

        End Function

        Public Sub Remove_750_376Row(ByVal row As _750_376Row)

            ' Rows.Remove detaches the row outright instead of marking it Deleted, so no pending
            ' delete is left for it.
            Me.Rows.Remove(row)

        End Sub

        Public Sub Add_750_376Row(ByVal row As _750_376Row)

            ' Adding checks the five-column key, so a duplicate key raises a ConstraintException
            ' and the row is not added.
            Me.Rows.Add(row)

        End Sub


        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator

            ' Enumerates the rows collection; each item is a DataRow that is also a _750_376Row.
            Return Me.Rows.GetEnumerator

        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow

            ' The DataTable calls this whenever it creates a row, so every row gets the typed
            ' class.
            Return New _750_376Row(builder)

        End Function

        Protected Overrides Function GetRowType() As System.Type

            ' Tells the DataTable which row class to use when it builds rows internally.
            Return GetType(_750_376Row)

        End Function

        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_ProcessId As Int32, ByVal Sys_UserNumber As Int32) As _750_376Row

            ' Values must follow the constraint's column order; for example ("A1", "B2", "C3", 5,
            ' 7) returns the row with those key values, or Nothing when no row matches.
            Return CType(Rows.Find(New Object() {ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber}), _750_376Row)

        End Function

    End Class


#End Region

#Region " Row _750_376 "

    ''' <summary>
    ''' This is the typed row. Each property reads and writes bridator column through the base helpers,
    ''' passing the column name along.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class _750_376Row
        Inherits DataRowBase

#Region " Member variables "

        Private dt750_376 As _750_376DataTable

#End Region

        ''' <summary>
        ''' Called only by the DataTable through NewRowFromBuilder, which is why the table cast
        ''' below cannot fail.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)

            MyBase.New(rb)

            ' The owning table is cached once here, and every property reads bridator column through
            ' this reference.
            Me.dt750_376 = CType(Me.Table, _750_376DataTable)
        End Sub

        Public Property FLAG() As String

            Get
                Return GetFieldString(Me(dt750_376.FLAGColumn), dt750_376.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Within the column's MaxLength of 1, so a longer value raises an
                ' ArgumentException.
                SetField(Me(dt750_376.FLAGColumn), Value, dt750_376.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadre() As String

            Get
                Return GetFieldString(Me(dt750_376.ChiavePadreColumn), dt750_376.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' ChiavePadre, ChiaveCustom and ChiaveMov are key columns, so changing one on a
                ' row already in the table raises a ConstraintException if the new five-column key
                ' duplicates another row.
                SetField(Me(dt750_376.ChiavePadreColumn), Value, dt750_376.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String

            Get
                Return GetFieldString(Me(dt750_376.ChiaveCustomColumn), dt750_376.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_376.ChiaveCustomColumn), Value, dt750_376.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveMov() As String

            Get
                Return GetFieldString(Me(dt750_376.ChiaveMovColumn), dt750_376.ChiaveMovColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_376.ChiaveMovColumn), Value, dt750_376.ChiaveMovColumn.ColumnName)
            End Set
        End Property

        Public Property ParIva1() As String

            Get
                Return GetFieldString(Me(dt750_376.ParIva1Column), dt750_376.ParIva1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_376.ParIva1Column), Value, dt750_376.ParIva1Column.ColumnName)
            End Set
        End Property

        Public Property ParIva2() As String

            Get
                Return GetFieldString(Me(dt750_376.ParIva2Column), dt750_376.ParIva2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_376.ParIva2Column), Value, dt750_376.ParIva2Column.ColumnName)
            End Set
        End Property

        Public Property ParIva3() As String

            Get
                Return GetFieldString(Me(dt750_376.ParIva3Column), dt750_376.ParIva3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_376.ParIva3Column), Value, dt750_376.ParIva3Column.ColumnName)
            End Set
        End Property

        Public Property ParIva4() As String

            Get
                Return GetFieldString(Me(dt750_376.ParIva4Column), dt750_376.ParIva4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_376.ParIva4Column), Value, dt750_376.ParIva4Column.ColumnName)
            End Set
        End Property

        Public Property ParIva5() As String

            Get
                Return GetFieldString(Me(dt750_376.ParIva5Column), dt750_376.ParIva5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_376.ParIva5Column), Value, dt750_376.ParIva5Column.ColumnName)
            End Set
        End Property

        Public Property ParIva6() As String

            Get
                Return GetFieldString(Me(dt750_376.ParIva6Column), dt750_376.ParIva6Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_376.ParIva6Column), Value, dt750_376.ParIva6Column.ColumnName)
            End Set
        End Property

        Public Property Sys_Identity() As Int32

            Get
                Return GetFieldInt(Me(dt750_376.Sys_IdentityColumn), dt750_376.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                ' Setting this replaces the autoincrement value assigned at row creation; the
                ' column is not nullable and not part of the key.
                SetField(Me(dt750_376.Sys_IdentityColumn), Value, dt750_376.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_ProcessId() As Int32

            Get
                Return GetFieldInt(Me(dt750_376.Sys_ProcessIdColumn), dt750_376.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                ' Sys_ProcessId and Sys_UserNumber are the two integer parts of the key and follow
                ' the same uniqueness rule as the three string key columns.
                SetField(Me(dt750_376.Sys_ProcessIdColumn), Value, dt750_376.Sys_ProcessIdColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_UserNumber() As Int32

            Get
                Return GetFieldInt(Me(dt750_376.Sys_UserNumberColumn), dt750_376.Sys_UserNumberColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                SetField(Me(dt750_376.Sys_UserNumberColumn), Value, dt750_376.Sys_UserNumberColumn.ColumnName)
            End Set
        End Property

    End Class


#End Region


End Class
