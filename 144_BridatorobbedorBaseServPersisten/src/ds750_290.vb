' Holds one typed table, 750_290, inside a DataSet, with nested table and row classes that give
' named, typed access to its fifteen columns. When the table is built in code, five string columns
' form its primary key. The parameterless constructor builds the table and its columns in code.
' The serialization constructor rebuilds them from a stored XML schema. Clone and deserialization
' must end by calling InitVars, which repoints the cached table and column fields at the objects
' that actually live in the collections. Each row caches its table and sends every property read
' and write through the base class helpers, keyed by column name.
Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_290
    Inherits DataSetBase

    ''' <summary>
    ''' Cached reference to the only table, returned by the _750_290 property. InitClass sets it
    ''' when the table is built in code; InitVars sets it again by name after a clone or
    ''' deserialization.
    ''' </summary>
    Private dt750_290 As _750_290DataTable

#Region " Costruttori "
    ''' <summary>
    ''' The base constructor runs first, then InitClass adds the table with its full column set and
    ''' key.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub
    ''' <summary>
    ''' Rebuilds the DataSet from the "XmlSchema" entry of the serialization info. When that entry
    ''' is Nothing, the schema is built in code, as the parameterless constructor does.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), System.String)
        If Not (strSchema Is Nothing) Then
            ' A plain DataSet only parses the schema, so its table definitions can be copied into
            ' this typed instance.
            Dim ds As New DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' The schema-only table supplies just bridator name here. The typed table's second
            ' constructor adds no columns; Merge below brings them in through
            ' MissingSchemaAction.Add.
            If (Not (ds.Tables("750_290")) Is Nothing) Then
                Me.Tables.Add(New _750_290DataTable(ds.Tables("750_290")))
            End If
            ' Name and constraint enforcement come from the stored schema, not from the defaults
            ' InitClass would set.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Passing False for preserveChanges lets incoming values overwrite local ones, and
            ' MissingSchemaAction.Add creates any column the typed table lacks.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Merge has only just added the columns, so the column fields are bound here, after
            ' the merge.
            Me.InitVars()
        Else
            ' With no schema stored, the table is built from code, as in the parameterless
            ' constructor.
            Me.InitClass()
        End If
        ' This runs after the tables exist, so any data it restores has bridator typed table in place.
        Me.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Finds the table by its name "750_290". If the collection has no such table, the field
    ''' becomes Nothing and the column binding step is skipped.
    ''' </summary>
    Friend Sub InitVars()
        Me.dt750_290 = CType(Me.Tables("750_290"), _750_290DataTable)
        If Not Me.dt750_290 Is Nothing Then
            Me.dt750_290.InitVars()
        End If
    End Sub
    Private Sub InitClass()
        Me.DataSetName = "ds750_290"
        ' With EnforceConstraints True, the unique key added in the table's InitClass is checked
        ' on every row add or key change.
        Me.EnforceConstraints = True
        Me.dt750_290 = New _750_290DataTable()
        Me.Tables.Add(Me.dt750_290)
    End Sub
#End Region

    ''' <summary>
    ''' Returns False, so the Tables collection is reported as having nothing to persist through
    ''' property-based serialization.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same as ShouldSerializeTables, applied to the Relations collection; this DataSet defines no
    ''' relations.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Scans the tables in collection order and returns the first whose runtime type is exactly
    ''' objtype; a subclass does not match. Passing GetType(_750_290DataTable) returns the one
    ''' table, and any type not present gives Nothing.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim objTable As DataTable
        For Each objTable In Tables
            If Equals(objTable.GetType, objtype) Then Return CType(objTable, DataTableBase)
        Next
        Return Nothing
    End Function

#Region " Table Properties "
    Public ReadOnly Property _750_290() As _750_290DataTable
        Get
            Return Me.dt750_290
        End Get
    End Property
#End Region

    ''' <summary>
    ''' MyBase.Clone copies structure only, without rows. InitVars then points the cached fields of
    ''' the copy at its own table and columns instead of leaving them as the copy has them.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim ds750_290 As ds750_290 = CType(MyBase.Clone, ds750_290)
        ds750_290.InitVars()
        Return ds750_290
    End Function


