' Defines a typed ADO.NET data set with a single table, 750_291, along with its typed table and
' typed row classes, built on the framework base classes DataSetBase, DataTableBase and
' DataRowBase. The data set builds the table in one of two ways: from scratch in InitClass, or,
' when deserialized, from an XML schema string held in the stream. After deserialization, InitVars
' binds the cached table and column fields to the objects actually present. Rows are created
' through the table's NewRowFromBuilder override, and each row keeps a reference to its owning
' table so its properties can reach the typed columns. A five-column unique constraint, registered
' as primary key, backs FindByKey and rejects duplicate rows on add while EnforceConstraints is
' on.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' Typed data set that holds the single table 750_291. Bridator private field must be rebound through
''' InitVars whenever the tables are rebuilt outside InitClass, which happens on deserialization and
''' on Clone.
''' </summary>
<Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_291
    Inherits DataSetBase

    ''' <summary>
    ''' Stays Nothing when a deserialized schema holds no table named 750_291, and the _750_291
    ''' property then returns Nothing.
    ''' </summary>
    Private dt750_291 As _750_291DataTable

#Region " Costruttori "
    ''' <summary>
    ''' InitClass assigns every cached field as it creates the objects, so this path needs no
    ''' InitVars call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitClass()
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        ' SerializationInfo.GetValue raises a SerializationException if the stream has no entry
        ' named XmlSchema, so this constructor only accepts streams that carry that entry.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If strSchema IsNot Nothing Then
            ' The scratch DataSet is used only to learn the table layout and the set-level
            ' settings; ReadXmlSchema loads structure, not rows.
            Dim ds As New DataSet
            ds.ReadXmlSchema(New Xml.XmlTextReader(New IO.StringReader(strSchema)))
            ' The schema-copy constructor takes only the table name, so the typed table starts
            ' with no columns. It is added before the Merge so that the merge fills this typed
            ' instance instead of adding a plain DataTable under the same name.
            If ds.Tables("750_291") IsNot Nothing Then _
                MyBase.Tables.Add(New _750_291DataTable(ds.Tables("750_291")))

            MyBase.DataSetName = ds.DataSetName
            MyBase.EnforceConstraints = ds.EnforceConstraints

            ' MissingSchemaAction.Add copies the columns and constraints of the scratch table into
            ' the empty typed table, which is how it gets its schema on this path.
            MyBase.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Must follow the Merge, because before it the typed table has no columns and InitVars
            ' would leave every column field Nothing.
            Me.InitVars()
        Else
            ' With no schema in the stream, the schema built in code is used instead.
            Me.InitClass()
        End If
        ' Loads the serialized rows into the tables prepared above. It runs last so the rows land
        ' in the typed table with its columns already bound, and each row is built through
        ' NewRowFromBuilder.
        GetSerializationData(info, context)
    End Sub

#End Region

#Region " Init "
    ''' <summary>
    ''' The CType raises InvalidCastException if a table named 750_291 exists but is a plain
    ''' DataTable rather than the typed class. A missing table leaves the field Nothing and skips
    ''' the column rebinding.
    ''' </summary>
    Friend Sub InitVars()
        dt750_291 = CType(MyBase.Tables("750_291"), _750_291DataTable)
        If Not dt750_291 Is Nothing Then _
            dt750_291.InitVars()
    End Sub

    ''' <summary>
    ''' EnforceConstraints True makes the five-column unique key be checked on every Add and on
    ''' every change to a key field of an attached row.
    ''' </summary>
    Private Sub InitClass()
        DataSetName = "ds750_291"
        EnforceConstraints = True

        dt750_291 = New _750_291DataTable
        MyBase.Tables.Add(dt750_291)
    End Sub
#End Region

#Region " Serialize setting "
    ''' <summary>
    ''' Returning False here and for Relations tells the component-model serializer not to write
    ''' these properties; the table is recreated by the constructors instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function
#End Region

#Region " Function Aree di Memoria "
    ''' <summary>
    ''' Linear scan comparing exact runtime types, so neither a subclass nor a base type matches,
    ''' and the first match wins. For example, GetType(_750_291DataTable) returns the typed table,
    ''' while GetType(DataTableBase) returns Nothing unless some table's own type is exactly
    ''' DataTableBase. The CType raises InvalidCastException if the matched table does not derive
    ''' from DataTableBase.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        For Each objTable As DataTable In Me.Tables
            If objTable.GetType.Equals(objtype) Then
                Return CType(objTable, DataTableBase)
            End If
        Next
        Return Nothing
    End Function
