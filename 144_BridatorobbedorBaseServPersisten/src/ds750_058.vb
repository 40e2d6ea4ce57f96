' Defines a typed DataSet holding one table, 750_058, whose typed table builds seventeen columns
' under a three-column primary key and whose typed rows expose each column as a property. A new
' instance builds its table and columns in code through InitClass. The serialization constructor
' instead rebuilds the schema from the XmlSchema entry, merges it in, and then calls InitVars to
' rebind the cached table and column fields by name. Those cached fields are the shared state
' every row property reads, so any path that does not set them directly has to end with InitVars,
' as both Clone overrides do. Row getters read through GetFieldString, GetFieldShort or
' GetFieldInt, and row setters write through SetField of the base row class.
Imports Bridator.Framework.Base.Serv_DefBase

<System.Serializable(), System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_058
  Inherits DataSetBase

#Region "TableAdapters"
  ''' <summary>
  ''' Cached typed table, set by InitClass or InitVars and returned by the _750_058 property. It
  ''' stays Nothing when a deserialized schema carries no table named 750_058.
  ''' </summary>
  Private dt750_058 As _750_058DataTable

#End Region

#Region "Costruttori"
  ''' <summary>
  ''' Default path: the table and all its columns and constraints are built in code, with no
  ''' rebinding needed afterwards.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    Call InitClass()
  End Sub
  ''' <summary>
  ''' Serialization constructor. It rebuilds the schema first and loads the data last, because
  ''' GetSerializationData needs the tables and columns to already exist.
  ''' </summary>
  Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
    'costruttore necessario per serializzazione DataSet
    Dim schema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))
    ' A schema is present, so it is read into a scratch DataSet that serves only as a schema
    ' source for the merge below.
    If Not schema Is Nothing Then 'Leggo prima lo schema
      Dim ds As New System.Data.DataSet
      ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(schema)))

      ' The typed table is added empty, since its table constructor copies only the name. Adding
      ' it first means Merge fills this _750_058DataTable instance, matched by name, instead of
      ' adding a plain DataTable.
      If Not ds.Tables("750_058") Is Nothing Then Me.Tables.Add(New _750_058DataTable(ds.Tables("750_058")))


      ' Name and constraint enforcement follow the serialized schema rather than the InitClass
      ' defaults.
      Me.DataSetName = ds.DataSetName
      Me.EnforceConstraints = ds.EnforceConstraints

      ' MissingSchemaAction.Add is what brings the schema's columns into the empty typed table.
      ' With False, the tables' existing changes are not preserved over incoming ones.
      Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
      ' Must follow Merge. Before it there are no columns for InitVars to find by name, so every
      ' column field would stay Nothing.
      Call Me.InitVars()
    Else
      ' No schema was serialized, so the table is built from code as in the default constructor.
      Call Me.InitClass()
    End If
    Me.GetSerializationData(info, context)
  End Sub
  ''' <summary>
  ''' Looks the table up by name. The Nothing check skips the table-level rebinding when the schema
  ''' had no such table.
  ''' </summary>
  Friend Overloads Sub InitVars()
    Me.dt750_058 = CType(Tables("750_058"), _750_058DataTable)
    If Not dt750_058 Is Nothing Then Me.dt750_058.InitVars()
  End Sub
  ''' <summary>
  ''' EnforceConstraints True makes the table's primary key reject duplicate keys as soon as rows
  ''' are added or key values change.
  ''' </summary>
  Private Sub InitClass()
    DataSetName = "ds750_058"
    EnforceConstraints = True

    Me.dt750_058 = New _750_058DataTable
    MyBase.Tables.Add(Me.dt750_058)

  End Sub
#End Region

#Region "Restituzione tabella da Object Type"
  ''' <summary>
  ''' Returning False keeps the Tables collection out of property-based serialization. The table is
  ''' instead rebuilt by InitClass or from the schema in the serialization constructor.
  ''' </summary>
  Protected Overrides Function ShouldSerializeTables() As Boolean
    Return False
  End Function

  ''' <summary>
  ''' Same as for Tables. The DataSet defines no relations in code.
  ''' </summary>
  Protected Overrides Function ShouldSerializeRelations() As Boolean
    Return False
  End Function

  ''' <summary>
  ''' Matches the exact runtime type, not base types. GetType(_750_058DataTable) returns the table,
  ''' while GetType(DataTableBase) returns Nothing. When nothing matches, the result is Nothing.
  ''' </summary>
  Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
    For Each mytable As System.Data.DataTable In Me.Tables
      If Object.Equals(mytable.GetType, objtype) Then Return CType(mytable, DataTableBase)
    Next
    Return Nothing
  End Function

