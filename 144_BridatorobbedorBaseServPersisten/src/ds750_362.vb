' Defines a typed ADO.NET DataSet with one table, "750_362", and a typed table and row class for
' it. The DataSet builds the table, the table builds its fourteen columns and a five-column unique
' key, and each row reads and writes its fields through the typed table's cached column
' references. The DataSet caches its table in a field, and the table caches its columns in fields.
' After deserialization or cloning, those caches must be refreshed by name through InitVars before
' the typed properties return anything.
Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.IO
Imports System.Collections
Imports System.ComponentModel

Imports System.ComponentModel.TypeConverter
Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' Typed container for the single "750_362" table; everything else in the file hangs off the cached
''' reference kept in dt750_362.
''' </summary>
<Serializable(), DebuggerStepThrough()> _
  Public Class ds750_362
  Inherits DataSetBase

#Region "Proprieta e variabili DataSet"
  ''' <summary>
  ''' Cached typed reference to the table; set by InitClass when building from scratch, or looked up
  ''' by name in InitVars, and Nothing if no table of that name exists.
  ''' </summary>
  Private dt750_362 As _750_362DataTable
#End Region

#Region "Costruttori DataSet"
  ''' <summary>
  ''' Builds the schema from scratch, so a new instance always holds an empty "750_362" table with
  ''' all columns and the key.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    InitClass()
  End Sub

  ''' <summary>
  ''' Deserialization path: when a schema string is stored under "XmlSchema", the table is rebuilt
  ''' from it rather than from InitClass; otherwise the normal schema is built and the stored data
  ''' is then loaded on top of it.
  ''' </summary>
  Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
    MyBase.New()
    Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
    If Not (strSchema Is Nothing) Then
      Dim ds As System.Data.DataSet = New System.Data.DataSet()
      ds.ReadXmlSchema(New XmlTextReader(New StringReader(strSchema)))
      If Not (ds.Tables("750_362") Is Nothing) Then
        ' The wrapping constructor copies only the table name, so the typed table starts without
        ' columns; they are supplied by the Merge below.
        Tables.Add(New _750_362DataTable(ds.Tables("750_362")))
      End If
      Me.DataSetName = ds.DataSetName
      Me.EnforceConstraints = ds.EnforceConstraints
      ' MissingSchemaAction.Add copies the columns and constraints read from the schema into the
      ' typed table already added above, and preserveChanges False lets incoming values win.
      Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
      ' Must run after the Merge, because the columns the typed fields point to only exist once
      ' the schema has been merged in.
      InitVars()
    Else
      InitClass()
    End If
    ' Loads the serialized row data into whichever schema was set up by the branch above.
    Me.GetSerializationData(info, context)
  End Sub
#End Region