#End Region

#Region " Proprieta'  "
    ''' <summary>
    ''' Returns the cached field rather than looking the table up, so it reflects the most recent
    ''' InitClass or InitVars call.
    ''' </summary>
    Public ReadOnly Property _750_291() As _750_291DataTable
        Get
            Return dt750_291
        End Get
    End Property


#End Region

#Region " Clone "
    ''' <summary>
    ''' MyBase.Clone copies the schema only, without rows. InitVars points the clone's cached fields
    ''' at bridator own tables instead of the original's.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_291 = CType(MyBase.Clone, ds750_291)
        cln.InitVars()
        Return cln
    End Function
#End Region

#Region " DataTable "
''' <summary>
''' Typed table whose column fields are filled in one of two ways: by InitClass, when the columns
''' are built here, or by InitVars, when the columns come from a merged schema or a clone. Every
''' column property and every row property reads those fields.
''' </summary>
<System.Diagnostics.DebuggerStepThrough()> _
Public Class _750_291DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' All column fields are Nothing until InitClass or InitVars runs, and the schema-copy
        ''' constructor runs neither.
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
        Private dcTipoBeni As DataColumn
        Private dcValFisDante As DataColumn
        Private dcCivI_ValIni As DataColumn
        Private dcCivI_Incr As DataColumn
        Private dcCivI_Decr As DataColumn
        Private dcCivI_ValFin As DataColumn
        Private dcFisI_ValIni As DataColumn
        Private dcFisI_Incr As DataColumn
        Private dcFisI_Decr As DataColumn
        Private dcFisI_ValFin As DataColumn
        Private dcDifferenza As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

#Region " Constructors "
        ''' <summary>
        ''' Builds the full schema first, then sets the DataTableBase metadata to the same values
        ''' used by the schema-copy constructor, so tables from either route carry equal settings.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_291")
            Me.InitClass()
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Only the name of the given table is used; its columns are not copied here. They arrive
        ''' later through DataSet.Merge, after which InitVars must be called before any column or
        ''' row property is used.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub
#End Region