#Region " Tabella [750_290] "
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_290DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

#Region " dataColumns "
        ''' <summary>
        ''' Each column property returns a field set either by InitClass or by InitVars. Until one
        ''' of them runs, for example right after the second constructor, these properties return
        ''' Nothing.
        ''' </summary>
        ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        ReadOnly Property ChiavePadreDicColumn() As DataColumn
            Get
                Return Me.dcChiavePadreDic
            End Get
        End Property
        ReadOnly Property ChiavePadreCustomColumn() As DataColumn
            Get
                Return Me.dcChiavePadreCustom
            End Get
        End Property
        ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        ReadOnly Property ChiaveMovColumn() As DataColumn
            Get
                Return Me.dcChiaveMov
            End Get
        End Property
        ReadOnly Property CodFisColumn() As DataColumn
            Get
                Return Me.dcCodFis
            End Get
        End Property
        ReadOnly Property GEIEColumn() As DataColumn
            Get
                Return Me.dcGEIE
            End Get
        End Property
        ReadOnly Property UltDedColumn() As DataColumn
            Get
                Return Me.dcUltDed
            End Get
        End Property
        ReadOnly Property ProvenienzaColumn() As DataColumn
            Get
                Return Me.dcProvenienza
            End Get
        End Property
        ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property
#End Region

        ''' <summary>
        ''' References to the table's own columns. The row properties reach every cell through these
        ''' fields.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcChiaveMov As DataColumn
        Private dcCodFis As DataColumn
        Private dcGEIE As DataColumn
        Private dcUltDed As DataColumn
        Private dcProvenienza As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

#Region " Costruttori "
        ''' <summary>
        ''' Used when the table builds its own schema. The table name "750_290" is what the
        ''' DataSet's InitVars looks up, so the two must stay equal.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_290")
            Me.InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"  '@NomeDatabase@
            Me.YearForDbUnico = "2024" '@DbUnicoYear@
            Me.Schema = "" '@Schema@
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub
        ''' <summary>
        ''' Takes only the name of the given table and builds no columns. Columns arrive later
        ''' through Merge and are bound by InitVars. The base settings match the first constructor,
        ''' so both construction paths give the same values.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024" '@NomeDatabase@
            Me.YearForDbUnico = "2024" '@DbUnicoYear@
            Me.Schema = ""  '@Schema@
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Column lookups go by name. A column missing from the table leaves bridator field Nothing, and
        ''' the matching row property then fails.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcChiaveMov = MyBase.Columns("ChiaveMov")
            Me.dcCodFis = MyBase.Columns("CodFis")
            Me.dcGEIE = MyBase.Columns("GEIE")
            Me.dcUltDed = MyBase.Columns("UltDed")
            Me.dcProvenienza = MyBase.Columns("Provenienza")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

        ''' <summary>
        ''' Builds every column in a fixed order. For string columns, MaxLength is enforced on each
        ''' assignment: FLAG has MaxLength 1, so storing "AB" fails with an ArgumentException.
        ''' </summary>
        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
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
            ' The four Chiave columns carry the extended property "PK". Sys_NumArc is part of the
            ' unique key below but is not tagged this way.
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
            Me.dcCodFis = New DataColumn("CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFis.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFis)
            ' GEIE, UltDed and Provenienza are numeric columns with no MaxLength, and they allow
            ' DBNull.
            Me.dcGEIE = New DataColumn("GEIE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcGEIE)
            Me.dcUltDed = New DataColumn("UltDed", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcUltDed)
            Me.dcProvenienza = New DataColumn("Provenienza", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcProvenienza)
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            ' Auto-increment with seed 1 and step 1 numbers new rows 1, 2, 3 and so on.
            ' AllowDBNull False means the cell can never hold DBNull.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            ' Has no default value and does not allow DBNull, so a value must be set before a row
            ' is added, or the add fails.
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)

            ' The True argument makes these five columns the table's primary key. Two rows whose
            ' five values all match break the constraint, while rows that differ only in
            ' Sys_NumArc can live side by side.
            Dim uq As UniqueConstraint = New UniqueConstraint("Uqc750_290", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcChiaveMov, dcSys_NumArc}, True)
            MyBase.Constraints.Add(uq)
        End Sub

