' Defines a typed DataSet with one table named 750_165. A nested table class declares its fourteen
' columns and a five-column primary key. A nested row class exposes each column as a property that
' goes through helper methods of the base row type. A new instance builds the schema in InitClass,
' while a deserialized instance rebuilds it from the serialized XML schema. The dataset, the table
' and every typed row keep references to the typed table or its columns, so whenever the table is
' created without InitClass (deserialization, Clone), InitVars must run before any typed member is
' used.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' Typed container for the 750_165 table, serializable so it can be persisted or sent and rebuilt
''' through the protected serialization constructor.
''' </summary>
<Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_165
    Inherits DataSetBase

    ''' <summary>
    ''' Cached reference to the typed table, returned by the _750_165 property; it stays Nothing if
    ''' a deserialized schema had no table of that name.
    ''' </summary>
    Private dt750_165 As _750_165DataTable

    ''' <summary>
    ''' A fresh instance gets its schema only from InitClass, so the table and all its columns exist
    ''' as soon as the constructor returns.
    ''' </summary>
    Public Sub New()
        InitClass()
    End Sub
    ''' <summary>
    ''' Rebuilds the dataset from serialized data: the schema string, when present, supplies the
    ''' tables and their settings, and the row data is loaded afterwards.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)

        ' Upgrade codice usando classe DataSet attuale
        Dim ds As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        ' Without a serialized schema, the standard schema is built from scratch instead, so the
        ' dataset still has its typed table.
        If Not ds Is Nothing Then
            Dim tmpDs As New DataSet()
            tmpDs.ReadXmlSchema(New XmlTextReader(New IO.StringReader(ds)))
            If Not tmpDs.Tables("750_165") Is Nothing Then
                ' The typed table is added before Merge so that Merge, which matches tables by
                ' name, fills this typed instance; otherwise Merge would add a plain DataTable and
                ' the cast in InitVars would throw InvalidCastException.
                Me.Tables.Add(New _750_165DataTable(tmpDs.Tables("750_165")))
            End If
            Me.DataSetName = tmpDs.DataSetName
            Me.EnforceConstraints = tmpDs.EnforceConstraints
            ' MissingSchemaAction.Add copies the columns and constraints of the schema-only
            ' dataset into the typed table, which starts empty. The False argument means
            ' preserveChanges is off, although there are no rows yet to preserve.
            Me.Merge(tmpDs, False, System.Data.MissingSchemaAction.Add)
            ' Column fields can only be bound after Merge has created the columns, so this call
            ' must follow Merge.
            InitVars()
        Else
            Me.InitClass()
        End If
        ' Called last, once the tables exist, so the serialized rows have a schema to load into.
        Me.GetSerializationData(info, context)

    End Sub

    ''' <summary>
    ''' Binds the cached table and its column fields by name; needed after any path that builds the
    ''' schema without InitClass.
    ''' </summary>
    Friend Sub InitVars()
        dt750_165 = CType(Tables("750_165"), _750_165DataTable)

        ' Tables("750_165") returns Nothing when the table is missing, and the guard avoids
        ' calling InitVars on it.
        If dt750_165 IsNot Nothing Then
            dt750_165.InitVars()
        End If

    End Sub

    ''' <summary>
    ''' Builds the schema for a new instance and keeps the table reference in the field, so InitVars
    ''' isn't needed on this path.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_165"
        Me.EnforceConstraints = True

        dt750_165 = New _750_165DataTable()
        Me.Tables.Add(dt750_165)

    End Sub

    ''' <summary>
    ''' Returning False keeps design-time serialization from writing the Tables collection, because
    ''' the constructors rebuild it.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Relations are likewise left out of design-time serialization; the dataset defines none.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns the first table whose runtime type is exactly objtype; a subclass of objtype doesn't
    ''' match. It returns Nothing when no table matches.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim tbl As DataTable
        Dim obj As Object

        For Each obj In Me.Tables
            tbl = CType(obj, DataTable)
            If Object.Equals(tbl.GetType(), objtype) Then
                Return CType(tbl, DataTableBase)
            End If
        Next

        Return Nothing

    End Function

    Public ReadOnly Property _750_165() As _750_165DataTable
        Get
            Return dt750_165
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the schema into a new ds750_165, and InitVars then points the clone's
    ''' field at the clone's own table instead of leaving it unset.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_165 = CType(MyBase.Clone, ds750_165)

        cln.InitVars()

        Return cln
    End Function

    ''' <summary>
    ''' Typed table for 750_165: it owns the column definitions, the primary key and the factory
    ''' that makes NewRow return _750_165Row objects.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_165DataTable
        Inherits DataTableBase
        Implements IEnumerable

        ''' <summary>
        ''' Column fields are set either by InitClass or, after deserialization or cloning, by
        ''' InitVars; the typed row properties read columns through them.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcTipoRedd As DataColumn
        Private dcCodEst As DataColumn
        Private dcRedd As DataColumn
        Private dcAliq As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Both constructors set the same metadata properties of the base table. Only this one
        ''' builds the columns, so it is the one used for a fresh dataset.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_165")
            InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = CType(0, Short)
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' InitClass is not called here, so the table starts with no columns. Bridator columns come
        ''' from the following Merge, and InitVars binds the column fields afterwards.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = CType(0, Short)
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Columns are looked up by name. A column missing from a deserialized schema leaves
        ''' bridator field as Nothing, and the typed accessors for it then fail.
        ''' </summary>
        Friend Sub InitVars()
            dcFLAG = MyBase.Columns("FLAG")
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
            dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcTipoRedd = MyBase.Columns("TipoRedd")
            dcCodEst = MyBase.Columns("CodEst")
            dcRedd = MyBase.Columns("Redd")
            dcAliq = MyBase.Columns("Aliq")
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

        Private Sub InitClass()

            ' MaxLength on string columns is checked by the DataTable, so assigning a longer
            ' string raises an exception; FLAG takes at most one character.
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)

            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)

            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)

            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)

            dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreDic.MaxLength = 4
            ' The PK extended property only tags the column's metadata; the key itself is the
            ' constraint added at the end of this method.
            dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreDic)

            dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreCustom.MaxLength = 3
            dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreCustom)

            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)

            dcTipoRedd = New DataColumn("TipoRedd", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcTipoRedd.MaxLength = 1
            MyBase.Columns.Add(dcTipoRedd)

            dcCodEst = New DataColumn("CodEst", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodEst.MaxLength = 3
            MyBase.Columns.Add(dcCodEst)

            ' Redd and Aliq are numeric and have no MaxLength; their typed properties read through
            ' GetFieldlong and GetFieldDec.
            dcRedd = New DataColumn("Redd", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedd)

            dcAliq = New DataColumn("Aliq", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcAliq)

            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)

            ' Autoincrement numbering starts at 1 and rises by 1 per new row, so three rows made
            ' in turn get 1, 2 and 3 unless a value is set explicitly.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = CType(1, Long)
            dcSys_Identity.AutoIncrementStep = CType(1, Long)
            MyBase.Columns.Add(dcSys_Identity)

            ' Sys_NumDic has no default and rejects DBNull, so a row must be given a value before
            ' it is added to the table, or Add throws.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)

            ' The last argument makes this constraint the primary key. FindByKey relies on that,
            ' and bridator arguments must follow this column order.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_165", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))

        End Sub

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

        Public ReadOnly Property TipoReddColumn() As DataColumn
            Get
                Return dcTipoRedd
            End Get
        End Property

        Public ReadOnly Property CodEstColumn() As DataColumn
            Get
                Return dcCodEst
            End Get
        End Property

        Public ReadOnly Property ReddColumn() As DataColumn
            Get
                Return dcRedd
            End Get
        End Property

        Public ReadOnly Property AliqColumn() As DataColumn
            Get
                Return dcAliq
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
        ''' Rows.Count also counts rows marked Deleted until changes are accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at index to the typed row; an index outside 0 to Count-1 throws from Rows.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_165Row
            Get
                Return CType(Rows(index), _750_165Row)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            Dim cln As _750_165DataTable = CType(MyBase.Clone, _750_165DataTable)

            ' The clone's column fields are rebound to bridator own columns; otherwise the typed
            ' rows of the clone would read the source table's columns.
            cln.InitVars()

            Return cln
        End Function

        ''' <summary>
        ''' The new row is detached and gets its next Sys_Identity at once; it joins the table only
        ''' through Add_750_165Row, which is when null and key checks apply.
        ''' </summary>
        Public Function New_750_165Row() As _750_165Row
            Return CType(NewRow(), _750_165Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the table outright instead of marking it Deleted, so no
        ''' pending deletion remains for later updates.
        ''' </summary>
        Public Sub Remove_750_165Row(ByVal row As _750_165Row)
            MyBase.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding checks the primary key and the non-null columns, so a duplicate key or a missing
        ''' Sys_NumDic makes this call throw.
        ''' </summary>
        Public Sub Add_750_165Row(ByVal row As _750_165Row)
            MyBase.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Lets For Each walk the rows; each item is a _750_165Row, because NewRowFromBuilder
        ''' creates every row.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The DataTable calls this for every new row, so NewRow, loading and merging all produce
        ''' _750_165Row instances.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_165Row(builder)
        End Function

        ''' <summary>
        ''' Tells the DataTable which row type to use when it builds typed row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_165Row)
        End Function

        ''' <summary>
        ''' Arguments go to Rows.Find in the column order of the primary key constraint. It returns
        ''' Nothing when no row has all five values, for example a correct set of strings with a
        ''' Sys_Identity that no row holds.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_165Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_165Row)
        End Function
    End Class

    ''' <summary>
    ''' Typed row: each property gives the helper methods of the base row the current value and the
    ''' column name, using columns from the cached table.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_165Row
        Inherits DataRowBase

        Private dt750_165 As _750_165DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The row caches bridator table once. Every typed property reads bridator columns
            ' through this reference.
            dt750_165 = CType(Me.Table, _750_165DataTable)
        End Sub

        ''' <summary>
        ''' The getter passes the raw value and the column name to GetFieldString; the setter passes
        ''' the current value, the new value and the column name to SetField, and all string columns
        ''' follow this pattern.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_165.FLAGColumn), dt750_165.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_165.FLAGColumn), Value, dt750_165.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_165.DatVarColumn), dt750_165.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_165.DatVarColumn), Value, dt750_165.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_165.OraVarColumn), dt750_165.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_165.OraVarColumn), Value, dt750_165.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_165.FlagEditColumn), dt750_165.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_165.FlagEditColumn), Value, dt750_165.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreDic() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_165.ChiavePadreDicColumn), dt750_165.ChiavePadreDicColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_165.ChiavePadreDicColumn), Value, dt750_165.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_165.ChiavePadreCustomColumn), dt750_165.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_165.ChiavePadreCustomColumn), Value, dt750_165.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_165.ChiaveCustomColumn), dt750_165.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_165.ChiaveCustomColumn), Value, dt750_165.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property TipoRedd() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_165.TipoReddColumn), dt750_165.TipoReddColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' The value must be a substring of the allowed list. "C" passes, while "Z" shows a
                ' message box and leaves the field unchanged with no exception thrown.
                If Not " |A|B|C|D|E|F|G|H".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoRedd della tabella 750_165", Value.ToString))
                    Exit Property
                End If
                MyBase.SetField(MyBase.Item(dt750_165.TipoReddColumn), Value, dt750_165.TipoReddColumn.ColumnName)
            End Set
        End Property

        Public Property CodEst() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_165.CodEstColumn), dt750_165.CodEstColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_165.CodEstColumn), Value, dt750_165.CodEstColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Without an argument, Redd reads with the negative flag set to False; the overload below
        ''' lets the caller choose the flag.
        ''' </summary>
        Public Property Redd() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_165.ReddColumn), dt750_165.ReddColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_165.ReddColumn), Value, dt750_165.ReddColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same read as Redd, with bolNegative passed straight through to GetFieldlong.
        ''' </summary>
        Public ReadOnly Property Redd(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_165.ReddColumn), dt750_165.ReddColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Aliq() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_165.AliqColumn), dt750_165.AliqColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_165.AliqColumn), Value, dt750_165.AliqColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same read as Aliq, with bolNegative passed straight through to GetFieldDec.
        ''' </summary>
        Public ReadOnly Property Aliq(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_165.AliqColumn), dt750_165.AliqColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_165.Sys_NumArcColumn), dt750_165.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(dt750_165.Sys_NumArcColumn), Value, dt750_165.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Setting this replaces the autoincrement value, and because the column is part of the
        ''' primary key, a value that repeats another row's full key makes the table reject the
        ''' change.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(dt750_165.Sys_IdentityColumn), dt750_165.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetField(MyBase.Item(dt750_165.Sys_IdentityColumn), Value, dt750_165.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Because the column rejects DBNull, this setter is the way to give a new row a valid
        ''' Sys_NumDic before it is added.
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(dt750_165.Sys_NumDicColumn), dt750_165.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetField(MyBase.Item(dt750_165.Sys_NumDicColumn), Value, dt750_165.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
