Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' Debugger step-through keeps the debugger from stopping inside these generated accessors;
''' Serializable works with the protected serialization constructor below to rebuild the typed table
''' on deserialization.
''' </summary>
<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_215
    Inherits DataSetBase
#Region "Public Events"
#End Region ' Public Events

#Region "Data Tables" '----------------------------------------------------------------------

    ''' <summary>
    ''' Typed reference to the single table, returned by the _750_215 property; it is set by
    ''' InitClass or InitVars and stays Nothing if the table is missing after deserialization.
    ''' </summary>
    Private dt750_215 As _750_215DataTable

#End Region ' Data Table Declarations

#Region "New ..."

    ''' <summary>
    ''' Builds the schema entirely in code, so the new instance starts with the typed table, all its
    ''' columns, the five-column key and no rows.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Rebuilds the dataset in two steps, schema first and rows second, so that rows loaded at the
    ''' end are created by the typed table and come out as _750_215Row instances.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New()

        ' SerializationInfo.GetValue throws if the "XmlSchema" entry is absent, so the Nothing
        ' test below only covers an entry that exists but holds Nothing.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Not (strSchema Is Nothing) Then
            Dim ds As DataSet = New DataSet()

            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            ' The table is only added when the schema names "750_215"; a schema without it leaves
            ' the dataset field Nothing after InitVars, rather than failing.
            If Not (ds.Tables("750_215") Is Nothing) Then
                ' The table built from the passed table takes only bridator name and gets no columns.
                ' Bridator columns come from the Merge below, which is why InitVars must follow the
                ' Merge and not come before it.
                Tables.Add(New _750_215DataTable(ds.Tables("750_215")))
            End If

            Me.DataSetName = ds.DataSetName
            ' EnforceConstraints is copied from the schema before the Merge, so the merged
            ' constraints are enforced or not according to what was serialized.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add lets the Merge add the serialized columns and constraints
            ' into the already-added typed table, found by name, instead of creating a plain
            ' DataTable that the cast in InitVars could not convert.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)

            ' Binding must wait until the Merge has created the columns; called earlier, every
            ' column field would be looked up by name, find nothing and stay Nothing.
            Me.InitVars()
        Else
            ' With no schema the instance is built as the parameterless constructor builds it.
            Me.InitClass()
        End If
        ' Rows are read from the same SerializationInfo only now, after the typed table and its
        ' columns exist, so each row is built through NewRowFromBuilder.
        MyBase.GetSerializationData(info, context)
    End Sub

#End Region

    ''' <summary>
    ''' Rebinds the dataset field and then the table's column fields to objects already in the
    ''' collections, without creating anything; used after deserialization and after Clone.
    ''' </summary>
    Friend Sub InitVars()
        dt750_215 = CType(Tables("750_215"), _750_215DataTable)

        ' Tables("750_215") yields Nothing when no such table exists, and the cast passes Nothing
        ' through, so this test is what keeps an absent table from causing a null call.
        If Not (dt750_215 Is Nothing) Then
            dt750_215.InitVars()
        End If

    End Sub

    ''' <summary>
    ''' Creates the schema from scratch; the table's own columns and key are built by its
    ''' parameterless constructor before Tables.Add.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_215"

        ' With constraints enforced, adding a row that repeats an existing five-part key throws at
        ' once instead of being accepted.
        Me.EnforceConstraints = True

        dt750_215 = New _750_215DataTable()
        Tables.Add(dt750_215)

    End Sub

    ''' <summary>
    ''' Returning False keeps the Tables collection out of designer code serialization; the schema
    ''' is rebuilt by InitClass instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same as ShouldSerializeTables for the Relations collection; no relations are defined here.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Compares runtime types exactly with Is, so a table whose class only derives from objtype
    ''' does not match. The first match in collection order is returned, and Nothing when there is
    ''' none or the collection is empty.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim objTab As DataTable
        For Each objTab In Tables
            If objTab.GetType Is objtype Then
                Return CType(objTab, DataTableBase)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the cached field rather than looking the table up by name, so its value is only
    ''' current once InitClass or InitVars has run on this instance.
    ''' </summary>
    Public ReadOnly Property _750_215() As _750_215DataTable
        Get
            Return dt750_215
        End Get
    End Property

    ''' <summary>
    ''' Clone copies the schema but not the rows. The clone's typed references must then be rebound
    ''' to bridator own tables, or they would be left unset.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        ' MyBase.Clone returns an instance of this same derived type, which is why the cast
        ' succeeds; InitVars then points the clone's dataset field and column fields at the tables
        ' and columns the clone actually holds.
        Dim cln As ds750_215
        cln = CType(MyBase.Clone(), ds750_215)
        cln.InitVars()
        Return cln
    End Function