#End Region

#Region "Clone"
  ''' <summary>
  ''' Returns the cached field, so it is only as current as the last InitClass or InitVars call.
  ''' </summary>
  Public ReadOnly Property _750_058() As _750_058DataTable
    Get
      Return Me.dt750_058
    End Get
  End Property


  ''' <summary>
  ''' The base clone copies the schema into a new instance, but bridator typed field is unset. InitVars
  ''' rebinds it to the clone's own table.
  ''' </summary>
  Public Overrides Function Clone() As System.Data.DataSet
    Dim clone1 As ds750_058 = CType(MyBase.Clone, ds750_058)
    clone1.InitVars()
    Return clone1
  End Function


#End Region

#Region "DataTables"


#Region "Classe _750_058DataTable"

  ''' <summary>
  ''' Typed table for 750_058. Rows it creates are always _750_058Row instances, and its key lookup
  ''' relies on the unique constraint built in InitClass.
  ''' </summary>
  <System.Diagnostics.DebuggerStepThrough()> _
  Public Class _750_058DataTable
    Inherits DataTableBase
    Implements System.Collections.IEnumerable

    ''' <summary>
    ''' Cached column references read by every row property. InitClass creates them, and InitVars
    ''' rebinds them after a merge or clone.
    ''' </summary>
    Private dcFLAG As DataColumn
    Private dcDatVar As DataColumn
    Private dcOraVar As DataColumn
    Private dcFlagEdit As DataColumn
    Private dcChiavePadre As DataColumn
    Private dcChiaveCustom As DataColumn
    Private dcCalc_op As DataColumn
    Private dcOP01Opzione As DataColumn
    Private dcOP01Rinnovo As DataColumn
    Private dcNFigli_I As DataColumn
    Private dcOP21Opzione As DataColumn
    Private dcOP21PossDoc As DataColumn
    Private dcOP21Continuazione As DataColumn
    Private dcOP21IdRuling As DataColumn
    Private dcSys_NumArc As DataColumn
    Private dcSys_Identity As DataColumn
    Private dcSys_NumDic As DataColumn

    ''' <summary>
    ''' Builds the columns first, then sets the base-class metadata: database name, YearForDbUnico,
    ''' an empty Schema, OrdineAggiornamento 0 and ProgramNs.
    ''' </summary>
    Friend Sub New() 'Tabella creata dalla procedura
      MyBase.New("750_058")
      Call Me.InitClass()
      MyBase.NomeDatabase = "TELROTRO-2024"
      MyBase.YearForDbUnico = "2024"
      MyBase.Schema = ""
      MyBase.OrdineAggiornamento = 0
      MyBase.ProgramNs = "obbedor"
    End Sub
    ''' <summary>
    ''' Used on the serialization path. Only the source table's name is taken, with no columns or
    ''' constraints, so the column fields stay Nothing until InitVars runs after the merge. The same
    ''' metadata values are repeated here so both creation paths carry them.
    ''' </summary>
    Friend Sub New(ByVal table As System.Data.DataTable)
      MyBase.New(table.TableName)
      MyBase.NomeDatabase = "TELROTRO-2024"
      MyBase.YearForDbUnico = "2024"
      MyBase.Schema = ""
      MyBase.OrdineAggiornamento = 0
      MyBase.ProgramNs = "obbedor"
    End Sub


  ''' <summary>
  ''' Rebinds each column field by name. A column missing from the table leaves bridator field Nothing,
  ''' and the matching row property then fails.
  ''' </summary>
  Friend Overloads Sub InitVars()
      dcFLAG = MyBase.Columns("FLAG")
      dcDatVar = MyBase.Columns("DatVar")
      dcOraVar = MyBase.Columns("OraVar")
      dcFlagEdit = MyBase.Columns("FlagEdit")
      dcChiavePadre = MyBase.Columns("ChiavePadre")
      dcChiaveCustom = MyBase.Columns("ChiaveCustom")
      dcCalc_op = MyBase.Columns("Calc_op")
      dcOP01Opzione = MyBase.Columns("OP01Opzione")
      dcOP01Rinnovo = MyBase.Columns("OP01Rinnovo")
      dcNFigli_I = MyBase.Columns("NFigli_I")
      dcOP21Opzione = MyBase.Columns("OP21Opzione")
      dcOP21PossDoc = MyBase.Columns("OP21PossDoc")
      dcOP21Continuazione = MyBase.Columns("OP21Continuazione")
      dcOP21IdRuling = MyBase.Columns("OP21IdRuling")
      dcSys_NumArc = MyBase.Columns("Sys_NumArc")
      dcSys_Identity = MyBase.Columns("Sys_Identity")
      dcSys_NumDic = MyBase.Columns("Sys_NumDic")
    End Sub

    Private Sub InitClass()
      ' Each string column gets a MaxLength, so storing a longer value into the row raises an
      ' ArgumentException. FLAG holds one character.
      Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcFLAG.MaxLength = 1
      MyBase.Columns.Add(dcFLAG)

      Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcDatVar.MaxLength = 6
      MyBase.Columns.Add(dcDatVar)

      Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcOraVar.MaxLength = 4
      MyBase.Columns.Add(dcOraVar)

      Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcFlagEdit.MaxLength = 1
      MyBase.Columns.Add(dcFlagEdit)

      Me.dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcChiavePadre.MaxLength = 4
      ' ChiavePadre and ChiaveCustom carry a PK extended property for code that reads column
      ' metadata. Sys_NumArc is part of the key constraint below but carries no such tag.
      dcChiavePadre.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(dcChiavePadre)

      Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcChiaveCustom.MaxLength = 3
      dcChiaveCustom.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(dcChiaveCustom)

      ' Int16 with no length limit in the schema. The row setter accepts only 0 or 1.
      Me.dcCalc_op = New DataColumn("Calc_op", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(dcCalc_op)

      Me.dcOP01Opzione = New DataColumn("OP01Opzione", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcOP01Opzione.MaxLength = 1
      MyBase.Columns.Add(dcOP01Opzione)

      Me.dcOP01Rinnovo = New DataColumn("OP01Rinnovo", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcOP01Rinnovo.MaxLength = 1
      MyBase.Columns.Add(dcOP01Rinnovo)

      Me.dcNFigli_I = New DataColumn("NFigli_I", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(dcNFigli_I)

      Me.dcOP21Opzione = New DataColumn("OP21Opzione", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcOP21Opzione.MaxLength = 1
      MyBase.Columns.Add(dcOP21Opzione)

      Me.dcOP21PossDoc = New DataColumn("OP21PossDoc", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcOP21PossDoc.MaxLength = 1
      MyBase.Columns.Add(dcOP21PossDoc)

      Me.dcOP21Continuazione = New DataColumn("OP21Continuazione", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcOP21Continuazione.MaxLength = 1
      MyBase.Columns.Add(dcOP21Continuazione)

      Me.dcOP21IdRuling = New DataColumn("OP21IdRuling", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcOP21IdRuling.MaxLength = 14
      MyBase.Columns.Add(dcOP21IdRuling)

      ' Third column of the primary key, limited to 3 characters.
      Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
      dcSys_NumArc.MaxLength = 3
      MyBase.Columns.Add(dcSys_NumArc)

      ' Identity column filled by the table. The first row created gets 1, the next 2, and so on,
      ' because the seed and step are both 1.
      Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
      dcSys_Identity.AllowDBNull = False
      dcSys_Identity.AutoIncrement = True
      dcSys_Identity.AutoIncrementSeed = 1
      dcSys_Identity.AutoIncrementStep = 1
      MyBase.Columns.Add(dcSys_Identity)

      ' Required and without a default. A row whose Sys_NumDic is left unset is rejected when it
      ' is added while constraints are enforced.
      Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
      dcSys_NumDic.AllowDBNull = False
      MyBase.Columns.Add(dcSys_NumDic)

      ' The True argument makes this three-column constraint the table's primary key. FindByKey
      ' depends on it, and bridator column order must match the argument order there. With
      ' EnforceConstraints on, a second row with the same ChiavePadre, ChiaveCustom and Sys_NumArc
      ' raises a ConstraintException when it is added.
      Dim uc750_058 As New UniqueConstraint("Uqc750_058", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True)
      MyBase.Constraints.Add(uc750_058)
    End Sub

    ''' <summary>
    ''' The column accessors return the cached fields. On a table built by the name-only constructor
    ''' they return Nothing until InitVars runs.
    ''' </summary>
    Public ReadOnly Property FLAGColumn() As DataColumn
      Get
        Return Me.dcFLAG
      End Get
    End Property

    Public ReadOnly Property DatVarColumn() As DataColumn
      Get
        Return Me.dcDatVar
      End Get
    End Property

    Public ReadOnly Property OraVarColumn() As DataColumn
      Get
        Return Me.dcOraVar
      End Get
    End Property

    Public ReadOnly Property FlagEditColumn() As DataColumn
      Get
        Return Me.dcFlagEdit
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

    Public ReadOnly Property Calc_opColumn() As DataColumn
      Get
        Return Me.dcCalc_op
      End Get
    End Property

    Public ReadOnly Property OP01OpzioneColumn() As DataColumn
      Get
        Return Me.dcOP01Opzione
      End Get
    End Property

    Public ReadOnly Property OP01RinnovoColumn() As DataColumn
      Get
        Return Me.dcOP01Rinnovo
      End Get
    End Property

    Public ReadOnly Property NFigli_IColumn() As DataColumn
      Get
        Return Me.dcNFigli_I
      End Get
    End Property

    Public ReadOnly Property OP21OpzioneColumn() As DataColumn
      Get
        Return Me.dcOP21Opzione
      End Get
    End Property

    Public ReadOnly Property OP21PossDocColumn() As DataColumn
      Get
        Return Me.dcOP21PossDoc
      End Get
    End Property

    Public ReadOnly Property OP21ContinuazioneColumn() As DataColumn
      Get
        Return Me.dcOP21Continuazione
      End Get
    End Property

    Public ReadOnly Property OP21IdRulingColumn() As DataColumn
      Get
        Return Me.dcOP21IdRuling
      End Get
    End Property

    Public ReadOnly Property Sys_NumArcColumn() As DataColumn
      Get
        Return Me.dcSys_NumArc
      End Get
    End Property

    Public ReadOnly Property Sys_IdentityColumn() As DataColumn
      Get
        Return Me.dcSys_Identity
      End Get
    End Property

    Public ReadOnly Property Sys_NumDicColumn() As DataColumn
      Get
        Return Me.dcSys_NumDic
      End Get
    End Property

    ''' <summary>
    ''' Counts every row in the collection, including rows marked Deleted that have not yet been
    ''' accepted.
    ''' </summary>
    Public ReadOnly Property Count() As Int32
      Get
        Return Me.Rows.Count
      End Get
    End Property

    ''' <summary>
    ''' Casts the row at the index. An index outside 0 to Count-1 throws from the Rows collection.
    ''' </summary>
    Public Default ReadOnly Property Item(ByVal index As Integer) As _750_058Row
      Get
        Return CType(Me.Rows(index), _750_058Row)
      End Get
    End Property

    ''' <summary>
    ''' As with the DataSet clone, the column fields of the copy must be rebound to bridator own columns.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataTable
      Dim tmpClone As _750_058DataTable = CType(MyBase.Clone, _750_058DataTable)
      tmpClone.Initvars()
      Return tmpClone
    End Function

    ''' <summary>
    ''' NewRow goes through NewRowFromBuilder, so the cast always holds. The row is detached, though
    ''' it already has its Sys_Identity, until Add_750_058Row is called.
    ''' </summary>
    Public Function New_750_058Row() As _750_058Row
      Return CType(MyBase.NewRow, _750_058Row)
    End Function


    ''' <summary>
    ''' Rows.Remove takes the row out of the table entirely rather than marking it Deleted, so no
    ''' deletion remains in the table's changes.
    ''' </summary>
    Public Sub Remove_750_058Row(ByVal row As _750_058Row)
      Me.Rows.Remove(row)
    End Sub

    ''' <summary>
    ''' Adding runs the constraint checks. A duplicate key or an unset Sys_NumDic makes the add
    ''' fail, and the row stays detached.
    ''' </summary>
    Public Sub Add_750_058Row(ByVal row As _750_058Row)
      Me.Rows.Add(row)
    End Sub

    ''' <summary>
    ''' Yields the rows as DataRow objects. Callers cast each one to _750_058Row.
    ''' </summary>
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
      Return Me.Rows.GetEnumerator
    End Function

    ''' <summary>
    ''' These two overrides make every row the table creates, whether from NewRow, loading or
    ''' merging, a _750_058Row. That is what allows the casts in Item and FindByKey.
    ''' </summary>
    Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
      Return New _750_058Row(builder)
    End Function

    Protected Overrides Function GetRowType() As System.Type
      Return GetType(_750_058Row)
    End Function

    ''' <summary>
    ''' Key values go in the primary key's column order: ChiavePadre, ChiaveCustom, then Sys_NumArc.
    ''' With no matching row the result is Nothing.
    ''' </summary>
    Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_058row
      Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_058row)
    End Function


  End Class
#End Region

#Region "Classe _750_058Row"
  <System.Diagnostics.DebuggerStepThrough()> _
  Public Class _750_058Row
    Inherits DataRowBase

    ''' <summary>
    ''' Table that built the row. Every property resolves its column through it.
    ''' </summary>
    Private dt750_058 As _750_058DataTable

    Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
      MyBase.New(rb)
      ' The owning table is cached when the row is built. Every property resolves bridator column
      ' through this table.
      Me.dt750_058 = CType(Me.Table, _750_058DataTable)
    End Sub


    ''' <summary>
    ''' Getter pattern shared by every property: read the raw value, convert it with the base
    ''' helper, write objrtn back into the row, and return the converted value.
    ''' </summary>
    Public Property FLAG() As String
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.FLAGColumn)
        Dim rtn As String = MyBase.GetFieldString(objrtn, dt750_058.FLAGColumn.ColumnName)
        MyBase.Item(dt750_058.FLAGColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As String)
        ' Setter pattern shared by every property: read the current raw value, let SetField
        ' combine it with the new value, then store whatever objvalue holds. A string longer than
        ' the column's MaxLength is rejected at that final assignment.
        Dim objvalue As Object = MyBase.Item(dt750_058.FLAGColumn)
        MyBase.SetField(objvalue, Value, dt750_058.FLAGColumn.ColumnName)
        MyBase.Item(dt750_058.FLAGColumn) = objvalue
      End Set
    End Property

    ''' <summary>
    ''' DatVar holds at most 6 characters, so a 7-character value fails when it is stored.
    ''' </summary>
    Public Property DatVar() As String
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.DatVarColumn)
        Dim rtn As String = MyBase.GetFieldString(objrtn, dt750_058.DatVarColumn.ColumnName)
        MyBase.Item(dt750_058.DatVarColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As String)
        Dim objvalue As Object = MyBase.Item(dt750_058.DatVarColumn)
        MyBase.SetField(objvalue, Value, dt750_058.DatVarColumn.ColumnName)
        MyBase.Item(dt750_058.DatVarColumn) = objvalue
      End Set
    End Property

    ''' <summary>
    ''' OraVar holds at most 4 characters.
    ''' </summary>
    Public Property OraVar() As String
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.OraVarColumn)
        Dim rtn As String = MyBase.GetFieldString(objrtn, dt750_058.OraVarColumn.ColumnName)
        MyBase.Item(dt750_058.OraVarColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As String)
        Dim objvalue As Object = MyBase.Item(dt750_058.OraVarColumn)
        MyBase.SetField(objvalue, Value, dt750_058.OraVarColumn.ColumnName)
        MyBase.Item(dt750_058.OraVarColumn) = objvalue
      End Set
    End Property

    ''' <summary>
    ''' FlagEdit holds a single character.
    ''' </summary>
    Public Property FlagEdit() As String
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.FlagEditColumn)
        Dim rtn As String = MyBase.GetFieldString(objrtn, dt750_058.FlagEditColumn.ColumnName)
        MyBase.Item(dt750_058.FlagEditColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As String)
        Dim objvalue As Object = MyBase.Item(dt750_058.FlagEditColumn)
        MyBase.SetField(objvalue, Value, dt750_058.FlagEditColumn.ColumnName)
        MyBase.Item(dt750_058.FlagEditColumn) = objvalue
      End Set
    End Property

    ''' <summary>
    ''' First key column, at most 4 characters. On a row already in the table, a new value that
    ''' matches another row's ChiavePadre, ChiaveCustom and Sys_NumArc raises a ConstraintException
    ''' while constraints are enforced.
    ''' </summary>
    Public Property ChiavePadre() As String
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.ChiavePadreColumn)
        Dim rtn As String = MyBase.GetFieldString(objrtn, dt750_058.ChiavePadreColumn.ColumnName)
        MyBase.Item(dt750_058.ChiavePadreColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As String)
        Dim objvalue As Object = MyBase.Item(dt750_058.ChiavePadreColumn)
        MyBase.SetField(objvalue, Value, dt750_058.ChiavePadreColumn.ColumnName)
        MyBase.Item(dt750_058.ChiavePadreColumn) = objvalue
      End Set
    End Property

    ''' <summary>
    ''' Second key column, at most 3 characters, with the same duplicate-key rule as ChiavePadre.
    ''' </summary>
    Public Property ChiaveCustom() As String
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.ChiaveCustomColumn)
        Dim rtn As String = MyBase.GetFieldString(objrtn, dt750_058.ChiaveCustomColumn.ColumnName)
        MyBase.Item(dt750_058.ChiaveCustomColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As String)
        Dim objvalue As Object = MyBase.Item(dt750_058.ChiaveCustomColumn)
        MyBase.SetField(objvalue, Value, dt750_058.ChiaveCustomColumn.ColumnName)
        MyBase.Item(dt750_058.ChiaveCustomColumn) = objvalue
      End Set
    End Property

    ''' <summary>
    ''' Getter converts through GetFieldShort because the column is Int16.
    ''' </summary>
    Public Property Calc_op() As Int16
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.Calc_opColumn)
        Dim rtn As Int16 = MyBase.GetFieldShort(objrtn, dt750_058.Calc_opColumn.ColumnName)
        MyBase.Item(dt750_058.Calc_opColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As Int16)
        ' Only 0 and 1 pass: their text is found inside "0|1", while 2 gives "2" and 10 gives
        ' "10", neither of which is. A rejected value shows a message box.
        If Not "0|1".Contains(Value.ToString) Then
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_op della tabella 750_058", Value.ToString))
          ' Leaves the stored value unchanged for a rejected input, and nothing is raised to the
          ' caller.
          Exit Property
        End If
        Dim objvalue As Object = MyBase.Item(dt750_058.Calc_opColumn)
        MyBase.SetField(objvalue, Value, dt750_058.Calc_opColumn.ColumnName)
        MyBase.Item(dt750_058.Calc_opColumn) = objvalue
      End Set
    End Property

    ''' <summary>
    ''' Single-character option column, handled with the plain string pattern.
    ''' </summary>
    Public Property OP01Opzione() As String
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.OP01OpzioneColumn)
        Dim rtn As String = MyBase.GetFieldString(objrtn, dt750_058.OP01OpzioneColumn.ColumnName)
        MyBase.Item(dt750_058.OP01OpzioneColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As String)
        Dim objvalue As Object = MyBase.Item(dt750_058.OP01OpzioneColumn)
        MyBase.SetField(objvalue, Value, dt750_058.OP01OpzioneColumn.ColumnName)
        MyBase.Item(dt750_058.OP01OpzioneColumn) = objvalue
      End Set
    End Property

    ''' <summary>
    ''' Single-character column, same pattern as OP01Opzione.
    ''' </summary>
    Public Property OP01Rinnovo() As String
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.OP01RinnovoColumn)
        Dim rtn As String = MyBase.GetFieldString(objrtn, dt750_058.OP01RinnovoColumn.ColumnName)
        MyBase.Item(dt750_058.OP01RinnovoColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As String)
        Dim objvalue As Object = MyBase.Item(dt750_058.OP01RinnovoColumn)
        MyBase.SetField(objvalue, Value, dt750_058.OP01RinnovoColumn.ColumnName)
        MyBase.Item(dt750_058.OP01RinnovoColumn) = objvalue
      End Set
    End Property

    ''' <summary>
    ''' Int16 column with no range check here, unlike Calc_op.
    ''' </summary>
    Public Property NFigli_I() As Int16
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.NFigli_IColumn)
        Dim rtn As Int16 = MyBase.GetFieldShort(objrtn, dt750_058.NFigli_IColumn.ColumnName)
        MyBase.Item(dt750_058.NFigli_IColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As Int16)
        Dim objvalue As Object = MyBase.Item(dt750_058.NFigli_IColumn)
        MyBase.SetField(objvalue, Value, dt750_058.NFigli_IColumn.ColumnName)
        MyBase.Item(dt750_058.NFigli_IColumn) = objvalue
      End Set
    End Property

    ''' <summary>
    ''' Each of the OP21 single-character columns follows the plain string pattern.
    ''' </summary>
    Public Property OP21Opzione() As String
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.OP21OpzioneColumn)
        Dim rtn As String = MyBase.GetFieldString(objrtn, dt750_058.OP21OpzioneColumn.ColumnName)
        MyBase.Item(dt750_058.OP21OpzioneColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As String)
        Dim objvalue As Object = MyBase.Item(dt750_058.OP21OpzioneColumn)
        MyBase.SetField(objvalue, Value, dt750_058.OP21OpzioneColumn.ColumnName)
        MyBase.Item(dt750_058.OP21OpzioneColumn) = objvalue
      End Set
    End Property

    Public Property OP21PossDoc() As String
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.OP21PossDocColumn)
        Dim rtn As String = MyBase.GetFieldString(objrtn, dt750_058.OP21PossDocColumn.ColumnName)
        MyBase.Item(dt750_058.OP21PossDocColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As String)
        Dim objvalue As Object = MyBase.Item(dt750_058.OP21PossDocColumn)
        MyBase.SetField(objvalue, Value, dt750_058.OP21PossDocColumn.ColumnName)
        MyBase.Item(dt750_058.OP21PossDocColumn) = objvalue
      End Set
    End Property

    Public Property OP21Continuazione() As String
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.OP21ContinuazioneColumn)
        Dim rtn As String = MyBase.GetFieldString(objrtn, dt750_058.OP21ContinuazioneColumn.ColumnName)
        MyBase.Item(dt750_058.OP21ContinuazioneColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As String)
        Dim objvalue As Object = MyBase.Item(dt750_058.OP21ContinuazioneColumn)
        MyBase.SetField(objvalue, Value, dt750_058.OP21ContinuazioneColumn.ColumnName)
        MyBase.Item(dt750_058.OP21ContinuazioneColumn) = objvalue
      End Set
    End Property

    ''' <summary>
    ''' The longest string column, at most 14 characters.
    ''' </summary>
    Public Property OP21IdRuling() As String
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.OP21IdRulingColumn)
        Dim rtn As String = MyBase.GetFieldString(objrtn, dt750_058.OP21IdRulingColumn.ColumnName)
        MyBase.Item(dt750_058.OP21IdRulingColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As String)
        Dim objvalue As Object = MyBase.Item(dt750_058.OP21IdRulingColumn)
        MyBase.SetField(objvalue, Value, dt750_058.OP21IdRulingColumn.ColumnName)
        MyBase.Item(dt750_058.OP21IdRulingColumn) = objvalue
      End Set
    End Property

    ''' <summary>
    ''' Third key column, at most 3 characters. Changing it on an attached row is subject to the
    ''' same duplicate-key check as ChiavePadre.
    ''' </summary>
    Public Property Sys_NumArc() As String
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.Sys_NumArcColumn)
        Dim rtn As String = MyBase.GetFieldString(objrtn, dt750_058.Sys_NumArcColumn.ColumnName)
        MyBase.Item(dt750_058.Sys_NumArcColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As String)
        Dim objvalue As Object = MyBase.Item(dt750_058.Sys_NumArcColumn)
        MyBase.SetField(objvalue, Value, dt750_058.Sys_NumArcColumn.ColumnName)
        MyBase.Item(dt750_058.Sys_NumArcColumn) = objvalue
      End Set
    End Property

    ''' <summary>
    ''' Setting this property replaces the value the table generated for the row, and later rows
    ''' keep counting from the table's own sequence.
    ''' </summary>
    Public Property Sys_Identity() As Int32
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.Sys_IdentityColumn)
        Dim rtn As Int32 = MyBase.GetFieldInt(objrtn, dt750_058.Sys_IdentityColumn.ColumnName)
        MyBase.Item(dt750_058.Sys_IdentityColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As Int32)
        Dim objvalue As Object = MyBase.Item(dt750_058.Sys_IdentityColumn)
        MyBase.SetField(objvalue, Value, dt750_058.Sys_IdentityColumn.ColumnName)
        MyBase.Item(dt750_058.Sys_IdentityColumn) = objvalue
      End Set
    End Property

    ''' <summary>
    ''' Required column. Set it before adding the row, since the table gives it no default value.
    ''' </summary>
    Public Property Sys_NumDic() As Int32
      Get
        Dim objrtn As Object = MyBase.Item(dt750_058.Sys_NumDicColumn)
        Dim rtn As Int32 = MyBase.GetFieldInt(objrtn, dt750_058.Sys_NumDicColumn.ColumnName)
        MyBase.Item(dt750_058.Sys_NumDicColumn) = objrtn
        Return rtn
      End Get
      Set(ByVal Value As Int32)
        Dim objvalue As Object = MyBase.Item(dt750_058.Sys_NumDicColumn)
        MyBase.SetField(objvalue, Value, dt750_058.Sys_NumDicColumn.ColumnName)
        MyBase.Item(dt750_058.Sys_NumDicColumn) = objvalue
      End Set
    End Property


  End Class

#End Region


#End Region


End Class