#Region "Metodi DataSet"
  ''' <summary>
  ''' Rebinds the cached table and, through it, the cached columns by name; used after
  ''' deserialization and cloning, when the fields would otherwise be empty or point at another
  ''' instance's objects.
  ''' </summary>
  Friend Sub InitVars()
    dt750_362 = CType(Tables("750_362"), _750_362DataTable)
    If Not (dt750_362 Is Nothing) Then
      dt750_362.InitVars()
    End If
  End Sub

  ' Inizializza la classe
  Private Sub InitClass()
    ' Constraints are enforced from the start, so the unique key defined by the table is checked
    ' on every add or edit.
    Me.DataSetName = "ds750_362"
    Me.EnforceConstraints = True
    dt750_362 = New _750_362DataTable()
    Tables.Add(dt750_362)
  End Sub
  '
  ' Elimina le ripetizioni se le tabelle sono derivate
  '
  Protected Overrides Function ShouldSerializeTables() As Boolean
    ' Returning False keeps the Tables collection out of designer serialization, since the
    ' constructors build it themselves.
    Return False
  End Function
  '
  ' Elimina le ripetizioni se le tabelle sono derivate
  '
  Protected Overrides Function ShouldSerializeRelations() As Boolean
    ' Same reason as for Tables: relations are not written out separately.
    Return False
  End Function

  ' Restitusice la tabella per il tipo specificato
  Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
    ' Compares exact runtime types, so a subclass of objtype does not match; with no match the
    ' result is Nothing.
    For Each table As DataTable In Tables
      If table.GetType.Equals(objtype) Then
        ' If the matching table does not inherit DataTableBase, this cast throws
        ' InvalidCastException instead of returning Nothing.
        Return CType(table, DataTableBase)
      End If
    Next
    Return Nothing
  End Function


  ''' <summary>
  ''' Returns the cached reference, which is Nothing when a deserialized schema had no "750_362"
  ''' table.
  ''' </summary>
  Public ReadOnly Property _750_362() As _750_362DataTable
    Get
      Return dt750_362
    End Get
  End Property

  ' Questo elemento può essere utilizzato per creare una copia dello schema per
  ' DataSet senza i dati
  Public Overrides Function Clone() As DataSet
    ' The base clone copies schema but not data; InitVars then points the copy's typed field at
    ' its own table, not at this instance's.
    Dim cln As ds750_362 = CType(MyBase.Clone(), ds750_362)
    cln.InitVars()
    Return cln
  End Function

#End Region

#Region "DataTable _750_362"
  ''' <summary>
  ''' Typed table: defines the columns and key, creates typed rows, and exposes column references
  ''' used by the row properties.
  ''' </summary>
  <DebuggerStepThrough()> _
  Public Class _750_362DataTable
    Inherits DataTableBase
    Implements System.Collections.IEnumerable

#Region "Proprieta e Variabili _750_362DataTable"
    ''' <summary>
    ''' Cached column references, filled either by InitClass or by name in InitVars; the row
    ''' properties depend on them being set.
    ''' </summary>
    Private dcFLAG As DataColumn
    Private dcDatVar As DataColumn
    Private dcOraVar As DataColumn
    Private dcFlagEdit As DataColumn
    Private dcChiavePadreDic As DataColumn
    Private dcChiavePadreCustom As DataColumn
    Private dcChiaveCustom As DataColumn
    Private dcChiaveMov As DataColumn
    Private dcCodAliCampione As DataColumn
    Private dcProdEuroCampione As DataColumn
    Private dcProdFranchiCampione As DataColumn
    Private dcSys_NumArc As DataColumn
    Private dcSys_Identity As DataColumn
    Private dcSys_NumDic As DataColumn
#End Region

#Region "Costruttori _750_362DataTable"
    ''' <summary>
    ''' Full construction: builds the columns and key, then sets the base-class persistence
    ''' properties to fixed values.
    ''' </summary>
    Friend Sub New()
      MyBase.New("750_362")
      InitClass()
      Me.NomeDatabase = "BNSTUDIO-2024"
      Me.YearForDbUnico = "2024"
      Me.Schema = ""
      Me.OrdineAggiornamento = 0
      Me.ProgramNs = "obbedor"
    End Sub

    ''' <summary>
    ''' Takes only the name of the given table; no columns or constraints are copied here, so
    ''' InitVars must run after the schema is merged in.
    ''' </summary>
    Friend Sub New(ByVal table As DataTable)
      MyBase.New(table.TableName)
      Me.NomeDatabase = "BNSTUDIO-2024"
      Me.YearForDbUnico = "2024"
      Me.Schema = ""
      Me.OrdineAggiornamento = 0
      Me.ProgramNs = "obbedor"
    End Sub

#End Region

#Region "Proprieta e Metodi _750_362Table"
    ''' <summary>
    ''' Looks each column up by name; a column absent from the schema leaves its field Nothing, and
    ''' the matching row property then fails.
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
      dcCodAliCampione = MyBase.Columns("CodAliCampione")
      dcProdEuroCampione = MyBase.Columns("ProdEuroCampione")
      dcProdFranchiCampione = MyBase.Columns("ProdFranchiCampione")
      dcSys_NumArc = MyBase.Columns("Sys_NumArc")
      dcSys_Identity = MyBase.Columns("Sys_Identity")
      dcSys_NumDic = MyBase.Columns("Sys_NumDic")
    End Sub

    Private Sub InitClass()

      ' String columns get a MaxLength, so assigning a longer value (for example seven characters
      ' to DatVar, limited to 6) raises ArgumentException.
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
      ' The "PK" extended property marks four key columns for the base classes; Sys_NumArc is part
      ' of the unique key below but carries no such mark.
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
      dcCodAliCampione = New DataColumn("CodAliCampione", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcCodAliCampione.MaxLength = 6
      MyBase.Columns.Add(dcCodAliCampione)
      ' The two Int64 columns have no length limit and accept DBNull.
      dcProdEuroCampione = New DataColumn("ProdEuroCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(dcProdEuroCampione)
      dcProdFranchiCampione = New DataColumn("ProdFranchiCampione", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(dcProdFranchiCampione)
      dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcSys_NumArc.MaxLength = 3
      MyBase.Columns.Add(dcSys_NumArc)
      dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
      dcSys_Identity.AllowDBNull = False
      ' Each table numbers its own new rows: the first row gets 1, the second 2, and so on, with
      ' Step 1.
      dcSys_Identity.AutoIncrement = True
      dcSys_Identity.AutoIncrementSeed = 1
      dcSys_Identity.AutoIncrementStep = 1
      MyBase.Columns.Add(dcSys_Identity)
      dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
      ' Required and without a default, so adding a row before Sys_NumDic is set throws
      ' NoNullAllowedException.
      dcSys_NumDic.AllowDBNull = False
      MyBase.Columns.Add(dcSys_NumDic)

      ' The True flag makes these five columns the table's primary key, which also forbids DBNull
      ' in them and enables Rows.Find; a second row with the same five values raises
      ' ConstraintException.
      Me.Constraints.Add(New UniqueConstraint("Uqc750_362", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcChiaveMov, dcSys_NumArc}, True))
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

    Public ReadOnly Property ChiaveMovColumn() As DataColumn
      Get
        Return dcChiaveMov
      End Get
    End Property

    Public ReadOnly Property CodAliCampioneColumn() As DataColumn
      Get
        Return dcCodAliCampione
      End Get
    End Property

    Public ReadOnly Property ProdEuroCampioneColumn() As DataColumn
      Get
        Return dcProdEuroCampione
      End Get
    End Property

    Public ReadOnly Property ProdFranchiCampioneColumn() As DataColumn
      Get
        Return dcProdFranchiCampione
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
    ''' Counts all rows in the collection, including rows marked Deleted but not yet accepted.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
      Get
        Return Me.Rows.Count
      End Get
    End Property

    Public Default ReadOnly Property Item(ByVal index As Integer) As _750_362Row
      Get
        ' An index outside 0 to Count - 1 throws from the Rows indexer.
        Return CType(Me.Rows(index), _750_362Row)
      End Get
    End Property
    ' Questo elemento può essere utilizzato per creare una copia dello schema per
    ' DataTable senza i dati
    Public Overrides Function Clone() As DataTable
      ' Same pattern as the DataSet clone: the copy's column fields are rebound to its own
      ' columns.
      Dim cln As _750_362DataTable = CType(MyBase.Clone(), _750_362DataTable)
      cln.InitVars()
      Return cln
    End Function

    Public Function New_750_362Row() As _750_362Row
      ' NewRow goes through NewRowFromBuilder, so the cast always succeeds; the row is detached
      ' until passed to Add_750_362Row.
      Return CType(Me.NewRow(), _750_362Row)
    End Function

    Public Sub Remove_750_362Row(ByVal row As _750_362Row)
      ' Rows.Remove takes the row out of the collection rather than marking it Deleted, so no
      ' delete remains pending for it.
      Me.Rows.Remove(row)
    End Sub

    Public Sub Add_750_362Row(ByVal row As _750_362Row)
      Me.Rows.Add(row)
    End Sub

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
      ' Enumerates the rows as Object; each item is a _750_362Row because of NewRowFromBuilder.
      Return Me.Rows.GetEnumerator
    End Function

    Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
      ' Hook used by NewRow and by loading, so every row of this table is created as the typed row
      ' class.
      Return New _750_362Row(builder)
    End Function

    Protected Overrides Function GetRowType() As System.Type
      Return GetType(_750_362Row)
    End Function

    Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_NumArc As String) As _750_362Row
      ' Values must follow the key order defined in InitClass (ChiavePadreDic, ChiavePadreCustom,
      ' ChiaveCustom, ChiaveMov, Sys_NumArc); the result is Nothing when no row matches.
      Return CType(Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_362Row)
    End Function

#End Region

  End Class
#End Region

#Region "Row _750_362"
  ''' <summary>
  ''' Typed row: every property reads or writes its value through the base helpers, using the column
  ''' cached on the owning table.
  ''' </summary>
  <DebuggerStepThrough()> _
   Public Class _750_362Row
    Inherits DataRowBase

#Region "Proprieta e Metodi 750_362Row"
    ''' <summary>
    ''' Owning typed table, captured once at construction, from which each property takes its
    ''' column.
    ''' </summary>
    Private dt750_362 As _750_362DataTable

    Friend Sub New(ByVal rb As DataRowBuilder)
      MyBase.New(rb)
      ' The cast holds because rows of this type are only built through NewRowFromBuilder of
      ' _750_362DataTable.
      Me.dt750_362 = CType(Me.Table, _750_362DataTable)
    End Sub

    Public Property FLAG() As System.String
      Get
        ' Passes the raw cell value and the column name to the base helper, which produces the
        ' string returned.
        Return MyBase.GetFieldString(Me(dt750_362.FLAGColumn), dt750_362.FLAGColumn.ColumnName)
      End Get
      Set(ByVal Value As System.String)
        ' Setters pass the current cell, the new value and the column name to the base SetField,
        ' so column limits such as MaxLength still apply to the stored value.
        MyBase.SetField(Me(dt750_362.FLAGColumn), Value, dt750_362.FLAGColumn.ColumnName)
      End Set
    End Property
    Public Property DatVar() As System.String
      Get
        Return MyBase.GetFieldString(Me(dt750_362.DatVarColumn), dt750_362.DatVarColumn.ColumnName)
      End Get
      Set(ByVal Value As System.String)
        MyBase.SetField(Me(dt750_362.DatVarColumn), Value, dt750_362.DatVarColumn.ColumnName)
      End Set
    End Property
    Public Property OraVar() As System.String
      Get
        Return MyBase.GetFieldString(Me(dt750_362.OraVarColumn), dt750_362.OraVarColumn.ColumnName)
      End Get
      Set(ByVal Value As System.String)
        MyBase.SetField(Me(dt750_362.OraVarColumn), Value, dt750_362.OraVarColumn.ColumnName)
      End Set
    End Property
    Public Property FlagEdit() As System.String
      Get
        Return MyBase.GetFieldString(Me(dt750_362.FlagEditColumn), dt750_362.FlagEditColumn.ColumnName)
      End Get
      Set(ByVal Value As System.String)
        MyBase.SetField(Me(dt750_362.FlagEditColumn), Value, dt750_362.FlagEditColumn.ColumnName)
      End Set
    End Property
    Public Property ChiavePadreDic() As System.String
      Get
        Return MyBase.GetFieldString(Me(dt750_362.ChiavePadreDicColumn), dt750_362.ChiavePadreDicColumn.ColumnName)
      End Get
      Set(ByVal Value As System.String)
        MyBase.SetField(Me(dt750_362.ChiavePadreDicColumn), Value, dt750_362.ChiavePadreDicColumn.ColumnName)
      End Set
    End Property
    Public Property ChiavePadreCustom() As System.String
      Get
        Return MyBase.GetFieldString(Me(dt750_362.ChiavePadreCustomColumn), dt750_362.ChiavePadreCustomColumn.ColumnName)
      End Get
      Set(ByVal Value As System.String)
        MyBase.SetField(Me(dt750_362.ChiavePadreCustomColumn), Value, dt750_362.ChiavePadreCustomColumn.ColumnName)
      End Set
    End Property
    Public Property ChiaveCustom() As System.String
      Get
        Return MyBase.GetFieldString(Me(dt750_362.ChiaveCustomColumn), dt750_362.ChiaveCustomColumn.ColumnName)
      End Get
      Set(ByVal Value As System.String)
        MyBase.SetField(Me(dt750_362.ChiaveCustomColumn), Value, dt750_362.ChiaveCustomColumn.ColumnName)
      End Set
    End Property
    Public Property ChiaveMov() As System.String
      Get
        Return MyBase.GetFieldString(Me(dt750_362.ChiaveMovColumn), dt750_362.ChiaveMovColumn.ColumnName)
      End Get
      Set(ByVal Value As System.String)
        MyBase.SetField(Me(dt750_362.ChiaveMovColumn), Value, dt750_362.ChiaveMovColumn.ColumnName)
      End Set
    End Property
    Public Property CodAliCampione() As System.String
      Get
        Return MyBase.GetFieldString(Me(dt750_362.CodAliCampioneColumn), dt750_362.CodAliCampioneColumn.ColumnName)
      End Get
      Set(ByVal Value As System.String)
        MyBase.SetField(Me(dt750_362.CodAliCampioneColumn), Value, dt750_362.CodAliCampioneColumn.ColumnName)
      End Set
    End Property
    Public Property ProdEuroCampione() As System.Int64
      Get
        ' The parameterless form always passes False as the third argument to GetFieldlong.
        Return MyBase.GetFieldlong(Me(dt750_362.ProdEuroCampioneColumn), dt750_362.ProdEuroCampioneColumn.ColumnName, False)
      End Get
      Set(ByVal Value As System.Int64)
        MyBase.SetField(Me(dt750_362.ProdEuroCampioneColumn), Value, dt750_362.ProdEuroCampioneColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Read-only overload that lets the caller choose the flag passed to GetFieldlong.
    ''' </summary>
    Public ReadOnly Property ProdEuroCampione(ByVal bolNegative As System.Boolean) As System.Int64
      Get
        Return MyBase.GetFieldlong(Me(dt750_362.ProdEuroCampioneColumn), dt750_362.ProdEuroCampioneColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property ProdFranchiCampione() As System.Int64
      Get
        Return MyBase.GetFieldlong(Me(dt750_362.ProdFranchiCampioneColumn), dt750_362.ProdFranchiCampioneColumn.ColumnName, False)
      End Get
      Set(ByVal Value As System.Int64)
        MyBase.SetField(Me(dt750_362.ProdFranchiCampioneColumn), Value, dt750_362.ProdFranchiCampioneColumn.ColumnName)
      End Set
    End Property
    ''' <summary>
    ''' Same as the ProdEuroCampione overload, applied to ProdFranchiCampione.
    ''' </summary>
    Public ReadOnly Property ProdFranchiCampione(ByVal bolNegative As System.Boolean) As System.Int64
      Get
        Return MyBase.GetFieldlong(Me(dt750_362.ProdFranchiCampioneColumn), dt750_362.ProdFranchiCampioneColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property Sys_NumArc() As System.String
      Get
        Return MyBase.GetFieldString(Me(dt750_362.Sys_NumArcColumn), dt750_362.Sys_NumArcColumn.ColumnName)
      End Get
      Set(ByVal Value As System.String)
        MyBase.SetField(Me(dt750_362.Sys_NumArcColumn), Value, dt750_362.Sys_NumArcColumn.ColumnName)
      End Set
    End Property
    Public Property Sys_Identity() As System.Int32
      Get
        ' Sys_Identity values are assigned by the column's auto-increment when a row is created,
        ' starting from 1.
        Return MyBase.GetFieldInt(Me(dt750_362.Sys_IdentityColumn), dt750_362.Sys_IdentityColumn.ColumnName)
      End Get
      Set(ByVal Value As System.Int32)
        ' Writing here overwrites the auto-incremented number; the table does not check identity
        ' values for uniqueness.
        MyBase.SetField(Me(dt750_362.Sys_IdentityColumn), Value, dt750_362.Sys_IdentityColumn.ColumnName)
      End Set
    End Property
    Public Property Sys_NumDic() As System.Int32
      Get
        ' Sys_NumDic cannot be DBNull once the row is in the table, so this read sees a value set
        ' by the caller.
        Return MyBase.GetFieldInt(Me(dt750_362.Sys_NumDicColumn), dt750_362.Sys_NumDicColumn.ColumnName)
      End Get
      Set(ByVal Value As System.Int32)
        MyBase.SetField(Me(dt750_362.Sys_NumDicColumn), Value, dt750_362.Sys_NumDicColumn.ColumnName)
      End Set
    End Property
#End Region

  End Class
#End Region

End Class