#End Region

#Region " Proprieta' "
        ''' <summary>
        ''' Counts every row in the collection, including rows whose state is Deleted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at the given position to the typed row class. An index outside 0 to Count
        ''' - 1 fails in the rows collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_290Row
            Get
                Return CType(Me.Rows(index), _750_290Row)
            End Get
        End Property
#End Region


        ''' <summary>
        ''' As with the DataSet Clone, the copied table gets its column fields bound by name through
        ''' InitVars.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim objTableClone As _750_290DataTable = CType(MyBase.Clone, _750_290DataTable)
            objTableClone.InitVars()
            Return objTableClone
        End Function

#Region " New Rows "
        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the cast always succeeds. The row stays
        ''' detached until Add_750_290Row is called.
        ''' </summary>
        Public Function New_750_290Row() As _750_290Row
            Return CType(Me.NewRow, _750_290Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out completely rather than marking it Deleted, so no pending
        ''' delete is left for a later update.
        ''' </summary>
        Public Sub Remove_750_290Row(ByVal row As _750_290Row)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding checks MaxLength, the non-null columns and the five-column unique key. A row with
        ''' a duplicate key fails here while constraints are enforced.
        ''' </summary>
        Public Sub Add_750_290Row(ByVal row As _750_290Row)
            Me.Rows.Add(row)
        End Sub
#End Region

#Region " IEnumerable Members "
        ''' <summary>
        ''' Yields the table's rows in collection order. Each item is a _750_290Row created by
        ''' NewRowFromBuilder, but it is typed as Object.
        ''' </summary>
        Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
#End Region

        ''' <summary>
        ''' DataTable calls this for every new row, which is why every row in this table is a
        ''' _750_290Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_290Row(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(_750_290Row)
        End Function

        ''' <summary>
        ''' Rows.Find needs a primary key on the table. The values must follow the key's column
        ''' order: ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc. If no row
        ''' matches, Nothing is returned.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_NumArc As String) As _750_290Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_290Row)
        End Function

    End Class
#End Region

#Region " Tabella [750_290] "
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_290Row
        Inherits DataRowBase

        ''' <summary>
        ''' The row's owning table, stored once so each property can reach its column without
        ''' casting Me.Table again.
        ''' </summary>
        Private dt750_290 As _750_290DataTable

#Region " Costruttori "
        ''' <summary>
        ''' The row must come from a _750_290DataTable. Every property reads bridator column through this
        ''' cached table.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_290 = CType(Me.Table, _750_290DataTable)
        End Sub
#End Region

#Region " Proprieta' "
        ''' <summary>
        ''' Every getter follows the same steps: read the raw cell, convert it through a base helper
        ''' given the column name, then assign obj back to the cell. Because of that assignment, a
        ''' read also raises the row's column-change events.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Dim col As DataColumn = dt750_290.FLAGColumn
                Dim obj As Object = Me(col)

                FLAG = GetFieldString(obj, dt750_290.FLAGColumn.ColumnName)
                Me(col) = obj
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = dt750_290.FLAGColumn
                Dim obj As Object = Me(col)

                SetField(Of String)(obj, Value, dt750_290.FLAGColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        ''' <summary>
        ''' DatVar has MaxLength 6 and OraVar has MaxLength 4, so longer strings are rejected when
        ''' the value is written back.
        ''' </summary>
        Public Property DatVar() As String
            Get
                Dim col As DataColumn = dt750_290.DatVarColumn
                Dim obj As Object = Me(col)

                DatVar = GetFieldString(obj, dt750_290.DatVarColumn.ColumnName)
                Me(col) = obj
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = dt750_290.DatVarColumn
                Dim obj As Object = Me(col)

                SetField(Of String)(obj, Value, dt750_290.DatVarColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Dim col As DataColumn = dt750_290.OraVarColumn
                Dim obj As Object = Me(col)

                OraVar = GetFieldString(obj, dt750_290.OraVarColumn.ColumnName)
                Me(col) = obj
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = dt750_290.OraVarColumn
                Dim obj As Object = Me(col)

                SetField(Of String)(obj, Value, dt750_290.OraVarColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Dim col As DataColumn = dt750_290.FlagEditColumn
                Dim obj As Object = Me(col)

                FlagEdit = GetFieldString(obj, dt750_290.FlagEditColumn.ColumnName)
                Me(col) = obj
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = dt750_290.FlagEditColumn
                Dim obj As Object = Me(col)

                SetField(Of String)(obj, Value, dt750_290.FlagEditColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        ''' <summary>
        ''' ChiavePadreDic is part of the primary key. Changing it on a row already in the table
        ''' rechecks uniqueness when constraints are enforced.
        ''' </summary>
        Public Property ChiavePadreDic() As String
            Get
                Dim col As DataColumn = dt750_290.ChiavePadreDicColumn
                Dim obj As Object = Me(col)

                ChiavePadreDic = GetFieldString(obj, dt750_290.ChiavePadreDicColumn.ColumnName)
                Me(col) = obj
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = dt750_290.ChiavePadreDicColumn
                Dim obj As Object = Me(col)

                SetField(Of String)(obj, Value, dt750_290.ChiavePadreDicColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Dim col As DataColumn = dt750_290.ChiavePadreCustomColumn
                Dim obj As Object = Me(col)

                ChiavePadreCustom = GetFieldString(obj, dt750_290.ChiavePadreCustomColumn.ColumnName)
                Me(col) = obj
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = dt750_290.ChiavePadreCustomColumn
                Dim obj As Object = Me(col)

                SetField(Of String)(obj, Value, dt750_290.ChiavePadreCustomColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Dim col As DataColumn = dt750_290.ChiaveCustomColumn
                Dim obj As Object = Me(col)

                ChiaveCustom = GetFieldString(obj, dt750_290.ChiaveCustomColumn.ColumnName)
                Me(col) = obj
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = dt750_290.ChiaveCustomColumn
                Dim obj As Object = Me(col)

                SetField(Of String)(obj, Value, dt750_290.ChiaveCustomColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                Dim col As DataColumn = dt750_290.ChiaveMovColumn
                Dim obj As Object = Me(col)

                ChiaveMov = GetFieldString(obj, dt750_290.ChiaveMovColumn.ColumnName)
                Me(col) = obj
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = dt750_290.ChiaveMovColumn
                Dim obj As Object = Me(col)

                SetField(Of String)(obj, Value, dt750_290.ChiaveMovColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        ''' <summary>
        ''' CodFis accepts at most 16 characters, the limit set in InitClass.
        ''' </summary>
        Public Property CodFis() As String
            Get
                Dim col As DataColumn = dt750_290.CodFisColumn
                Dim obj As Object = Me(col)

                CodFis = GetFieldString(obj, dt750_290.CodFisColumn.ColumnName)
                Me(col) = obj
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = dt750_290.CodFisColumn
                Dim obj As Object = Me(col)

                SetField(Of String)(obj, Value, dt750_290.CodFisColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        ''' <summary>
        ''' Reads go through GetFieldlong, so whatever the cell holds, including DBNull, is turned
        ''' into a Long by that helper.
        ''' </summary>
        Public Property GEIE() As Long
            Get
                Dim col As DataColumn = dt750_290.GEIEColumn
                Dim obj As Object = Me(col)

                GEIE = GetFieldlong(obj, dt750_290.GEIEColumn.ColumnName)
                Me(col) = obj
            End Get
            Set(ByVal Value As Long)
                Dim col As DataColumn = dt750_290.GEIEColumn
                Dim obj As Object = Me(col)

                SetField(Of Long)(obj, Value, dt750_290.GEIEColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        ''' <summary>
        ''' A read-only overload that forwards bolNegative as a third argument to GetFieldlong. How
        ''' the flag changes the result is decided inside that helper.
        ''' </summary>
        Public ReadOnly Property GEIE(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_290.GEIEColumn
                Dim obj As Object = Me(col)

                GEIE = GetFieldlong(obj, dt750_290.GEIEColumn.ColumnName, bolNegative)
                Me(col) = obj
            End Get
        End Property


        Public Property UltDed() As Long
            Get
                Dim col As DataColumn = dt750_290.UltDedColumn
                Dim obj As Object = Me(col)

                UltDed = GetFieldlong(obj, dt750_290.UltDedColumn.ColumnName)
                Me(col) = obj
            End Get
            Set(ByVal Value As Long)
                Dim col As DataColumn = dt750_290.UltDedColumn
                Dim obj As Object = Me(col)

                SetField(Of Long)(obj, Value, dt750_290.UltDedColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
        ''' <summary>
        ''' Same as the GEIE overload: bolNegative is passed through to GetFieldlong, and the cell
        ''' is written back afterwards.
        ''' </summary>
        Public ReadOnly Property UltDed(ByVal bolNegative As Boolean) As Long
            Get
                Dim col As DataColumn = dt750_290.UltDedColumn
                Dim obj As Object = Me(col)

                UltDed = GetFieldlong(obj, dt750_290.UltDedColumn.ColumnName, bolNegative)
                Me(col) = obj
            End Get
        End Property

        ''' <summary>
        ''' Backed by an Int16 column, so a Short holds the full range from -32768 to 32767.
        ''' </summary>
        Public Property Provenienza() As Short
            Get
                Dim col As DataColumn = dt750_290.ProvenienzaColumn
                Dim obj As Object = Me(col)

                Provenienza = GetFieldShort(obj, dt750_290.ProvenienzaColumn.ColumnName)
                Me(col) = obj
            End Get
            Set(ByVal Value As Short)
                Dim col As DataColumn = dt750_290.ProvenienzaColumn
                Dim obj As Object = Me(col)

                SetField(Of Short)(obj, Value, dt750_290.ProvenienzaColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        ''' <summary>
        ''' Sys_NumArc is the fifth key column, limited to 3 characters. It takes part in uniqueness
        ''' and in FindByKey like the Chiave columns.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Dim col As DataColumn = dt750_290.Sys_NumArcColumn
                Dim obj As Object = Me(col)

                Sys_NumArc = GetFieldString(obj, dt750_290.Sys_NumArcColumn.ColumnName)
                Me(col) = obj
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = dt750_290.Sys_NumArcColumn
                Dim obj As Object = Me(col)

                SetField(Of String)(obj, Value, dt750_290.Sys_NumArcColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        ''' <summary>
        ''' The column auto-increments. A value set here replaces the generated number, and the seed
        ''' does not move to skip it.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Dim col As DataColumn = dt750_290.Sys_IdentityColumn
                Dim obj As Object = Me(col)

                Sys_Identity = GetFieldInt(obj, dt750_290.Sys_IdentityColumn.ColumnName)
                Me(col) = obj
            End Get
            Set(ByVal Value As Integer)
                Dim col As DataColumn = dt750_290.Sys_IdentityColumn
                Dim obj As Object = Me(col)

                SetField(Of Integer)(obj, Value, dt750_290.Sys_IdentityColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property

        ''' <summary>
        ''' Because the column has no default and does not allow DBNull, this setter must run before
        ''' the row is added to the table.
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                Dim col As DataColumn = dt750_290.Sys_NumDicColumn
                Dim obj As Object = Me(col)

                Sys_NumDic = GetFieldInt(obj, dt750_290.Sys_NumDicColumn.ColumnName)
                Me(col) = obj
            End Get
            Set(ByVal Value As Integer)
                Dim col As DataColumn = dt750_290.Sys_NumDicColumn
                Dim obj As Object = Me(col)

                SetField(Of Integer)(obj, Value, dt750_290.Sys_NumDicColumn.ColumnName)
                Me(col) = obj
            End Set
        End Property
#End Region

    End Class
#End Region

End Class
