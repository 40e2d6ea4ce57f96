' Defines a typed DataSet holding one table whose columns are built in code and reached through
' typed column and row properties. A caller gets the set either from the public constructor, which
' creates the table and its columns, or from the serialization constructor, which rebuilds the
' table from a stored XML schema and merges it in. On either path, the set's table field and the
' table's column fields must be bound, by InitClass or InitVars, before the typed properties are
' used. Clone repeats that binding on copies. The table creates rows through NewRowFromBuilder,
' and each row caches its typed table so its properties read and write the cell of the matching
' column.
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.IO
Imports System.Xml


<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_047
  Inherits DataSetBase

#Region " DataTable"
  ''' <summary>
  ''' Refers to the set's only table. InitClass or InitVars sets it, and the _750_047 property
  ''' returns it.
  ''' </summary>
  Private dt750_047 As _750_047DataTable  ' 750_047  

#End Region

#Region "Costruttori"

  Public Sub New()
    InitClass()
  End Sub

  Protected Sub New(ByVal info As SerializationInfo, _
                    ByVal context As StreamingContext)
    ' With Option Strict Off, the Object returned by GetValue converts implicitly to String.
    Dim XmlSchema As String = info.GetValue("XmlSchema", GetType(System.String))
    If Not XmlSchema Is Nothing Then
      Dim ds As System.Data.DataSet = New System.Data.DataSet
      ds.ReadXmlSchema(New XmlTextReader(New StringReader(XmlSchema)))
      If Not ds.Tables("750_047") Is Nothing Then
        ' The table built here takes only the schema table's name. Its columns arrive through the
        ' Merge below, where MissingSchemaAction.Add creates them on this table.
        Me.Tables.Add(New _750_047DataTable(ds.Tables("750_047")))
      End If
      Me.DataSetName = ds.DataSetName
      Me.EnforceConstraints = ds.EnforceConstraints
      Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)

      ' Binding runs after the Merge so the table field and its column fields point at the merged
      ' columns.
      InitVars()
    Else
      ' When no schema was stored, the set falls back to building the table and its columns from
      ' scratch.
      InitClass()
    End If
    ' Runs on both branches, after the table exists, handing the remaining serialized content to
    ' the base DataSet.
    GetSerializationData(info, context)
  End Sub

  ''' <summary>
  ''' Inizializza il riferimento alle varie tabelle presenti nell'oggetto Dataset
  ''' </summary>
  ''' <remarks></remarks>
  Friend Sub InitVars()
    ' Tables(name) yields Nothing when no table has that name, and the guard then skips column
    ' binding.
    dt750_047 = Me.Tables("750_047")
    If dt750_047 IsNot Nothing Then dt750_047.InitVars()
  End Sub

  Private Sub InitClass()
    ' Produces the set name "ds750_047".
    Me.DataSetName = "ds" & "750_047"
    Me.EnforceConstraints = True

    dt750_047 = New _750_047DataTable()
    Me.Tables.Add(dt750_047)

  End Sub
  ''' <summary>
  ''' Returning False reports the Tables and Relations collections as not needing serialization as
  ''' property values.
  ''' </summary>
  Protected Overrides Function ShouldSerializeTables() As Boolean
    Return False
  End Function
  Protected Overrides Function ShouldSerializeRelations() As Boolean
    Return False
  End Function

  ''' <summary>
  ''' Ritorna la tabella, presente nel DataSet, avente il tipo specificato
  ''' </summary>
  ''' <param name="objtype">Tipo della tabella da ricercare</param>
  ''' <returns>Riferimento alla tabella, null se la tabella non è stata trovata</returns>
  ''' <remarks></remarks>
  Public Overloads Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
    Dim objTable As System.Data.DataTable
    For Each objTable In Me.Tables
      ' Uses exact type identity, so a subclass of objtype does not match. The first matching
      ' table is returned, and Nothing when none matches.
      If objTable.GetType Is objtype Then
        Return objTable
      End If
    Next
    Return Nothing
  End Function

#End Region