#Region " Init "
        ''' <summary>
        ''' Looks columns up by name. A column missing from the loaded schema leaves bridator field
        ''' Nothing, and the matching row property then fails on use.
        ''' </summary>
        Friend Sub InitVars()
            dcFLAG = MyBase.Columns("FLAG")
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
            dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcChiaveMov = MyBase.Columns("ChiaveMov")
            dcCalcolo = MyBase.Columns("Calcolo")
            dcTipoBeni = MyBase.Columns("TipoBeni")
            dcValFisDante = MyBase.Columns("ValFisDante")
            dcCivI_ValIni = MyBase.Columns("CivI_ValIni")
            dcCivI_Incr = MyBase.Columns("CivI_Incr")
            dcCivI_Decr = MyBase.Columns("CivI_Decr")
            dcCivI_ValFin = MyBase.Columns("CivI_ValFin")
            dcFisI_ValIni = MyBase.Columns("FisI_ValIni")
            dcFisI_Incr = MyBase.Columns("FisI_Incr")
            dcFisI_Decr = MyBase.Columns("FisI_Decr")
            dcFisI_ValFin = MyBase.Columns("FisI_ValFin")
            dcDifferenza = MyBase.Columns("Differenza")
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

        ''' <summary>
        ''' Builds the full column set. String columns carry a MaxLength, and assigning a longer
        ''' string raises an ArgumentException. For example, a 7-character DatVar is rejected
        ''' because bridator limit is 6.
        ''' </summary>
        Private Sub InitClass()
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
            ' Int16 column, so it can hold -32768 to 32767, but the Calcolo row setter stores only
            ' 0 and 1.
            dcCalcolo = New DataColumn("Calcolo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcolo)
            dcTipoBeni = New DataColumn("TipoBeni", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcTipoBeni.MaxLength = 60
            MyBase.Columns.Add(dcTipoBeni)
            dcValFisDante = New DataColumn("ValFisDante", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcValFisDante)
            dcCivI_ValIni = New DataColumn("CivI_ValIni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCivI_ValIni)
            dcCivI_Incr = New DataColumn("CivI_Incr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCivI_Incr)
            dcCivI_Decr = New DataColumn("CivI_Decr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCivI_Decr)
            dcCivI_ValFin = New DataColumn("CivI_ValFin", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCivI_ValFin)
            dcFisI_ValIni = New DataColumn("FisI_ValIni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcFisI_ValIni)
            dcFisI_Incr = New DataColumn("FisI_Incr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcFisI_Incr)
            dcFisI_Decr = New DataColumn("FisI_Decr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcFisI_Decr)
            dcFisI_ValFin = New DataColumn("FisI_ValFin", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcFisI_ValFin)
            dcDifferenza = New DataColumn("Differenza", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDifferenza)
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
            ' Auto-increment fills Sys_Identity as soon as NewRow creates the row. With seed 1 and
            ' step 1, the first row gets 1 and the second gets 2. Removing rows does not rewind
            ' the counter, so after removing row 2 the next new row still gets 3.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            ' There is no default for this column and nulls are refused, so a row added without a
            ' value set here fails with NoNullAllowedException in Rows.Add.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)
            ' The final True makes this constraint the table's primary key, which Rows.Find in
            ' FindByKey needs. Primary-key columns refuse null, so every row must set all five key
            ' strings before Add. While EnforceConstraints is on, adding a second row with the
            ' same five values raises ConstraintException; string equality follows the table's
            ' CaseSensitive setting.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_291", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcChiaveMov, dcSys_NumArc}, True))

        End Sub
#End Region

#Region " Proprieta' "
        ''' <summary>
        ''' Each column property returns its cached field, so it is Nothing until InitClass or
        ''' InitVars has assigned that field.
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

        Public ReadOnly Property CalcoloColumn() As DataColumn
            Get
                Return dcCalcolo
            End Get
        End Property

        Public ReadOnly Property TipoBeniColumn() As DataColumn
            Get
                Return dcTipoBeni
            End Get
        End Property

        Public ReadOnly Property ValFisDanteColumn() As DataColumn
            Get
                Return dcValFisDante
            End Get
        End Property

        Public ReadOnly Property CivI_ValIniColumn() As DataColumn
            Get
                Return dcCivI_ValIni
            End Get
        End Property

        Public ReadOnly Property CivI_IncrColumn() As DataColumn
            Get
                Return dcCivI_Incr
            End Get
        End Property

        Public ReadOnly Property CivI_DecrColumn() As DataColumn
            Get
                Return dcCivI_Decr
            End Get
        End Property

        Public ReadOnly Property CivI_ValFinColumn() As DataColumn
            Get
                Return dcCivI_ValFin
            End Get
        End Property

        Public ReadOnly Property FisI_ValIniColumn() As DataColumn
            Get
                Return dcFisI_ValIni
            End Get
        End Property

        Public ReadOnly Property FisI_IncrColumn() As DataColumn
            Get
                Return dcFisI_Incr
            End Get
        End Property

        Public ReadOnly Property FisI_DecrColumn() As DataColumn
            Get
                Return dcFisI_Decr
            End Get
        End Property

        Public ReadOnly Property FisI_ValFinColumn() As DataColumn
            Get
                Return dcFisI_ValFin
            End Get
        End Property

        Public ReadOnly Property DifferenzaColumn() As DataColumn
            Get
                Return dcDifferenza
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

#End Region

#Region " Count "
        ''' <summary>
        ''' Rows.Count also counts rows marked Deleted that have not yet been accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
#End Region

#Region " Item "
        ''' <summary>
        ''' Rows(index) raises IndexOutOfRangeException outside 0 to Count minus 1. For example,
        ''' with 3 rows, index 3 fails.
        ''' </summary>
        Public ReadOnly Property Item(ByVal index As Integer) As _750_291Row
            Get
                Return CType(Me.Rows(index), _750_291Row)
            End Get
        End Property
#End Region

