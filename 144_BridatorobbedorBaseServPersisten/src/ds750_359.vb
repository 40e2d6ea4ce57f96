' Defines a typed DataSet holding one table named "750_359", along with a nested typed table class
' and a typed row class. A new set gets the table and its thirteen columns from InitClass. A set
' rebuilt from serialization info instead takes its columns from an XML schema merged into an
' empty wrapper table. After any path that replaces or copies columns (deserialization or Clone),
' InitVars must run so the cached column fields point at the live columns. Row properties reach
' their values through the table's column accessors, so the table's fields must be bound before
' rows are read or written.
Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.ComponentModel
''' <summary>
''' Serializable lets the set travel through the SerializationInfo constructor below, and
''' DebuggerStepThrough makes the debugger step over this code.
''' </summary>
<Serializable()> _
<System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_359
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    ''' <summary>
    ''' Typed handle to the one table, set by InitClass or InitVars. It stays Nothing when InitVars
    ''' finds no table named "750_359".
    ''' </summary>
    Private dt750_359 As _750_359DataTable
    ''' <summary>
    ''' Builds a fresh set with an empty table and the full column layout from InitClass.
    ''' </summary>
    Public Sub New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Rebuilds the set from serialization info, and the schema string decides the path. With a
    ''' schema, the table structure comes from it; with Nothing, InitClass builds the default
    ''' layout. A missing "XmlSchema" entry makes GetValue throw instead of taking the Nothing path.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = (CType(info.GetValue("XmlSchema", GetType(System.String)), String))
        If strSchema IsNot Nothing Then
            Dim ds As DataSet = New DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' Only a table with exactly this name gets the typed wrapper. Otherwise the Merge
            ' below adds the schema's tables as plain tables and the typed field stays Nothing.
            If ds.Tables("750_359") IsNot Nothing Then
                ' The wrapper created here takes only the table name. Bridator columns arrive through
                ' the Merge below.
                Me.Tables.Add(New _750_359DataTable(ds.Tables("750_359")))
            End If
            ' Copying these from the schema's set keeps the rebuilt set matching the serialized
            ' one instead of keeping DataSet defaults.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The wrapper must already be in Tables here, because Merge matches tables by name and
            ' so puts the schema's columns into the typed table instead of a new plain one.
            ' MissingSchemaAction.Add is what creates those columns, since the wrapper starts with
            ' none.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Runs after Merge because only then do the columns exist for the field lookups.
            InitVars()
        Else
            InitClass()
        End If
        ' Reads the rest of the serialized data into the tables, which must already be in place
        ' with their columns.
        MyBase.GetSerializationData(info, context)
    End Sub
    ''' <summary>
    ''' Rebinds the cached table field and, through it, the table's column fields to whatever is
    ''' currently in Tables. Call it after anything that replaces the table or its columns.
    ''' </summary>
    Friend Sub InitVars()
        Me.dt750_359 = CType(Me.Tables("750_359"), _750_359DataTable)
        If dt750_359 IsNot Nothing Then
            dt750_359.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Default layout: names the set, turns constraint checking on, and adds the one typed table,
    ''' whose own InitClass creates its columns and key.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_359"
        Me.EnforceConstraints = True
        Me.dt750_359 = New _750_359DataTable
        Me.Tables.Add(Me.dt750_359)
    End Sub

    ''' <summary>
    ''' Returning False keeps the Tables and Relations collections out of component serialization;
    ''' the constructors rebuild the table instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns the first table whose runtime type is exactly objtype, so a subclass of objtype does
    ''' not match, and Nothing comes back when no table matches. Passing GetType(_750_359DataTable)
    ''' yields the same object as the _750_359 property once InitVars has run.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        Dim dtb As DataTable
        For Each dtb In Me.Tables
            If dtb.GetType.Equals(objtype) Then
                Return dtb
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the cached field rather than looking the table up again, so it is only as current as
    ''' the last InitClass or InitVars call.
    ''' </summary>
    Public ReadOnly Property _750_359() As _750_359DataTable
        Get
            Return dt750_359
        End Get
    End Property
    ''' <summary>
    ''' The cloned set must have bridator typed table field bound to bridator own table, which InitVars does
    ''' after the base copy.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        ' The cast holds because the base clone creates an instance of the same runtime type.
        Dim result As ds750_359 = CType(MyBase.Clone, ds750_359)
        result.InitVars()
        Return result
    End Function
    ''' <summary>
    ''' Typed table that owns the column layout, the five-column primary key and typed row creation.
    ''' Enumerating it yields its rows.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_359DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Cached column references used by the public column properties and, through them, by
        ''' every row property. InitClass sets them and InitVars rebinds them.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcChiaveMov As DataColumn
        Private dcAliCampione As DataColumn
        Private dcImpCampione As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn
        ''' <summary>
        ''' Used for a new set: InitClass creates the columns, then the base settings shared with
        ''' the other constructor are applied. A change to these settings must be made in both
        ''' constructors.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_359")
            InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub
        ''' <summary>
        ''' Applies the same base settings as the parameterless constructor but skips InitClass. The
        ''' column fields therefore stay Nothing until InitVars runs after the columns are merged
        ''' in.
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
        ''' Each lookup is by column name, and a missing column leaves bridator field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            ' Runs both after deserialization and after Clone. A column renamed in InitClass must
            ' be renamed here too, or its accessor returns Nothing.
            dcFLAG = MyBase.Columns("FLAG")
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
            dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcChiaveMov = MyBase.Columns("ChiaveMov")
            dcAliCampione = MyBase.Columns("AliCampione")
            dcImpCampione = MyBase.Columns("ImpCampione")
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

        ''' <summary>
        ''' Builds the thirteen columns in a fixed order and then the key constraint, which must
        ''' come last because it refers to the key column fields.
        ''' </summary>
        Private Sub InitClass()
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' MaxLength is checked on assignment: FLAG takes one character, so "A" is accepted
            ' while setting "AB" raises an error.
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
            ' The "PK" extended property is metadata on the column; the table's key is enforced by
            ' the constraint added at the end of this method.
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
            dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveMov.MaxLength = 4
            dcChiaveMov.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveMov)
            dcAliCampione = New DataColumn("AliCampione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAliCampione.MaxLength = 6
            MyBase.Columns.Add(dcAliCampione)
            ' ImpCampione is the one 64-bit column and has no MaxLength, which applies only to
            ' string columns.
            dcImpCampione = New DataColumn("ImpCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcImpCampione)
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
            ' Sys_Identity numbers new rows automatically: with seed 1 and step 1, the first row
            ' gets 1, the second 2, and so on. It is not part of the key.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_NumDic has no default and disallows null, so it must be set before the row is
            ' added, or the add fails.
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)
            ' The final True makes this the table's primary key over ChiavePadreDic,
            ' ChiavePadreCustom, ChiaveCustom, ChiaveMov and Sys_NumArc, in that order. It forbids
            ' null in those columns and rejects a second row with the same five values. FindByKey
            ' depends on this key and on this column order.
            MyBase.Constraints.Add(New UniqueConstraint("Uqc750_359", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcChiaveMov, dcSys_NumArc}, True))
        End Sub
        ''' <summary>
        ''' Each accessor returns its cached field, which stays Nothing after the constructor taking
        ''' a DataTable until InitVars runs.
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
        ''' Counts every row in the collection, including rows marked Deleted whose changes have not
        ''' yet been accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' Indexes the row collection directly, so an index outside 0 to Count - 1 throws
        ''' IndexOutOfRangeException. The cast holds because rows are created through
        ''' NewRowFromBuilder.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_359Row
            Get
                Return CType(MyBase.Rows(index), _750_359Row)
            End Get
        End Property

        ''' <summary>
        ''' The base clone copies the schema into a new instance. InitVars then points the clone's
        ''' fields at its own columns, so its accessors do not return the source table's columns.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim result As _750_359DataTable = CType(MyBase.Clone, _750_359DataTable)
            result.InitVars()
            Return result
        End Function

        ''' <summary>
        ''' The new row is detached and gets its defaults, including the next Sys_Identity value. It
        ''' joins the table only through Add_750_359Row.
        ''' </summary>
        Public Function New_750_359Row() As _750_359Row
            Return CType(MyBase.NewRow, _750_359Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once instead of marking it Deleted,
        ''' so the removal is not kept as a pending change.
        ''' </summary>
        Public Sub Remove_750_359Row(ByVal row As _750_359Row)
            MyBase.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' With constraints enforced, the add checks the key and the non-null columns, so a
        ''' duplicate five-value key or an unset Sys_NumDic fails here.
        ''' </summary>
        Public Sub Add_750_359Row(ByVal row As _750_359Row)
            MyBase.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates the underlying row collection, so items come back as Object and must be cast
        ''' to _750_359Row.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function
        ''' <summary>
        ''' Hooks the base row factory, so NewRow and row loading create _750_359Row objects. This
        ''' is what lets the casts in Item, New_750_359Row and FindByKey succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_359Row(builder)
        End Function
        ''' <summary>
        ''' Reports the typed row class to the base table, which uses it when it builds row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_359Row)
        End Function
        ''' <summary>
        ''' Arguments go to Rows.Find in the key's column order. For example, FindByKey("A1", "B1",
        ''' "C1", "D1", "001") matches only a row holding all five values and returns Nothing when
        ''' none does.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As System.String, ByVal ChiavePadreCustom As System.String, ByVal ChiaveCustom As System.String, ByVal ChiaveMov As System.String, ByVal Sys_NumArc As System.String) As _750_359Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_359Row)
        End Function
    End Class


    ''' <summary>
    ''' Typed row in which each property reads or writes one column through the base field helpers,
    ''' reaching that column through the owning table's accessor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_359Row
        Inherits DataRowBase
        Private dt750_359 As ds750_359._750_359DataTable
        ''' <summary>
        ''' Caches the owning table so the properties can reach bridator typed column accessors.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            dt750_359 = CType(Me.Table, _750_359DataTable)
        End Sub
        ''' <summary>
        ''' Each getter and setter goes through the cached table's column accessor, so that table's
        ''' InitVars must have run for these calls to reach a real column.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(dt750_359.FLAGColumn)
            End Get
            Set(ByVal value As String)
                Me.SetField(dt750_359.FLAGColumn, value)
            End Set
        End Property
        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(dt750_359.DatVarColumn)
            End Get
            Set(ByVal value As String)
                Me.SetField(dt750_359.DatVarColumn, value)
            End Set
        End Property
        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(dt750_359.OraVarColumn)
            End Get
            Set(ByVal value As String)
                Me.SetField(dt750_359.OraVarColumn, value)
            End Set
        End Property
        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(dt750_359.FlagEditColumn)
            End Get
            Set(ByVal value As String)
                Me.SetField(dt750_359.FlagEditColumn, value)
            End Set
        End Property
        Public Property ChiavePadreDic() As String
            Get
                Return Me.GetFieldString(dt750_359.ChiavePadreDicColumn)
            End Get
            Set(ByVal value As String)
                Me.SetField(dt750_359.ChiavePadreDicColumn, value)
            End Set
        End Property
        Public Property ChiavePadreCustom() As String
            Get
                Return Me.GetFieldString(dt750_359.ChiavePadreCustomColumn)
            End Get
            Set(ByVal value As String)
                Me.SetField(dt750_359.ChiavePadreCustomColumn, value)
            End Set
        End Property
        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(dt750_359.ChiaveCustomColumn)
            End Get
            Set(ByVal value As String)
                Me.SetField(dt750_359.ChiaveCustomColumn, value)
            End Set
        End Property
        Public Property ChiaveMov() As String
            Get
                Return Me.GetFieldString(dt750_359.ChiaveMovColumn)
            End Get
            Set(ByVal value As String)
                Me.SetField(dt750_359.ChiaveMovColumn, value)
            End Set
        End Property
        Public Property AliCampione() As String
            Get
                Return Me.GetFieldString(dt750_359.AliCampioneColumn)
            End Get
            Set(ByVal value As String)
                Me.SetField(dt750_359.AliCampioneColumn, value)
            End Set
        End Property
        Public Property ImpCampione() As Long
            Get
                Return Me.GetFieldlong(dt750_359.ImpCampioneColumn)
            End Get
            Set(ByVal value As Long)
                Me.SetField(dt750_359.ImpCampioneColumn, value)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload of ImpCampione that passes bolNegative through to GetFieldlong;
        ''' writes go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property ImpCampione(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(dt750_359.ImpCampioneColumn, bolNegative)
            End Get
        End Property
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(dt750_359.Sys_NumArcColumn)
            End Get
            Set(ByVal value As String)
                Me.SetField(dt750_359.Sys_NumArcColumn, value)
            End Set
        End Property
        ''' <summary>
        ''' The column's auto-increment normally fills this value, and setting it by hand replaces
        ''' that number for this row.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(dt750_359.Sys_IdentityColumn)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(dt750_359.Sys_IdentityColumn, value)
            End Set
        End Property
        ''' <summary>
        ''' Must be set before Add_750_359Row, since its column disallows null.
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(dt750_359.Sys_NumDicColumn)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(dt750_359.Sys_NumDicColumn, value)
            End Set
        End Property
    End Class
End Class