#Region "Tabella [750_047]"
  Public ReadOnly Property _750_047() As _750_047DataTable
    Get
      Return dt750_047
    End Get
  End Property

  Public Overrides Function Clone() As Data.DataSet
    ' The base Clone copies the schema without rows. InitVars then rebinds the clone's table field
    ' to a table the clone actually holds.
    Dim cln As ds750_047 = CType(MyBase.Clone, ds750_047)
    cln.InitVars()
    Return cln
  End Function

<System.Diagnostics.DebuggerStepThrough()> _
Public Class _750_047DataTable
  Inherits DataTableBase
  Implements System.Collections.IEnumerable

  'Colonne
  Private dcFLAG As System.Data.DataColumn
  ''' <summary>
  ''' Each column field is set either by InitClass when the table is fresh or by InitVars through
  ''' name lookup. The row properties reach them through the matching Column properties.
  ''' </summary>
  Private dcDatVar As System.Data.DataColumn
  Private dcOraVar As System.Data.DataColumn
  Private dcFlagEdit As System.Data.DataColumn
  Private dcChiavePadreDic As System.Data.DataColumn
  Private dcChiavePadreCustom As System.Data.DataColumn
  Private dcChiaveCustom As System.Data.DataColumn
  Private dcS41CodFis As System.Data.DataColumn
  Private dcS41Ritenute As System.Data.DataColumn
  Private dcS41TipoQuadro As System.Data.DataColumn
  Private dcSys_NumArc As System.Data.DataColumn
  Private dcSys_Identity As System.Data.DataColumn
  Private dcSys_NumDic As System.Data.DataColumn


  ''' <summary>
  ''' The fresh-table path builds all columns, then fills the base properties with a fixed database
  ''' name, year, empty schema, update order 0 and program namespace.
  ''' </summary>
  Friend Sub New()
    MyBase.New("750_047")

    InitClass()

    Me.NomeDatabase = "BNSTUDIO-2024"
    Me.YearForDbUnico = "2024"
    Me.Schema = ""
    Me.OrdineAggiornamento = 0
    Me.ProgramNs = "obbedor"
  End Sub

  ''' <summary>
  ''' Copies only the table name and builds no columns. The caller must add columns, as the
  ''' DataSet's Merge does, and then call InitVars.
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
  ''' Inizializza il riferimento alle colonne della tabella
  ''' </summary>
  ''' <remarks></remarks>
  Friend Sub InitVars()

    'Colonne
    dcFLAG = Me.Columns("FLAG")
    ' Columns(name) gives Nothing for a missing column, leaving that field Nothing.
    dcDatVar = Me.Columns("DatVar")
    dcOraVar = Me.Columns("OraVar")
    dcFlagEdit = Me.Columns("FlagEdit")
    dcChiavePadreDic = Me.Columns("ChiavePadreDic")
    dcChiavePadreCustom = Me.Columns("ChiavePadreCustom")
    dcChiaveCustom = Me.Columns("ChiaveCustom")
    dcS41CodFis = Me.Columns("S41CodFis")
    dcS41Ritenute = Me.Columns("S41Ritenute")
    dcS41TipoQuadro = Me.Columns("S41TipoQuadro")
    dcSys_NumArc = Me.Columns("Sys_NumArc")
    dcSys_Identity = Me.Columns("Sys_Identity")
    dcSys_NumDic = Me.Columns("Sys_NumDic")

  End Sub

  Private Sub InitClass()

    'Colonne
    dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
    dcFLAG.MaxLength = 1
    Me.Columns.Add(dcFLAG)
    dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
    ' MaxLength makes the column reject longer strings; for example, a seven-character DatVar
    ' value raises an error on assignment.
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
    ' Marks this key part as metadata only. The constraint at the end of InitClass is what
    ' actually enforces the key.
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
    dcS41CodFis = New DataColumn("S41CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
    dcS41CodFis.MaxLength = 16
    Me.Columns.Add(dcS41CodFis)
    ' Numeric columns carry no length limit.
    dcS41Ritenute = New DataColumn("S41Ritenute", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS41Ritenute)
    dcS41TipoQuadro = New DataColumn("S41TipoQuadro", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS41TipoQuadro)
    dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
    dcSys_NumArc.MaxLength = 3
    Me.Columns.Add(dcSys_NumArc)
    dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
    dcSys_Identity.AllowDBNull = False
    ' Seed 1 and step 1 give new rows 1, 2, 3 and so on within this table instance. The column is
    ' also part of the key.
    dcSys_Identity.AutoIncrement = True
    dcSys_Identity.AutoIncrementSeed = 1
    dcSys_Identity.AutoIncrementStep = 1
    Me.Columns.Add(dcSys_Identity)
    dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
    ' This column has no default and rejects nulls, so each row needs a value before
    ' Add_750_047Row.
    dcSys_NumDic.AllowDBNull = False
    Me.Columns.Add(dcSys_NumDic)

    ' Passing True makes these five columns the primary key, which also makes them non-null, and
    ' Rows.Find in FindByKey searches it. With EnforceConstraints True, adding a row whose five
    ' values repeat an existing row's raises a constraint error. Rows sharing the three key
    ' strings and Sys_NumArc but holding Sys_Identity 1 and 2 are both accepted.
    Me.Constraints.Add(New UniqueConstraint("Uqc750_047", New System.Data.DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))

  End Sub

  'Colonne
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

  Public ReadOnly Property S41CodFisColumn() As System.Data.DataColumn
    Get
      Return dcS41CodFis
    End Get
  End Property

  Public ReadOnly Property S41RitenuteColumn() As System.Data.DataColumn
    Get
      Return dcS41Ritenute
    End Get
  End Property

  Public ReadOnly Property S41TipoQuadroColumn() As System.Data.DataColumn
    Get
      Return dcS41TipoQuadro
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
  ''' Mirrors Rows.Count.
  ''' </summary>
  Public ReadOnly Property Count() As Integer
    Get
      Return Me.Rows.Count
    End Get
  End Property
  Public Default ReadOnly Property Item(ByVal index As Integer) As _750_047Row
    Get
      ' The cast succeeds because NewRowFromBuilder makes every row a _750_047Row. An index
      ' outside 0 to Count-1 throws from Rows.
      Return CType(Me.Rows(index), _750_047Row)
    End Get
  End Property

  Public Overrides Function Clone() As Data.DataTable
    ' The base Clone copies the columns, and InitVars points this clone's column fields at its own
    ' columns.
    Dim cln As _750_047DataTable = CType(MyBase.Clone, _750_047DataTable)
    cln.InitVars()
    Return cln
  End Function

  Public Function New_750_047Row() As _750_047Row
    ' NewRow goes through NewRowFromBuilder, so the row is typed and already holds the next
    ' Sys_Identity. It stays detached until Add_750_047Row.
    Return CType(Me.NewRow, _750_047Row)
  End Function


  Public Sub Remove_750_047Row(ByVal row As _750_047Row)
    ' Rows.Remove takes the row out of the collection at once rather than marking it Deleted.
    Me.Rows.Remove(row)
  End Sub

  Public Overloads Sub Add_750_047Row(ByVal row As _750_047Row)
    Me.Rows.Add(row)
  End Sub



  Public Overloads Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
    ' Yields the table's rows, typed as Object.
    Return Me.Rows.GetEnumerator
  End Function


  Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
    ' DataTable calls this hook whenever it needs a row instance, so every row becomes a
    ' _750_047Row.
    Return New _750_047Row(builder)
  End Function

  Protected Overrides Function GetRowType() As System.Type
    ' Lets DataTable build arrays of the typed row class.
    Return GetType(_750_047Row)
  End Function

  Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_047Row
    ' The values must follow the constraint's column order: three key strings, Sys_NumArc, then
    ' Sys_Identity. Nothing is returned when no row matches.
    Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_047Row)
  End Function


