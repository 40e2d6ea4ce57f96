' Defines a typed DataSet with one table named 750_119, whose rows expose each column as a typed
' property that reads and writes through the base row's GetField and SetField helpers. Built in
' code, the dataset runs InitClass, which creates the table and all its columns. Rebuilt from
' serialization, it reads an XML schema string, merges that schema into itself and then calls
' InitVars, so the cached table and column fields point at the objects that now exist. The same
' rebinding follows Clone, because a cached field is only as current as the last InitVars call.
' Rows are keyed by a five-column unique constraint marked as primary key, and FindByKey searches
' on it.
Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_119
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    ''' <summary>
    ''' Cached reference to the typed table that the _750_119 property returns. InitClass sets it,
    ''' and InitVars resets it after deserialization or cloning; between those points it can refer
    ''' to a table that is no longer in Tables.
    ''' </summary>
    Private dt750_119 As _750_119DataTable

    Public Sub New()
        InitClass()
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' The schema string is the only thing that decides which path runs. A non-Nothing value
        ' rebuilds the structure from XML, and Nothing falls back to the column layout defined in
        ' code by InitClass.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Not (strSchema Is Nothing) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' Only a table named exactly 750_119 is turned into the typed class here. The Merge
            ' below brings any other table in the schema across as a plain DataTable.
            If Not (ds.Tables("750_119") Is Nothing) Then Me.Tables.Add(New _750_119DataTable(ds.Tables("750_119")))
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With MissingSchemaAction.Add, the columns from the schema are created in the empty
            ' typed table. The table constructor at 111 creates no columns of bridator own.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' This must follow Merge, because the typed table has no columns until Merge adds
            ' them, and InitVars looks each column up by name.
            Me.InitVars()
        Else
            InitClass()
        End If
        ' DataSet.GetSerializationData loads the serialized rows into the tables that already
        ' exist. It therefore has to run after the schema is in place on either branch.
        Me.GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()
        ' The cast yields Nothing when no table has this name, and the next line checks for that.
        ' A table with this name that is not the typed class makes the cast throw instead.
        dt750_119 = CType(Me.Tables("750_119"), _750_119DataTable)
        If Not (dt750_119 Is Nothing) Then dt750_119.InitVars()
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "ds750_119"
        ' With EnforceConstraints on, the unique key on the table is checked at the moment a row
        ' is added or a key field is changed, not later.
        Me.EnforceConstraints = True
        dt750_119 = New _750_119DataTable()
        Me.Tables.Add(dt750_119)
    End Sub

    ''' <summary>
    ''' Returning False for Tables and Relations keeps them out of design-time serialization. This
    ''' dataset carries its structure through the XmlSchema entry that the serialization constructor
    ''' reads.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Compares the exact runtime type of each table with objtype, so a subclass or base type does
    ''' not match. The first match is returned, and Nothing comes back when none matches. For
    ''' example, GetType(ds750_119._750_119DataTable) returns the typed table.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Dim Table As System.Data.DataTable
        For Each Table In Me.Tables
            If Equals(Table.GetType(), objtype) Then Return CType(Table, Bridator.Framework.Base.Serv_DefBase.DataTableBase)
        Next Table
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the cached field, not a fresh lookup, so the value is Nothing when deserialization
    ''' found no 750_119 table.
    ''' </summary>
    Public ReadOnly Property [_750_119]() As _750_119DataTable
        Get
            Return dt750_119
        End Get
    End Property

    ''' <summary>
    ''' The base clone builds bridator own tables, so the cached table field is rebound to the clone's
    ''' table. The clone holds structure only, no rows.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        ' The base clone copies structure only; rows are not carried over.
        Dim cln As ds750_119 = CType(MyBase.Clone, ds750_119)
        ' Without this call, the clone's _750_119 property could return a table object other than
        ' the one held in cln.Tables.
        cln.InitVars()
        Return cln
    End Function

    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_119DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column references cached for the row properties. Every typed getter and setter reaches
        ''' its column through these fields, so they must be bound before any row property is used.
        ''' </summary>
        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        Private dcChiavePadreDic As System.Data.DataColumn
        Private dcChiavePadreCustom As System.Data.DataColumn
        Private dcChiaveCustom As System.Data.DataColumn
        Private dcCalc_X As System.Data.DataColumn
        Private dcX_CodTrib As System.Data.DataColumn
        Private dcX_EccCre As System.Data.DataColumn
        Private dcX_CompF24 As System.Data.DataColumn
        Private dcX_Rimb As System.Data.DataColumn
        Private dcX_Comp As System.Data.DataColumn
        Private dcX_Cons As System.Data.DataColumn
        Private dcSys_NumArc As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
        Private dcSys_NumDic As System.Data.DataColumn

        ''' <summary>
        ''' The name passed to the base constructor is the name that the dataset and the
        ''' deserialization constructor look up. Both constructors then set the same five base-class
        ''' settings, so a table rebuilt from a schema carries the same values as one built in code.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_119")
            InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Only the name of the given table is used. No columns are copied here, and the column
        ''' fields stay Nothing until InitVars runs after Merge.
        ''' </summary>
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Binds the column fields by name after a clone or deserialization. A renamed column
        ''' leaves bridator field as Nothing, and every row accessor for it then fails.
        ''' </summary>
        Friend Sub InitVars()
            dcFLAG = MyBase.Columns("FLAG")
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
            dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcCalc_X = MyBase.Columns("Calc_X")
            dcX_CodTrib = MyBase.Columns("X_CodTrib")
            dcX_EccCre = MyBase.Columns("X_EccCre")
            dcX_CompF24 = MyBase.Columns("X_CompF24")
            dcX_Rimb = MyBase.Columns("X_Rimb")
            dcX_Comp = MyBase.Columns("X_Comp")
            dcX_Cons = MyBase.Columns("X_Cons")
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

        Private Sub InitClass()
            ' On each string column, MaxLength makes the column reject a longer value. For
            ' example, a 5-character DatVar is refused because bridator limit is 6.
            dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' A one-character limit: "A" is accepted, while "AB" is rejected with an exception
            ' when it is assigned.
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            dcDatVar = New System.Data.DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVar accepts up to 6 characters. A 6-character value is stored, and a 7-character
            ' value is refused.
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
            dcOraVar = New System.Data.DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
            dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
            dcChiavePadreDic = New System.Data.DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreDic.MaxLength = 4
            ' The PK extended property is set on the three Chiave columns only. Sys_NumArc and
            ' Sys_Identity belong to the unique key at the end of this method but do not carry
            ' this marker.
            dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreDic)
            dcChiavePadreCustom = New System.Data.DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreCustom.MaxLength = 3
            dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreCustom)
            dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)
            ' Numeric columns take no MaxLength, because that property applies only to string
            ' columns. Calc_X holds a 16-bit value, read and written as Short.
            dcCalc_X = New System.Data.DataColumn("Calc_X", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalc_X)
            dcX_CodTrib = New System.Data.DataColumn("X_CodTrib", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcX_CodTrib.MaxLength = 4
            MyBase.Columns.Add(dcX_CodTrib)
            ' The five X_ amount columns from here on are 64-bit. Their row getters pass a sign
            ' flag to GetFieldlong.
            dcX_EccCre = New System.Data.DataColumn("X_EccCre", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcX_EccCre)
            dcX_CompF24 = New System.Data.DataColumn("X_CompF24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcX_CompF24)
            dcX_Rimb = New System.Data.DataColumn("X_Rimb", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcX_Rimb)
            dcX_Comp = New System.Data.DataColumn("X_Comp", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcX_Comp)
            dcX_Cons = New System.Data.DataColumn("X_Cons", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcX_Cons)
            dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
            dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            ' Each NewRow takes the next number: three new rows on a fresh table receive 1, 2 and
            ' 3. A row that is created but never added still uses up its number.
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_NumDic has no default value, so adding a row without setting it throws
            ' NoNullAllowedException.
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)
            ' Passing True makes these five columns the table's PrimaryKey, which also forbids
            ' nulls in them and is what Rows.Find in FindByKey searches. Two rows that agree on
            ' all five values break the constraint.
            MyBase.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_119", New System.Data.DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcSys_NumArc, Me.dcSys_Identity}, True))
        End Sub

        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
            Get
                Return dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreDicColumn() As System.Data.DataColumn
            Get
                Return dcChiavePadreDic
            End Get
        End Property

        Public ReadOnly Property ChiavePadreCustomColumn() As System.Data.DataColumn
            Get
                Return dcChiavePadreCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property Calc_XColumn() As System.Data.DataColumn
            Get
                Return dcCalc_X
            End Get
        End Property

        Public ReadOnly Property X_CodTribColumn() As System.Data.DataColumn
            Get
                Return dcX_CodTrib
            End Get
        End Property

        Public ReadOnly Property X_EccCreColumn() As System.Data.DataColumn
            Get
                Return dcX_EccCre
            End Get
        End Property

        Public ReadOnly Property X_CompF24Column() As System.Data.DataColumn
            Get
                Return dcX_CompF24
            End Get
        End Property

        Public ReadOnly Property X_RimbColumn() As System.Data.DataColumn
            Get
                Return dcX_Rimb
            End Get
        End Property

        Public ReadOnly Property X_CompColumn() As System.Data.DataColumn
            Get
                Return dcX_Comp
            End Get
        End Property

        Public ReadOnly Property X_ConsColumn() As System.Data.DataColumn
            Get
                Return dcX_Cons
            End Get
        End Property

        Public ReadOnly Property Sys_NumArcColumn() As System.Data.DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As System.Data.DataColumn
            Get
                Return dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' Rows.Count includes rows in the Deleted state that have not been accepted yet.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Valid indexes run from 0 to Count - 1. A row in the Deleted state is returned, but
        ''' reading bridator fields throws.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_119Row
            Get
                Return CType(MyBase.Rows(index), _750_119Row)
            End Get
        End Property

        Public Overrides Function Clone() As System.Data.DataTable
            ' The base clone builds the new table's columns itself, so InitVars binds the clone's
            ' fields by name, in the same way the dataset's Clone rebinds its table.
            Dim cln As _750_119DataTable = CType(MyBase.Clone, _750_119DataTable)
            cln.InitVars()
            Return cln
        End Function

        Public Function New_750_119Row() As _750_119Row
            ' NewRowFromBuilder ensures that the row is a _750_119Row, so this cast holds. The row
            ' is detached until Add_750_119Row, yet its Sys_Identity is already assigned.
            Return CType(MyBase.NewRow, _750_119Row)
        End Function

        Public Sub Remove_750_119Row(ByVal row As _750_119Row)
            ' Rows.Remove deletes the row and accepts that change in one step. No Deleted row is
            ' left behind to record the removal.
            MyBase.Rows.Remove(row)
        End Sub

        Public Sub Add_750_119Row(ByVal row As _750_119Row)
            ' Adding checks the constraints. A duplicate five-column key throws
            ' ConstraintException, and a null in Sys_NumDic or in a key column throws
            ' NoNullAllowedException.
            MyBase.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Items come back typed as Object and include rows in the Deleted state. Callers cast
            ' each one to _750_119Row.
            Return MyBase.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' Every row that this table creates, whether by NewRow, by loading or by merging, goes
            ' through this factory. That is why the typed casts elsewhere succeed.
            Return New _750_119Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_119Row)
        End Function

        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_119Row
            ' The values must follow the column order of the unique constraint. For example,
            ' FindByKey("A1", "B", "C", "001", 5) looks for that exact five-value key and returns
            ' Nothing if no row has it.
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_119Row)
        End Function

    End Class

    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class _750_119Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        ''' <summary>
        ''' The owning typed table, held so that each property can reach its cached column without a
        ''' name lookup.
        ''' </summary>
        Private dt750_119 As _750_119DataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The builder ties the row to the table that created it, so Table is already set here
            ' and is of the typed class.
            Me.dt750_119 = CType(Me.Table, _750_119DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                ' Each getter passes the current raw value together with the column name to a base
                ' helper, which turns it into the property's type.
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_119.FLAGColumn), Me.dt750_119.FLAGColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_119.FLAGColumn), value, Me.dt750_119.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_119.DatVarColumn), Me.dt750_119.DatVarColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_119.DatVarColumn), value, Me.dt750_119.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_119.OraVarColumn), Me.dt750_119.OraVarColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_119.OraVarColumn), value, Me.dt750_119.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_119.FlagEditColumn), Me.dt750_119.FlagEditColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_119.FlagEditColumn), value, Me.dt750_119.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreDic() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_119.ChiavePadreDicColumn), Me.dt750_119.ChiavePadreDicColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_119.ChiavePadreDicColumn), value, Me.dt750_119.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_119.ChiavePadreCustomColumn), Me.dt750_119.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_119.ChiavePadreCustomColumn), value, Me.dt750_119.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_119.ChiaveCustomColumn), Me.dt750_119.ChiaveCustomColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_119.ChiaveCustomColumn), value, Me.dt750_119.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Calc_X is a Short to match the Int16 column, so values outside -32768 to 32767 cannot be
        ''' passed in.
        ''' </summary>
        Public Property Calc_X() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_119.Calc_XColumn), Me.dt750_119.Calc_XColumn.ColumnName)
            End Get
            Set(value As Short)
                MyBase.SetField(MyBase.Item(Me.dt750_119.Calc_XColumn), value, Me.dt750_119.Calc_XColumn.ColumnName)
            End Set
        End Property

        Public Property X_CodTrib() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_119.X_CodTribColumn), Me.dt750_119.X_CodTribColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_119.X_CodTribColumn), value, Me.dt750_119.X_CodTribColumn.ColumnName)
            End Set
        End Property

        Public Property X_EccCre() As Long
            Get
                ' The plain getter always passes False as the sign flag. The indexed overload
                ' below lets the caller choose it.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_119.X_EccCreColumn), Me.dt750_119.X_EccCreColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_119.X_EccCreColumn), value, Me.dt750_119.X_EccCreColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This read-only overload is chosen when a Boolean argument is given, as in
        ''' X_EccCre(True). It reads the same column as the plain property and differs only in the
        ''' flag it passes to GetFieldlong.
        ''' </summary>
        Public ReadOnly Property X_EccCre(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_119.X_EccCreColumn), Me.dt750_119.X_EccCreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X_CompF24() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_119.X_CompF24Column), Me.dt750_119.X_CompF24Column.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_119.X_CompF24Column), value, Me.dt750_119.X_CompF24Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as X_EccCre: the plain X_CompF24 property passes False, and this overload
        ''' passes the caller's flag.
        ''' </summary>
        Public ReadOnly Property X_CompF24(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_119.X_CompF24Column), Me.dt750_119.X_CompF24Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X_Rimb() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_119.X_RimbColumn), Me.dt750_119.X_RimbColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_119.X_RimbColumn), value, Me.dt750_119.X_RimbColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The indexed form of X_Rimb, which passes bolNegative on to GetFieldlong.
        ''' </summary>
        Public ReadOnly Property X_Rimb(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_119.X_RimbColumn), Me.dt750_119.X_RimbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X_Comp() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_119.X_CompColumn), Me.dt750_119.X_CompColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_119.X_CompColumn), value, Me.dt750_119.X_CompColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The indexed form of X_Comp, which passes bolNegative on to GetFieldlong.
        ''' </summary>
        Public ReadOnly Property X_Comp(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_119.X_CompColumn), Me.dt750_119.X_CompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X_Cons() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_119.X_ConsColumn), Me.dt750_119.X_ConsColumn.ColumnName, False)
            End Get
            Set(value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_119.X_ConsColumn), value, Me.dt750_119.X_ConsColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The indexed form of X_Cons, which passes bolNegative on to GetFieldlong.
        ''' </summary>
        Public ReadOnly Property X_Cons(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_119.X_ConsColumn), Me.dt750_119.X_ConsColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Sys_NumArc is part of the primary key and is limited to 3 characters, so it must be set
        ''' before the row is added.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_119.Sys_NumArcColumn), Me.dt750_119.Sys_NumArcColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_119.Sys_NumArcColumn), value, Me.dt750_119.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_119.Sys_IdentityColumn), Me.dt750_119.Sys_IdentityColumn.ColumnName)
            End Get
            Set(value As Integer)
                MyBase.SetField(MyBase.Item(Me.dt750_119.Sys_IdentityColumn), value, Me.dt750_119.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_119.Sys_NumDicColumn), Me.dt750_119.Sys_NumDicColumn.ColumnName)
            End Get
            Set(value As Integer)
                MyBase.SetField(MyBase.Item(Me.dt750_119.Sys_NumDicColumn), value, Me.dt750_119.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