#Region " Clone "
        ''' <summary>
        ''' The clone has the schema but no rows. InitVars rebinds bridator column fields to bridator own
        ''' columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_291DataTable = CType(MyBase.Clone, _750_291DataTable)
            cln.InitVars()
            Return cln
        End Function
#End Region

#Region " New Row "
        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the cast succeeds. The row is detached until
        ''' Add_750_291Row, yet Sys_Identity already holds its auto-increment value.
        ''' </summary>
        Public Function New_750_291Row() As _750_291Row
            Return CType(Me.NewRow, _750_291Row)
        End Function
#End Region

#Region " Remove row "
        ''' <summary>
        ''' Rows.Remove takes the row out at once instead of marking it Deleted, so no deletion is
        ''' left in the table's change set.
        ''' </summary>
        Public Sub Remove_750_291Row(ByVal row As _750_291Row)
            Me.Rows.Remove(row)
        End Sub
#End Region

#Region "Add row "
        ''' <summary>
        ''' Rows.Add checks the null and unique rules. For example, a row whose five key values
        ''' equal those of an existing row raises ConstraintException and is not added.
        ''' </summary>
        Public Sub Add_750_291Row(ByVal row As _750_291Row)
            Me.Rows.Add(row)
        End Sub
#End Region

#Region " GetEnumerator "
        ''' <summary>
        ''' Items come back as Object, so a For Each with a _750_291Row loop variable converts each
        ''' item, which Option Strict Off allows without an explicit cast.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
#End Region

#Region " NewRowFromBuilder "
        ''' <summary>
        ''' ADO.NET calls this for every row it creates in this table, including rows brought in by
        ''' Merge or by deserialization, so each of them is a _750_291Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_291Row(builder)
        End Function
#End Region

#Region " GetRowType "
        ''' <summary>
        ''' DataTable uses this type when it builds row arrays, for example the results of Select,
        ''' so those arrays hold _750_291Row items.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_291Row)
        End Function
#End Region

#Region " FindByKey "
        ''' <summary>
        ''' Values must follow the column order of Uqc750_291. Rows.Find returns Nothing when no row
        ''' matches all five values, and raises MissingPrimaryKeyException if the table has no
        ''' primary key. For example, FindByKey("A1", "B", "C", "M1", "001") finds a row only when
        ''' every one of the five columns matches.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As String, ChiavePadreCustom As String, ChiaveCustom As String, ChiaveMov As String, Sys_NumArc As String) As _750_291Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_291Row)
        End Function
#End Region

    End Class
#End Region

#Region " Row "
''' <summary>
''' Typed row. Each property reads and writes through the DataRowBase helpers, using the column
''' objects cached on bridator table.
''' </summary>
<System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_291Row
        Inherits DataRowBase

        ''' <summary>
        ''' Set once in the constructor. The cast holds because rows of this table are built only
        ''' through its NewRowFromBuilder.
        ''' </summary>
        Private dt750_291 As _750_291DataTable


#Region " Constructors "
        ''' <summary>
        ''' The owning table is cached once, when the row is built. Every property goes through it
        ''' to reach bridator column.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_291 = CType(Me.Table, _750_291DataTable)
        End Sub
#End Region