End Class


<System.Diagnostics.DebuggerStepThrough()> _
Public Class _750_047Row
  Inherits DataRowBase

  ''' <summary>
  ''' Set once in the constructor. Every property below resolves its column through it.
  ''' </summary>
  Private dt750_047 As _750_047DataTable

  ''' <summary>
  ''' Caches the typed table so the property accessors can reach bridator column objects without casting
  ''' again.
  ''' </summary>
  Friend Sub New(ByVal rb As DataRowBuilder)
    MyBase.New(rb)

    dt750_047 = CType(Me.Table, _750_047DataTable)

  End Sub

  Public Property FLAG() As String
    Get
      Return GetFieldString(dt750_047.FLAGColumn)
    End Get
    Set(ByVal Value As String)
      SetField(dt750_047.FLAGColumn, Value)
    End Set
  End Property

  Public Property DatVar() As String
    Get
      Return GetFieldString(dt750_047.DatVarColumn)
    End Get
    Set(ByVal Value As String)
      SetField(dt750_047.DatVarColumn, Value)
    End Set
  End Property

  Public Property OraVar() As String
    Get
      Return GetFieldString(dt750_047.OraVarColumn)
    End Get
    Set(ByVal Value As String)
      SetField(dt750_047.OraVarColumn, Value)
    End Set
  End Property

  Public Property FlagEdit() As String
    Get
      Return GetFieldString(dt750_047.FlagEditColumn)
    End Get
    Set(ByVal Value As String)
      SetField(dt750_047.FlagEditColumn, Value)
    End Set
  End Property

  Public Property ChiavePadreDic() As String
    Get
      Return GetFieldString(dt750_047.ChiavePadreDicColumn)
    End Get
    Set(ByVal Value As String)
      SetField(dt750_047.ChiavePadreDicColumn, Value)
    End Set
  End Property

  Public Property ChiavePadreCustom() As String
    Get
      Return GetFieldString(dt750_047.ChiavePadreCustomColumn)
    End Get
    Set(ByVal Value As String)
      SetField(dt750_047.ChiavePadreCustomColumn, Value)
    End Set
  End Property

  Public Property ChiaveCustom() As String
    Get
      Return GetFieldString(dt750_047.ChiaveCustomColumn)
    End Get
    Set(ByVal Value As String)
      SetField(dt750_047.ChiaveCustomColumn, Value)
    End Set
  End Property

  Public Property S41CodFis() As String
    Get
      Return GetFieldString(dt750_047.S41CodFisColumn)
    End Get
    Set(ByVal Value As String)
      SetField(dt750_047.S41CodFisColumn, Value)
    End Set
  End Property

  Public Property S41Ritenute() As Long
    Get
      Return GetFieldlong(dt750_047.S41RitenuteColumn)
    End Get
    Set(ByVal Value As Long)
      SetField(dt750_047.S41RitenuteColumn, Value)
    End Set
  End Property

  ''' <summary>
  ''' A read-only overload that passes bolNegative through to GetFieldlong alongside the column.
  ''' </summary>
  Public ReadOnly Property S41Ritenute(ByVal bolNegative As Boolean) As Long
    Get
      Return GetFieldlong(dt750_047.S41RitenuteColumn, bolNegative)
    End Get
 End Property

  Public Property S41TipoQuadro() As Short
    Get
      Return GetFieldShort(dt750_047.S41TipoQuadroColumn)
    End Get
    Set(ByVal Value As Short)
      ' A substring test against "0|1|2|3" that, for Short values, accepts exactly 0 to 3. For 5,
      ' "5" is not found, so a message box appears and the stored value stays as it was. For 12,
      ' "12" is not found either, because the text holds "1|2".
      If Not "0|1|2|3".Contains(Value.ToString) Then
        MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S41TipoQuadro della tabella 750_047", Value.ToString))
      Else
        SetField(dt750_047.S41TipoQuadroColumn, Value)
      End If
    End Set
  End Property

  Public Property Sys_NumArc() As String
    Get
      Return GetFieldString(dt750_047.Sys_NumArcColumn)
    End Get
    Set(ByVal Value As String)
      SetField(dt750_047.Sys_NumArcColumn, Value)
    End Set
  End Property

  Public Property Sys_Identity() As Integer
    Get
      Return GetFieldInt(dt750_047.Sys_IdentityColumn)
    End Get
    Set(ByVal Value As Integer)
      ' Writing this value replaces the number the auto-increment assigned when the row was
      ' created.
      SetField(dt750_047.Sys_IdentityColumn, Value)
    End Set
  End Property

  Public Property Sys_NumDic() As Integer
    Get
      Return GetFieldInt(dt750_047.Sys_NumDicColumn)
    End Get
    Set(ByVal Value As Integer)
      SetField(dt750_047.Sys_NumDicColumn, Value)
    End Set
  End Property

End Class
#End Region

End Class