#Region "DataTable 750_215"
    ''' <summary>
    ''' Typed table for "750_215". Bridator primary key is the five-column constraint Uqc750_215. Column
    ''' references stay Nothing until InitClass or InitVars has run.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class _750_215DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' One field per column, all assigned together by InitClass or InitVars; the Column
        ''' properties and every row accessor read through these fields.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcCodZES As DataColumn
        Private dcAnnoAgev As DataColumn
        Private dcPerImp1 As DataColumn
        Private dcPerImp2 As DataColumn
        Private dcPerImp3 As DataColumn
        Private dcPerImp4 As DataColumn
        Private dcPerImp5 As DataColumn
        Private dcPerImp6 As DataColumn
        Private dcPerImp7 As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Used for a fresh table; InitClass runs before the base properties are set, so the
        ''' columns and key exist as soon as the constructor returns.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_215")
            Me.InitClass()
            ' The same five base-class values are assigned by both constructors, so a deserialized
            ' table carries the same settings as a new one.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Only the name is taken from the passed table; its columns, rows and constraints are not
        ''' copied here, and InitClass is deliberately not called so the Merge can supply the
        ''' columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Binds each field to the column of the same name. A column absent from the schema leaves
        ''' bridator field as Nothing, and the matching row property then fails on use.
        ''' </summary>
        Friend Sub InitVars()
            dcFLAG = Me.Columns("FLAG")
            dcDatVar = Me.Columns("DatVar")
            dcOraVar = Me.Columns("OraVar")
            dcFlagEdit = Me.Columns("FlagEdit")
            dcChiavePadreDic = Me.Columns("ChiavePadreDic")
            dcChiavePadreCustom = Me.Columns("ChiavePadreCustom")
            dcChiaveCustom = Me.Columns("ChiaveCustom")
            dcCodZES = Me.Columns("CodZES")
            dcAnnoAgev = Me.Columns("AnnoAgev")
            dcPerImp1 = Me.Columns("PerImp1")
            dcPerImp2 = Me.Columns("PerImp2")
            dcPerImp3 = Me.Columns("PerImp3")
            dcPerImp4 = Me.Columns("PerImp4")
            dcPerImp5 = Me.Columns("PerImp5")
            dcPerImp6 = Me.Columns("PerImp6")
            dcPerImp7 = Me.Columns("PerImp7")
            dcSys_NumArc = Me.Columns("Sys_NumArc")
            dcSys_Identity = Me.Columns("Sys_Identity")
            dcSys_NumDic = Me.Columns("Sys_NumDic")
        End Sub

        ''' <summary>
        ''' Adds columns in a fixed order and adds the key constraint last, because the constraint
        ''' needs all five of its columns to be in the table already.
        ''' </summary>
        Private Sub InitClass()
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' MaxLength is enforced by DataColumn on assignment: a two-character FLAG, or a
            ' seven-character DatVar against its limit of 6, is rejected with an exception.
            dcFLAG.MaxLength = 1
            Me.Columns.Add(dcFLAG)
            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            Me.Columns.Add(dcDatVar)
            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            Me.Columns.Add(dcOraVar)
            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Me.Columns.Add(dcFlagEdit)
            dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreDic.MaxLength = 4
            ' The "PK" extended property is metadata for other code and plays no part in the
            ' constraint; only three of the five key columns carry it, while Sys_NumArc and
            ' Sys_Identity are in the key without it.
            dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiavePadreDic)
            dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreCustom.MaxLength = 3
            dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiavePadreCustom)
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiaveCustom)
            dcCodZES = New DataColumn("CodZES", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodZES.MaxLength = 2
            Me.Columns.Add(dcCodZES)
            dcAnnoAgev = New DataColumn("AnnoAgev", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoAgev.MaxLength = 4
            Me.Columns.Add(dcAnnoAgev)
            ' The seven PerImp columns are Int64 with no MaxLength or null restriction, so they
            ' may hold DBNull; how a DBNull reads back is left to GetFieldlong.
            dcPerImp1 = New DataColumn("PerImp1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcPerImp1)
            dcPerImp2 = New DataColumn("PerImp2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcPerImp2)
            dcPerImp3 = New DataColumn("PerImp3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcPerImp3)
            dcPerImp4 = New DataColumn("PerImp4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcPerImp4)
            dcPerImp5 = New DataColumn("PerImp5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcPerImp5)
            dcPerImp6 = New DataColumn("PerImp6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcPerImp6)
            dcPerImp7 = New DataColumn("PerImp7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(dcPerImp7)
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            Me.Columns.Add(dcSys_NumArc)
            ' Sys_Identity numbers rows on the client: with seed 1 and step 1, the first row
            ' created from an empty table gets 1, the next 2, and so on. The value is assigned
            ' when the row is created, so it is set before Add_750_215Row is called.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(dcSys_Identity)
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_NumDic rejects nulls and has no default, so a new row must have it set before it
            ' is added, or DataTable raises a no-null-allowed error.
            dcSys_NumDic.AllowDBNull = False
            Me.Columns.Add(dcSys_NumDic)
            ' The True argument makes this the table's primary key, which also makes all five
            ' columns reject nulls. The column order here, ChiavePadreDic, ChiavePadreCustom,
            ' ChiaveCustom, Sys_NumArc, Sys_Identity, is the order FindByKey must pass its values
            ' in.
            Constraints.Add(New UniqueConstraint("Uqc750_215", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))
        End Sub

        ''' <summary>
        ''' The Column properties return the cached fields, not a lookup by name, so they return
        ''' Nothing until InitClass or InitVars has run.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreDicColumn() As DataColumn
            Get
                Return dcChiavePadreDic
            End Get
        End Property

        Public ReadOnly Property ChiavePadreCustomColumn() As DataColumn
            Get
                Return dcChiavePadreCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property CodZESColumn() As DataColumn
            Get
                Return dcCodZES
            End Get
        End Property

        Public ReadOnly Property AnnoAgevColumn() As DataColumn
            Get
                Return dcAnnoAgev
            End Get
        End Property

        Public ReadOnly Property PerImp1Column() As DataColumn
            Get
                Return dcPerImp1
            End Get
        End Property

        Public ReadOnly Property PerImp2Column() As DataColumn
            Get
                Return dcPerImp2
            End Get
        End Property

        Public ReadOnly Property PerImp3Column() As DataColumn
            Get
                Return dcPerImp3
            End Get
        End Property

        Public ReadOnly Property PerImp4Column() As DataColumn
            Get
                Return dcPerImp4
            End Get
        End Property

        Public ReadOnly Property PerImp5Column() As DataColumn
            Get
                Return dcPerImp5
            End Get
        End Property

        Public ReadOnly Property PerImp6Column() As DataColumn
            Get
                Return dcPerImp6
            End Get
        End Property

        Public ReadOnly Property PerImp7Column() As DataColumn
            Get
                Return dcPerImp7
            End Get
        End Property

        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in the Rows collection, including rows marked deleted but not yet
        ''' accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast cannot fail for rows this table created, since NewRowFromBuilder always builds
        ''' _750_215Row. An index outside 0 to Count-1 throws from the Rows collection.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_215Row
            Get
                Return CType(Me.Rows(index), _750_215Row)
            End Get
        End Property

        ''' <summary>
        ''' The base Clone creates a new instance of this derived type and copies the schema into
        ''' it; InitVars then binds the column fields to the clone's own columns so its rows read
        ''' the right values.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_215DataTable = CType(MyBase.Clone(), _750_215DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The row is created with its defaults and next Sys_Identity but is detached; it only
        ''' joins the table through Add_750_215Row.
        ''' </summary>
        Public Function New_750_215Row() As _750_215Row
            Return CType(Me.NewRow(), _750_215Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the table at once rather than marking it deleted, so no
        ''' deleted state is left behind for later change tracking.
        ''' </summary>
        Public Sub Remove_750_215Row(ByVal row As _750_215Row)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding checks the row against the table: a null in a key column or in Sys_NumDic, a
        ''' too-long string, or a duplicate five-part key throws, and the row is not added.
        ''' </summary>
        Public Sub Add_750_215Row(ByVal row As _750_215Row)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates the Rows collection directly, so each item is typed as Object and must be
        ''' cast to _750_215Row by the caller.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable calls this for every row it builds, whether through NewRow, Merge or loading,
        ''' which is what makes the casts in Item, New_750_215Row and FindByKey valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_215Row(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable which row type to use when it builds row arrays, so arrays it returns
        ''' can hold _750_215Row elements.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_215Row)
        End Function

        ''' <summary>
        ''' Rows.Find looks up by primary key and returns Nothing when no row matches; the five
        ''' values must follow the constraint's column order, with Sys_Identity as an Integer
        ''' matching its Int32 column.
        ''' </summary>
        Public Overloads Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_215Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_215Row)
        End Function

    End Class

#End Region

#Region "DataRow 750_215"

    ''' <summary>
    ''' Typed row. Every property reads and writes through the column references of bridator own table.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class _750_215Row
        Inherits DataRowBase

        ''' <summary>
        ''' Cached at construction from the row's owning table; each accessor reads its Column
        ''' property through it, so rebinding the table's columns is seen by existing rows too.
        ''' </summary>
        Private dt750_215 As _750_215DataTable

        ''' <summary>
        ''' The builder is only supplied by DataTable through NewRowFromBuilder on the typed table,
        ''' so the cast of Me.Table matches the owning table.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            dt750_215 = CType(Me.Table, _750_215DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                ' The raw value, possibly DBNull, is read by column object, and the conversion to
                ' String is left to GetFieldString, which also gets the column name.
                Dim obj As Object = Me.Item(dt750_215.FLAGColumn)
                Dim val As String = GetFieldString(obj, dt750_215.FLAGColumn.ColumnName)
                ' Whatever obj holds after the helper returns is stored back, so each read is also
                ' an assignment to the row and raises the column-change events that a write would.
                Me.Item(dt750_215.FLAGColumn) = obj
                Return val
            End Get
            Set(ByVal Value As String)
                ' The current value is read first and handed to SetField together with the new
                ' value. Only what obj holds after SetField returns is stored, so Value reaches
                ' the column solely through SetField updating obj.
                Dim obj As Object = Me.Item(dt750_215.FLAGColumn)
                SetField(obj, Value, dt750_215.FLAGColumn.ColumnName)
                Me.Item(dt750_215.FLAGColumn) = obj
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Dim obj As Object = Me.Item(dt750_215.DatVarColumn)
                Dim val As String = GetFieldString(obj, dt750_215.DatVarColumn.ColumnName)
                Me.Item(dt750_215.DatVarColumn) = obj
                Return val
            End Get
            Set(ByVal Value As String)
                Dim obj As Object = Me.Item(dt750_215.DatVarColumn)
                SetField(obj, Value, dt750_215.DatVarColumn.ColumnName)
                Me.Item(dt750_215.DatVarColumn) = obj
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Dim obj As Object = Me.Item(dt750_215.OraVarColumn)
                Dim val As String = GetFieldString(obj, dt750_215.OraVarColumn.ColumnName)
                Me.Item(dt750_215.OraVarColumn) = obj
                Return val
            End Get
            Set(ByVal Value As String)
                Dim obj As Object = Me.Item(dt750_215.OraVarColumn)
                SetField(obj, Value, dt750_215.OraVarColumn.ColumnName)
                Me.Item(dt750_215.OraVarColumn) = obj
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Dim obj As Object = Me.Item(dt750_215.FlagEditColumn)
                Dim val As String = GetFieldString(obj, dt750_215.FlagEditColumn.ColumnName)
                Me.Item(dt750_215.FlagEditColumn) = obj
                Return val
            End Get
            Set(ByVal Value As String)
                Dim obj As Object = Me.Item(dt750_215.FlagEditColumn)
                SetField(obj, Value, dt750_215.FlagEditColumn.ColumnName)
                Me.Item(dt750_215.FlagEditColumn) = obj
            End Set
        End Property

        Public Property ChiavePadreDic() As String
            Get
                Dim obj As Object = Me.Item(dt750_215.ChiavePadreDicColumn)
                Dim val As String = GetFieldString(obj, dt750_215.ChiavePadreDicColumn.ColumnName)
                Me.Item(dt750_215.ChiavePadreDicColumn) = obj
                Return val
            End Get
            Set(ByVal Value As String)
                Dim obj As Object = Me.Item(dt750_215.ChiavePadreDicColumn)
                SetField(obj, Value, dt750_215.ChiavePadreDicColumn.ColumnName)
                Me.Item(dt750_215.ChiavePadreDicColumn) = obj
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Dim obj As Object = Me.Item(dt750_215.ChiavePadreCustomColumn)
                Dim val As String = GetFieldString(obj, dt750_215.ChiavePadreCustomColumn.ColumnName)
                Me.Item(dt750_215.ChiavePadreCustomColumn) = obj
                Return val
            End Get
            Set(ByVal Value As String)
                Dim obj As Object = Me.Item(dt750_215.ChiavePadreCustomColumn)
                SetField(obj, Value, dt750_215.ChiavePadreCustomColumn.ColumnName)
                Me.Item(dt750_215.ChiavePadreCustomColumn) = obj
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Dim obj As Object = Me.Item(dt750_215.ChiaveCustomColumn)
                Dim val As String = GetFieldString(obj, dt750_215.ChiaveCustomColumn.ColumnName)
                Me.Item(dt750_215.ChiaveCustomColumn) = obj
                Return val
            End Get
            Set(ByVal Value As String)
                Dim obj As Object = Me.Item(dt750_215.ChiaveCustomColumn)
                SetField(obj, Value, dt750_215.ChiaveCustomColumn.ColumnName)
                Me.Item(dt750_215.ChiaveCustomColumn) = obj
            End Set
        End Property

        Public Property CodZES() As String
            Get
                Dim obj As Object = Me.Item(dt750_215.CodZESColumn)
                Dim val As String = GetFieldString(obj, dt750_215.CodZESColumn.ColumnName)
                Me.Item(dt750_215.CodZESColumn) = obj
                Return val
            End Get
            Set(ByVal Value As String)
                Dim obj As Object = Me.Item(dt750_215.CodZESColumn)
                SetField(obj, Value, dt750_215.CodZESColumn.ColumnName)
                Me.Item(dt750_215.CodZESColumn) = obj
            End Set
        End Property

        Public Property AnnoAgev() As String
            Get
                Dim obj As Object = Me.Item(dt750_215.AnnoAgevColumn)
                Dim val As String = GetFieldString(obj, dt750_215.AnnoAgevColumn.ColumnName)
                Me.Item(dt750_215.AnnoAgevColumn) = obj
                Return val
            End Get
            Set(ByVal Value As String)
                Dim obj As Object = Me.Item(dt750_215.AnnoAgevColumn)
                SetField(obj, Value, dt750_215.AnnoAgevColumn.ColumnName)
                Me.Item(dt750_215.AnnoAgevColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' The parameterless form is the same read as PerImp1(False), and writes go through
        ''' SetField with the Long value.
        ''' </summary>
        Public Property PerImp1() As Long
            Get
                Dim obj As Object = Me.Item(dt750_215.PerImp1Column)
                Dim val As Long = GetFieldlong(obj, dt750_215.PerImp1Column.ColumnName, False)
                Me.Item(dt750_215.PerImp1Column) = obj
                Return val
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me.Item(dt750_215.PerImp1Column)
                SetField(obj, Value, dt750_215.PerImp1Column.ColumnName)
                Me.Item(dt750_215.PerImp1Column) = obj
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that passes bolNegative through to GetFieldlong; its effect on the
        ''' result is decided there, and the plain PerImp1 property always passes False.
        ''' </summary>
        Public ReadOnly Property PerImp1(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me.Item(dt750_215.PerImp1Column)
                Dim val As Long = GetFieldlong(obj, dt750_215.PerImp1Column.ColumnName, bolNegative)
                Me.Item(dt750_215.PerImp1Column) = obj
                Return val
            End Get
        End Property

        Public Property PerImp2() As Long
            Get
                Dim obj As Object = Me.Item(dt750_215.PerImp2Column)
                Dim val As Long = GetFieldlong(obj, dt750_215.PerImp2Column.ColumnName, False)
                Me.Item(dt750_215.PerImp2Column) = obj
                Return val
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me.Item(dt750_215.PerImp2Column)
                SetField(obj, Value, dt750_215.PerImp2Column.ColumnName)
                Me.Item(dt750_215.PerImp2Column) = obj
            End Set
        End Property

        ''' <summary>
        ''' The same read-only pattern repeats for PerImp2 through PerImp7, each differing only in
        ''' the column it reads.
        ''' </summary>
        Public ReadOnly Property PerImp2(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me.Item(dt750_215.PerImp2Column)
                Dim val As Long = GetFieldlong(obj, dt750_215.PerImp2Column.ColumnName, bolNegative)
                Me.Item(dt750_215.PerImp2Column) = obj
                Return val
            End Get
        End Property

        Public Property PerImp3() As Long
            Get
                Dim obj As Object = Me.Item(dt750_215.PerImp3Column)
                Dim val As Long = GetFieldlong(obj, dt750_215.PerImp3Column.ColumnName, False)
                Me.Item(dt750_215.PerImp3Column) = obj
                Return val
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me.Item(dt750_215.PerImp3Column)
                SetField(obj, Value, dt750_215.PerImp3Column.ColumnName)
                Me.Item(dt750_215.PerImp3Column) = obj
            End Set
        End Property

        Public ReadOnly Property PerImp3(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me.Item(dt750_215.PerImp3Column)
                Dim val As Long = GetFieldlong(obj, dt750_215.PerImp3Column.ColumnName, bolNegative)
                Me.Item(dt750_215.PerImp3Column) = obj
                Return val
            End Get
        End Property

        Public Property PerImp4() As Long
            Get
                Dim obj As Object = Me.Item(dt750_215.PerImp4Column)
                Dim val As Long = GetFieldlong(obj, dt750_215.PerImp4Column.ColumnName, False)
                Me.Item(dt750_215.PerImp4Column) = obj
                Return val
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me.Item(dt750_215.PerImp4Column)
                SetField(obj, Value, dt750_215.PerImp4Column.ColumnName)
                Me.Item(dt750_215.PerImp4Column) = obj
            End Set
        End Property

        Public ReadOnly Property PerImp4(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me.Item(dt750_215.PerImp4Column)
                Dim val As Long = GetFieldlong(obj, dt750_215.PerImp4Column.ColumnName, bolNegative)
                Me.Item(dt750_215.PerImp4Column) = obj
                Return val
            End Get
        End Property

        Public Property PerImp5() As Long
            Get
                Dim obj As Object = Me.Item(dt750_215.PerImp5Column)
                Dim val As Long = GetFieldlong(obj, dt750_215.PerImp5Column.ColumnName, False)
                Me.Item(dt750_215.PerImp5Column) = obj
                Return val
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me.Item(dt750_215.PerImp5Column)
                SetField(obj, Value, dt750_215.PerImp5Column.ColumnName)
                Me.Item(dt750_215.PerImp5Column) = obj
            End Set
        End Property

        Public ReadOnly Property PerImp5(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me.Item(dt750_215.PerImp5Column)
                Dim val As Long = GetFieldlong(obj, dt750_215.PerImp5Column.ColumnName, bolNegative)
                Me.Item(dt750_215.PerImp5Column) = obj
                Return val
            End Get
        End Property

        Public Property PerImp6() As Long
            Get
                Dim obj As Object = Me.Item(dt750_215.PerImp6Column)
                Dim val As Long = GetFieldlong(obj, dt750_215.PerImp6Column.ColumnName, False)
                Me.Item(dt750_215.PerImp6Column) = obj
                Return val
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me.Item(dt750_215.PerImp6Column)
                SetField(obj, Value, dt750_215.PerImp6Column.ColumnName)
                Me.Item(dt750_215.PerImp6Column) = obj
            End Set
        End Property

        Public ReadOnly Property PerImp6(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me.Item(dt750_215.PerImp6Column)
                Dim val As Long = GetFieldlong(obj, dt750_215.PerImp6Column.ColumnName, bolNegative)
                Me.Item(dt750_215.PerImp6Column) = obj
                Return val
            End Get
        End Property

        Public Property PerImp7() As Long
            Get
                Dim obj As Object = Me.Item(dt750_215.PerImp7Column)
                Dim val As Long = GetFieldlong(obj, dt750_215.PerImp7Column.ColumnName, False)
                Me.Item(dt750_215.PerImp7Column) = obj
                Return val
            End Get
            Set(ByVal Value As Long)
                Dim obj As Object = Me.Item(dt750_215.PerImp7Column)
                SetField(obj, Value, dt750_215.PerImp7Column.ColumnName)
                Me.Item(dt750_215.PerImp7Column) = obj
            End Set
        End Property

        Public ReadOnly Property PerImp7(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me.Item(dt750_215.PerImp7Column)
                Dim val As Long = GetFieldlong(obj, dt750_215.PerImp7Column.ColumnName, bolNegative)
                Me.Item(dt750_215.PerImp7Column) = obj
                Return val
            End Get
        End Property

        ''' <summary>
        ''' Sys_NumArc is part of the primary key, so changing it on a row that is in the table is
        ''' checked for uniqueness against the other rows' five-part keys.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Dim obj As Object = Me.Item(dt750_215.Sys_NumArcColumn)
                Dim val As String = GetFieldString(obj, dt750_215.Sys_NumArcColumn.ColumnName)
                Me.Item(dt750_215.Sys_NumArcColumn) = obj
                Return val
            End Get
            Set(ByVal Value As String)
                Dim obj As Object = Me.Item(dt750_215.Sys_NumArcColumn)
                SetField(obj, Value, dt750_215.Sys_NumArcColumn.ColumnName)
                Me.Item(dt750_215.Sys_NumArcColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' Sys_Identity is normally filled by auto-increment when the row is created. Setting it by
        ''' hand is still allowed, but the new value must keep the five-part key unique.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Dim obj As Object = Me.Item(dt750_215.Sys_IdentityColumn)
                ' The Int32 column value is converted through GetFieldInt, the integer counterpart
                ' of GetFieldString and GetFieldlong.
                Dim val As Integer = GetFieldInt(obj, dt750_215.Sys_IdentityColumn.ColumnName)
                Me.Item(dt750_215.Sys_IdentityColumn) = obj
                Return val
            End Get
            Set(ByVal Value As Integer)
                Dim obj As Object = Me.Item(dt750_215.Sys_IdentityColumn)
                SetField(obj, Value, dt750_215.Sys_IdentityColumn.ColumnName)
                Me.Item(dt750_215.Sys_IdentityColumn) = obj
            End Set
        End Property

        ''' <summary>
        ''' Sys_NumDic is not part of the key but rejects nulls, so a row needs it assigned through
        ''' this setter before it can be added to the table.
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                Dim obj As Object = Me.Item(dt750_215.Sys_NumDicColumn)
                Dim val As Integer = GetFieldInt(obj, dt750_215.Sys_NumDicColumn.ColumnName)
                Me.Item(dt750_215.Sys_NumDicColumn) = obj
                Return val
            End Get
            Set(ByVal Value As Integer)
                Dim obj As Object = Me.Item(dt750_215.Sys_NumDicColumn)
                ' As in every setter, the column receives obj only after SetField has run, and the
                ' write is checked against the column's null rule and the table constraints.
                SetField(obj, Value, dt750_215.Sys_NumDicColumn.ColumnName)
                Me.Item(dt750_215.Sys_NumDicColumn) = obj
            End Set
        End Property

    End Class

#End Region

End Class