#Region " Get / Set "

        ''' <summary>
        ''' Every property pair follows the same pattern: it reads the current value through
        ''' Me(column) and passes the column name to the DataRowBase helpers. How DBNull and
        ''' conversion are handled is decided inside those helpers.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_291.FLAGColumn), dt750_291.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_291.FLAGColumn), Value, dt750_291.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_291.DatVarColumn), dt750_291.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_291.DatVarColumn), Value, dt750_291.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_291.OraVarColumn), dt750_291.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_291.OraVarColumn), Value, dt750_291.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_291.FlagEditColumn), dt750_291.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_291.FlagEditColumn), Value, dt750_291.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is one of the five key columns. Changing it on a row already in the table is
        ''' checked against Uqc750_291 at once, and a clash raises ConstraintException.
        ''' </summary>
        Public Property ChiavePadreDic() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_291.ChiavePadreDicColumn), dt750_291.ChiavePadreDicColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_291.ChiavePadreDicColumn), Value, dt750_291.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_291.ChiavePadreCustomColumn), dt750_291.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_291.ChiavePadreCustomColumn), Value, dt750_291.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_291.ChiaveCustomColumn), dt750_291.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_291.ChiaveCustomColumn), Value, dt750_291.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_291.ChiaveMovColumn), dt750_291.ChiaveMovColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_291.ChiaveMovColumn), Value, dt750_291.ChiaveMovColumn.ColumnName)
            End Set
        End Property

        Public Property Calcolo() As Short
            Get
                Return MyBase.GetFieldShort(Me(dt750_291.CalcoloColumn), dt750_291.CalcoloColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The test is a substring check of Value.ToString against "0|1". Zero and 1 pass.
                ' For 2, "2" is not found, so a message box is shown and the stored value stays as
                ' it was; -1 fails the same way. The setter returns normally in both branches.
                If Not "0|1".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_291", Value.ToString))
                Else
                    MyBase.SetField(Me(dt750_291.CalcoloColumn), Value, dt750_291.CalcoloColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property TipoBeni() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_291.TipoBeniColumn), dt750_291.TipoBeniColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_291.TipoBeniColumn), Value, dt750_291.TipoBeniColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The parameterless getter passes False as the last argument of GetFieldlong, while the
        ''' overload below lets the caller choose it. The same pair repeats for each Int64 column
        ''' down to Differenza.
        ''' </summary>
        Public Property ValFisDante() As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.ValFisDanteColumn), dt750_291.ValFisDanteColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(Me(dt750_291.ValFisDanteColumn), Value, dt750_291.ValFisDanteColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValFisDante(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.ValFisDanteColumn), dt750_291.ValFisDanteColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CivI_ValIni() As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.CivI_ValIniColumn), dt750_291.CivI_ValIniColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(Me(dt750_291.CivI_ValIniColumn), Value, dt750_291.CivI_ValIniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CivI_ValIni(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.CivI_ValIniColumn), dt750_291.CivI_ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CivI_Incr() As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.CivI_IncrColumn), dt750_291.CivI_IncrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(Me(dt750_291.CivI_IncrColumn), Value, dt750_291.CivI_IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CivI_Incr(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.CivI_IncrColumn), dt750_291.CivI_IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CivI_Decr() As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.CivI_DecrColumn), dt750_291.CivI_DecrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(Me(dt750_291.CivI_DecrColumn), Value, dt750_291.CivI_DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CivI_Decr(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.CivI_DecrColumn), dt750_291.CivI_DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CivI_ValFin() As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.CivI_ValFinColumn), dt750_291.CivI_ValFinColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(Me(dt750_291.CivI_ValFinColumn), Value, dt750_291.CivI_ValFinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CivI_ValFin(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.CivI_ValFinColumn), dt750_291.CivI_ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FisI_ValIni() As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.FisI_ValIniColumn), dt750_291.FisI_ValIniColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(Me(dt750_291.FisI_ValIniColumn), Value, dt750_291.FisI_ValIniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FisI_ValIni(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.FisI_ValIniColumn), dt750_291.FisI_ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FisI_Incr() As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.FisI_IncrColumn), dt750_291.FisI_IncrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(Me(dt750_291.FisI_IncrColumn), Value, dt750_291.FisI_IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FisI_Incr(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.FisI_IncrColumn), dt750_291.FisI_IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FisI_Decr() As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.FisI_DecrColumn), dt750_291.FisI_DecrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(Me(dt750_291.FisI_DecrColumn), Value, dt750_291.FisI_DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FisI_Decr(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.FisI_DecrColumn), dt750_291.FisI_DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FisI_ValFin() As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.FisI_ValFinColumn), dt750_291.FisI_ValFinColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(Me(dt750_291.FisI_ValFinColumn), Value, dt750_291.FisI_ValFinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FisI_ValFin(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.FisI_ValFinColumn), dt750_291.FisI_ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Differenza() As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.DifferenzaColumn), dt750_291.DifferenzaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                MyBase.SetField(Me(dt750_291.DifferenzaColumn), Value, dt750_291.DifferenzaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Differenza(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(Me(dt750_291.DifferenzaColumn), dt750_291.DifferenzaColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Fifth key column, so a change on an attached row is checked against the unique
        ''' constraint like the other four.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(Me(dt750_291.Sys_NumArcColumn), dt750_291.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(dt750_291.Sys_NumArcColumn), Value, dt750_291.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The column already received an auto-increment value when the row was created, and an
        ''' assignment here overwrites it.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(Me(dt750_291.Sys_IdentityColumn), dt750_291.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetField(Me(dt750_291.Sys_IdentityColumn), Value, dt750_291.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Must be set before the row is added, because its column refuses null.
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(Me(dt750_291.Sys_NumDicColumn), dt750_291.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetField(Me(dt750_291.Sys_NumDicColumn), Value, dt750_291.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class
#End Region

End Class
