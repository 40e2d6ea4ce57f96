''' <summary>
''' Defines a typed DataSet that holds a single table named 750_172 with thirty columns: 23 strings
''' (17 of them one character long), four Int16 codes and three Int32 system columns. ds750_172
''' creates or rebuilds that table. _750_172DataTable declares the columns and a four-column primary
''' key, and caches each DataColumn in a field. _750_172Row reads and writes each cell through those
''' cached columns, using the base row's GetField and SetField helpers. Those cached fields are the
''' shared state, so any path that creates columns without the table's InitClass must call InitVars
''' afterwards. Rows are made with New_750_172Row, filled, added with Add_750_172Row and looked up
''' with FindByKey.
''' </summary>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_172
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    ''' <summary>
    ''' Cached reference to the typed table, set by InitClass or InitVars and returned by the
    ''' _750_172 property. It stays Nothing when a deserialized schema has no table named 750_172,
    ''' and the property then returns Nothing too.
    ''' </summary>
    Private dt750_172 As _750_172DataTable

    ''' <summary>
    ''' Builds the schema from code. InitClass names the DataSet and adds a fresh _750_172DataTable,
    ''' whose own constructor adds every column and the primary key.
    ''' </summary>
    Sub New()
      InitClass()
    End Sub
    ''' <summary>
    ''' Rebuilds the DataSet during deserialization. When the stream carries an XmlSchema string,
    ''' that schema supplies the columns; otherwise InitClass recreates them from code. In both
    ''' cases GetSerializationData at the end loads the stored rows into the columns that exist by
    ''' then, so the schema has to be in place before it runs.
    ''' </summary>
    Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
      Dim schema As String = CStr(info.GetValue("XmlSchema", GetType(String)))
      If Not schema Is Nothing Then
        Dim ds As New DataSet()
        ' The schema is read into a throwaway DataSet first, so its table can be recreated under
        ' the typed class instead of arriving as a plain DataTable.
        ds.ReadXmlSchema(New Xml.XmlTextReader(New IO.StringReader(schema)))
        If Not ds.Tables("750_172") Is Nothing Then
          ' This constructor copies only the name, so the typed table starts with no columns; the
          ' Merge below supplies them.
          Me.Tables.Add(New _750_172DataTable(ds.Tables("750_172")))
        End If
        ' Name and constraint setting are taken from the schema before merging, so the merge and
        ' the later row load run under the stored EnforceConstraints value.
        Me.DataSetName = ds.DataSetName
        Me.EnforceConstraints = ds.EnforceConstraints
        ' With MissingSchemaAction.Add, the merge adds each column the schema holds to the
        ' same-named typed table here, and adds any other schema table as well. For example, a
        ' schema with 30 columns under 750_172 leaves the typed table with those same 30 columns.
        Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
        ' The columns came from the merge and not from InitClass, so the cached fields on the
        ' DataSet and on the table have to be rebound by name here.
        InitVars()
      Else
        InitClass()
      End If
      ' Runs after either branch, because it reads rows into whatever tables and columns already
      ' exist.
      Me.GetSerializationData(info, context)
    End Sub

  ''' <summary>
  ''' Rebinds the DataSet's cached table by the name 750_172, then the table's cached columns. The
  ''' CType yields Nothing when no such table exists, and the guard then skips the column rebinding.
  ''' </summary>
  Friend Sub InitVars()
  dt750_172 = CType(Me.Tables("750_172"), _750_172DataTable)
  If dt750_172 IsNot Nothing Then
      dt750_172.InitVars()
  End If
  End Sub

  Private Sub InitClass()
  Me.DataSetName = "ds750_172"

  ' With constraints enforced, the Uqc750_172 primary key is checked on every row added, not only
  ' when constraints are switched back on later.
  Me.EnforceConstraints = True

   ' The table constructor has already built every column and the constraint, so the DataSet only
   ' has to register it.
   dt750_172 = New _750_172DataTable()
   Tables.Add(dt750_172)
  End Sub

  ''' <summary>
  ''' Returning False tells the base DataSet not to persist the Tables collection as a property
  ''' value; the table comes back through the constructors instead.
  ''' </summary>
  Protected Overrides Function ShouldSerializeTables() As Boolean
    Return False
  End Function

''' <summary>
''' Same for Relations; this DataSet declares no relations of its own.
''' </summary>
Protected Overrides Function ShouldSerializeRelations() As Boolean
    Return False
  End Function

''' <summary>
''' Returns the first table whose runtime type equals objtype exactly, or Nothing. Derived types do
''' not match: GetType(_750_172DataTable) finds the table built here, but
''' GetType(Framework.Base.Serv_DefBase.DataTableBase) does not match it, even though that table
''' inherits from it.
''' </summary>
Public Function GetTabellaByType(ByVal objtype As Type) As Framework.Base.Serv_DefBase.DataTableBase
    Dim objtable As DataTable
    For Each objtable In Me.Tables
      If objtable.GetType.Equals(objtype) Then
        Return CType(objtable, Framework.Base.Serv_DefBase.DataTableBase)
      End If
    Next
    Return Nothing
  End Function

  ''' <summary>
  ''' Returns the cached field, so it reflects the last InitClass or InitVars run and not a fresh
  ''' lookup in Tables.
  ''' </summary>
  Public ReadOnly Property _750_172() As _750_172DataTable
    Get
      Return dt750_172
    End Get
  End Property

    Public Overrides Function Clone() As DataSet
        ' The base clone copies only the schema. InitVars is needed so the clone's cached fields
        ' point at bridator own table and not at this instance's.
        Dim cln As ds750_172 = CType(MyBase.Clone, ds750_172)
        cln.InitVars()
        Return cln
    End Function


    ''' <summary>
    ''' Typed table for 750_172. It owns the column definitions and caches each DataColumn in a dc
    ''' field, so rows reach their cells without a lookup by name. It also makes the base DataTable
    ''' create _750_172Row objects. Its primary key is KeyDic, Stampata, Sys_ProcessId and
    ''' Sys_UserNumber, in that order.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
Public Class _750_172DataTable
    Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
    Implements System.Collections.IEnumerable

    ''' <summary>
    ''' The dc fields are read by every _750_172Row of this table through the column properties.
    ''' They are assigned by InitClass during construction, or by InitVars after a clone or a merge.
    ''' </summary>
    Private dcFLAG As DataColumn
    Private dcDatVar As DataColumn
    Private dcOraVar As DataColumn
    Private dcFlagEdit As DataColumn
    Private dcKeyDic As DataColumn
    Private dcKeyRagSoc As DataColumn
    Private dcKeyCodFis As DataColumn
    Private dcKeyCodAnag As DataColumn
    Private dcCompilata As DataColumn
    Private dcCompilata_IRAP As DataColumn
    Private dcChiusa As DataColumn
    Private dcStampata As DataColumn
    Private dcStampata_IRAP As DataColumn
    Private dcScaricata As DataColumn
    Private dcScaricata_IRAP As DataColumn
    Private dcInviata As DataColumn
    Private dcInviata_IRAP As DataColumn
    Private dcAccolta As DataColumn
    Private dcAccolta_IRAP As DataColumn
    Private dcScartata As DataColumn
    Private dcScartata_IRAP As DataColumn
    Private dcTipoDich As DataColumn
    Private dcTipoDich_IRAP As DataColumn
    Private dcControllata As DataColumn
    Private dcControllata_IRAP As DataColumn
    Private dcStatoMessaggiRedd As DataColumn
    Private dcStatoMessaggiIrap As DataColumn
    Private dcSys_Identity As DataColumn
    Private dcSys_ProcessId As DataColumn
    Private dcSys_UserNumber As DataColumn

    Friend Sub New()
      ' The name 750_172 must match the name the DataSet uses to find this table again in InitVars
      ' and in the deserialization constructor.
      MyBase.New("750_172")
      InitClass()
      ' These base-class settings are repeated in the other constructor. A change here has to be
      ' made there too, or tables built from a schema will differ from tables built from code.
      Me.NomeDatabase = "BNSTUDIO-2024"
      Me.YearForDbUnico = "2024"
      Me.Schema = ""
      Me.OrdineAggiornamento = 0
      Me.ProgramNs = "obbedor"
    End Sub

    ''' <summary>
    ''' The table passed in supplies only bridator name. Bridator columns and rows are not copied.
    ''' </summary>
    Friend Sub New(ByVal table As DataTable)
      ' Only the name is used; passing Nothing for table throws NullReferenceException here.
      MyBase.New(table.TableName)
      Me.NomeDatabase = "BNSTUDIO-2024"
      Me.YearForDbUnico = "2024"
		  Me.Schema = ""
      Me.OrdineAggiornamento = 0
      Me.ProgramNs = "obbedor"
    End Sub

    ''' <summary>
    ''' Rebinds the cached column fields to this instance's columns by name. Call it whenever the
    ''' columns were created by something other than InitClass. A column missing by name leaves bridator
    ''' field Nothing, and the matching row property then fails.
    ''' </summary>
    Friend Sub InitVars()
      ' Called by the DataSet's InitVars after deserialization and by Clone on both the table and
      ' the DataSet.
      dcFLAG = MyBase.Columns("FLAG")
      dcDatVar = MyBase.Columns("DatVar")
      dcOraVar = MyBase.Columns("OraVar")
      dcFlagEdit = MyBase.Columns("FlagEdit")
      dcKeyDic = MyBase.Columns("KeyDic")
      dcKeyRagSoc = MyBase.Columns("KeyRagSoc")
      dcKeyCodFis = MyBase.Columns("KeyCodFis")
      dcKeyCodAnag = MyBase.Columns("KeyCodAnag")
      dcCompilata = MyBase.Columns("Compilata")
      dcCompilata_IRAP = MyBase.Columns("Compilata_IRAP")
      dcChiusa = MyBase.Columns("Chiusa")
      dcStampata = MyBase.Columns("Stampata")
      dcStampata_IRAP = MyBase.Columns("Stampata_IRAP")
      dcScaricata = MyBase.Columns("Scaricata")
      dcScaricata_IRAP = MyBase.Columns("Scaricata_IRAP")
      dcInviata = MyBase.Columns("Inviata")
      dcInviata_IRAP = MyBase.Columns("Inviata_IRAP")
      dcAccolta = MyBase.Columns("Accolta")
      dcAccolta_IRAP = MyBase.Columns("Accolta_IRAP")
      dcScartata = MyBase.Columns("Scartata")
      dcScartata_IRAP = MyBase.Columns("Scartata_IRAP")
      dcTipoDich = MyBase.Columns("TipoDich")
      dcTipoDich_IRAP = MyBase.Columns("TipoDich_IRAP")
      dcControllata = MyBase.Columns("Controllata")
      dcControllata_IRAP = MyBase.Columns("Controllata_IRAP")
      dcStatoMessaggiRedd = MyBase.Columns("StatoMessaggiRedd")
      dcStatoMessaggiIrap = MyBase.Columns("StatoMessaggiIrap")
      dcSys_Identity = MyBase.Columns("Sys_Identity")
      dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
      dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")
    End Sub

    Private Sub InitClass()
      ' Every column maps to an XML element. String columns get a MaxLength that caps what they
      ' accept: for example, a two-character value does not fit FLAG (limit 1), and a
      ' seven-character value does not fit DatVar (limit 6).
      dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
      dcFLAG.MaxLength = 1
      MyBase.Columns.Add(dcFLAG)
      dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
      dcDatVar.MaxLength = 6
      MyBase.Columns.Add(dcDatVar)
      dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
      dcOraVar.MaxLength = 4
      MyBase.Columns.Add(dcOraVar)
      dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
      dcFlagEdit.MaxLength = 1
      MyBase.Columns.Add(dcFlagEdit)
      dcKeyDic = New DataColumn("KeyDic", GetType(String), Nothing, System.Data.MappingType.Element)
      dcKeyDic.MaxLength = 4
      ' The PK extended property is put on KeyDic, KeyRagSoc, KeyCodFis, KeyCodAnag, Stampata and
      ' Stampata_IRAP. It is metadata only and does not make these columns the key. The table's
      ' actual primary key is the Uqc750_172 constraint built at the end, which shares only KeyDic
      ' and Stampata with these six.
      dcKeyDic.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(dcKeyDic)
      dcKeyRagSoc = New DataColumn("KeyRagSoc", GetType(String), Nothing, System.Data.MappingType.Element)
      dcKeyRagSoc.MaxLength = 40
      dcKeyRagSoc.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(dcKeyRagSoc)
      dcKeyCodFis = New DataColumn("KeyCodFis", GetType(String), Nothing, System.Data.MappingType.Element)
      dcKeyCodFis.MaxLength = 17
      dcKeyCodFis.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(dcKeyCodFis)
      dcKeyCodAnag = New DataColumn("KeyCodAnag", GetType(String), Nothing, System.Data.MappingType.Element)
      dcKeyCodAnag.MaxLength = 12
      dcKeyCodAnag.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(dcKeyCodAnag)
      dcCompilata = New DataColumn("Compilata", GetType(String), Nothing, System.Data.MappingType.Element)
      dcCompilata.MaxLength = 1
      MyBase.Columns.Add(dcCompilata)
      dcCompilata_IRAP = New DataColumn("Compilata_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
      dcCompilata_IRAP.MaxLength = 1
      MyBase.Columns.Add(dcCompilata_IRAP)
      dcChiusa = New DataColumn("Chiusa", GetType(String), Nothing, System.Data.MappingType.Element)
      dcChiusa.MaxLength = 1
      MyBase.Columns.Add(dcChiusa)
      dcStampata = New DataColumn("Stampata", GetType(String), Nothing, System.Data.MappingType.Element)
      dcStampata.MaxLength = 1
      dcStampata.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(dcStampata)
      dcStampata_IRAP = New DataColumn("Stampata_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
      dcStampata_IRAP.MaxLength = 1
      dcStampata_IRAP.ExtendedProperties.Add("PK", True)
      MyBase.Columns.Add(dcStampata_IRAP)
      dcScaricata = New DataColumn("Scaricata", GetType(String), Nothing, System.Data.MappingType.Element)
      dcScaricata.MaxLength = 1
      MyBase.Columns.Add(dcScaricata)
      dcScaricata_IRAP = New DataColumn("Scaricata_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
      dcScaricata_IRAP.MaxLength = 1
      MyBase.Columns.Add(dcScaricata_IRAP)
      dcInviata = New DataColumn("Inviata", GetType(String), Nothing, System.Data.MappingType.Element)
      dcInviata.MaxLength = 1
      MyBase.Columns.Add(dcInviata)
      dcInviata_IRAP = New DataColumn("Inviata_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
      dcInviata_IRAP.MaxLength = 1
      MyBase.Columns.Add(dcInviata_IRAP)
      dcAccolta = New DataColumn("Accolta", GetType(String), Nothing, System.Data.MappingType.Element)
      dcAccolta.MaxLength = 1
      MyBase.Columns.Add(dcAccolta)
      dcAccolta_IRAP = New DataColumn("Accolta_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
      dcAccolta_IRAP.MaxLength = 1
      MyBase.Columns.Add(dcAccolta_IRAP)
      dcScartata = New DataColumn("Scartata", GetType(String), Nothing, System.Data.MappingType.Element)
      dcScartata.MaxLength = 1
      MyBase.Columns.Add(dcScartata)
      dcScartata_IRAP = New DataColumn("Scartata_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
      dcScartata_IRAP.MaxLength = 1
      MyBase.Columns.Add(dcScartata_IRAP)
      ' The Int16 columns have no MaxLength; they accept any Int16 value, from -32768 to 32767.
      dcTipoDich = New DataColumn("TipoDich", GetType(Int16), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(dcTipoDich)
      dcTipoDich_IRAP = New DataColumn("TipoDich_IRAP", GetType(Int16), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(dcTipoDich_IRAP)
      dcControllata = New DataColumn("Controllata", GetType(String), Nothing, System.Data.MappingType.Element)
      dcControllata.MaxLength = 1
      MyBase.Columns.Add(dcControllata)
      dcControllata_IRAP = New DataColumn("Controllata_IRAP", GetType(String), Nothing, System.Data.MappingType.Element)
      dcControllata_IRAP.MaxLength = 1
      MyBase.Columns.Add(dcControllata_IRAP)
      dcStatoMessaggiRedd = New DataColumn("StatoMessaggiRedd", GetType(Int16), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(dcStatoMessaggiRedd)
      dcStatoMessaggiIrap = New DataColumn("StatoMessaggiIrap", GetType(Int16), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(dcStatoMessaggiIrap)
      dcSys_Identity = New DataColumn("Sys_Identity", GetType(Int32), Nothing, System.Data.MappingType.Element)
      ' Sys_Identity refuses DBNull; the AutoIncrement settings below supply its value for each
      ' new row.
      dcSys_Identity.AllowDBNull = False
      ' Each new row gets the next number in this table, starting at 1 and stepping by 1 (1, 2, 3,
      ' ...). A clone or a new instance starts bridator own count again.
      dcSys_Identity.AutoIncrement = True
      dcSys_Identity.AutoIncrementSeed = 1
      dcSys_Identity.AutoIncrementStep = 1
      MyBase.Columns.Add(dcSys_Identity)
      ' Sys_ProcessId and Sys_UserNumber have no default value but belong to the primary key, so a
      ' row needs both set before it is added.
      dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(Int32), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(dcSys_ProcessId)
      dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(Int32), Nothing, System.Data.MappingType.Element)
      MyBase.Columns.Add(dcSys_UserNumber)
      ' The final True makes this the table's primary key. The four columns therefore become
      ' non-nullable, and Rows.Find expects their values in this order. Two rows may share any
      ' three of the values but not all four: ("A1","S",10,3) and ("A1","S",10,4) can coexist.
      Me.Constraints.Add(New UniqueConstraint("Uqc750_172", New DataColumn() {dcKeyDic, dcStampata, dcSys_ProcessId, dcSys_UserNumber}, True))
    End Sub

    ''' <summary>
    ''' Each column property returns its cached field, so it is Nothing until InitClass or InitVars
    ''' has run on this instance.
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

    Public ReadOnly Property KeyDicColumn() As DataColumn
      Get
        Return dcKeyDic
      End Get
    End Property

    Public ReadOnly Property KeyRagSocColumn() As DataColumn
      Get
        Return dcKeyRagSoc
      End Get
    End Property

    Public ReadOnly Property KeyCodFisColumn() As DataColumn
      Get
        Return dcKeyCodFis
      End Get
    End Property

    Public ReadOnly Property KeyCodAnagColumn() As DataColumn
      Get
        Return dcKeyCodAnag
      End Get
    End Property

    Public ReadOnly Property CompilataColumn() As DataColumn
      Get
        Return dcCompilata
      End Get
    End Property

    Public ReadOnly Property Compilata_IRAPColumn() As DataColumn
      Get
        Return dcCompilata_IRAP
      End Get
    End Property

    Public ReadOnly Property ChiusaColumn() As DataColumn
      Get
        Return dcChiusa
      End Get
    End Property

    Public ReadOnly Property StampataColumn() As DataColumn
      Get
        Return dcStampata
      End Get
    End Property

    Public ReadOnly Property Stampata_IRAPColumn() As DataColumn
      Get
        Return dcStampata_IRAP
      End Get
    End Property

    Public ReadOnly Property ScaricataColumn() As DataColumn
      Get
        Return dcScaricata
      End Get
    End Property

    Public ReadOnly Property Scaricata_IRAPColumn() As DataColumn
      Get
        Return dcScaricata_IRAP
      End Get
    End Property

    Public ReadOnly Property InviataColumn() As DataColumn
      Get
        Return dcInviata
      End Get
    End Property

    Public ReadOnly Property Inviata_IRAPColumn() As DataColumn
      Get
        Return dcInviata_IRAP
      End Get
    End Property

    Public ReadOnly Property AccoltaColumn() As DataColumn
      Get
        Return dcAccolta
      End Get
    End Property

    Public ReadOnly Property Accolta_IRAPColumn() As DataColumn
      Get
        Return dcAccolta_IRAP
      End Get
    End Property

    Public ReadOnly Property ScartataColumn() As DataColumn
      Get
        Return dcScartata
      End Get
    End Property

    Public ReadOnly Property Scartata_IRAPColumn() As DataColumn
      Get
        Return dcScartata_IRAP
      End Get
    End Property

    Public ReadOnly Property TipoDichColumn() As DataColumn
      Get
        Return dcTipoDich
      End Get
    End Property

    Public ReadOnly Property TipoDich_IRAPColumn() As DataColumn
      Get
        Return dcTipoDich_IRAP
      End Get
    End Property

    Public ReadOnly Property ControllataColumn() As DataColumn
      Get
        Return dcControllata
      End Get
    End Property

    Public ReadOnly Property Controllata_IRAPColumn() As DataColumn
      Get
        Return dcControllata_IRAP
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiReddColumn() As DataColumn
      Get
        Return dcStatoMessaggiRedd
      End Get
    End Property

    Public ReadOnly Property StatoMessaggiIrapColumn() As DataColumn
      Get
        Return dcStatoMessaggiIrap
      End Get
    End Property

    Public ReadOnly Property Sys_IdentityColumn() As DataColumn
      Get
        Return dcSys_Identity
      End Get
    End Property

    Public ReadOnly Property Sys_ProcessIdColumn() As DataColumn
      Get
        Return dcSys_ProcessId
      End Get
    End Property

    Public ReadOnly Property Sys_UserNumberColumn() As DataColumn
      Get
        Return dcSys_UserNumber
      End Get
    End Property

    ''' <summary>
    ''' Counts every entry in the row collection, including rows marked Deleted but not yet
    ''' accepted. Rows made by New_750_172Row but never added are not counted.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
      Get
        Return MyBase.Rows.Count
      End Get
    End Property

    ''' <summary>
    ''' Indexes the row collection by position and casts the entry to the typed row; the cast works
    ''' because NewRowFromBuilder makes the base create _750_172Row objects. An index below 0, or
    ''' equal to or above Count, throws IndexOutOfRangeException.
    ''' </summary>
    Public Default ReadOnly Property Item(ByVal index As Integer) As _750_172Row
      Get
        Return CType(MyBase.Rows(index), _750_172Row)
      End Get
    End Property
    
   ''' <summary>
   ''' The base clone copies the schema but no rows. InitVars then binds the clone's dc fields to
   ''' the clone's own columns by name, so the clone's rows read the clone's columns.
   ''' </summary>
   Public Overrides Function Clone() As DataTable
     Dim cln As _750_172DataTable = CType(MyBase.Clone, _750_172DataTable)
     cln.InitVars()
     Return cln
   End Function

     
    Public Function New_750_172Row() As _750_172Row
      ' The row is detached until Add_750_172Row. Bridator Sys_Identity value is assigned now, so a row
      ' that is never added still uses up a number.
      Return CType(Me.NewRow, _750_172Row)
    End Function

  ''' <summary>
  ''' Rows.Remove takes the row out at once instead of marking it Deleted, so no pending delete is
  ''' left for later change tracking to find.
  ''' </summary>
  Public Sub Remove_750_172Row(ByVal row As _750_172Row)
    MyBase.Rows.Remove(row)
  End Sub

  Public Sub Add_750_172Row(ByVal row As _750_172Row)
    ' With EnforceConstraints on, a second row with the same four key values throws
    ' ConstraintException, and a Nothing key value throws NoNullAllowedException. A string longer
    ' than bridator column's MaxLength is rejected when it is assigned.
    MyBase.Rows.Add(row)
  End Sub

    ''' <summary>
    ''' Yields the rows as Object, in collection order, so For Each can run over the table directly;
    ''' each item can be cast to _750_172Row.
    ''' </summary>
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
      Return MyBase.Rows.GetEnumerator
    End Function

    ''' <summary>
    ''' The base calls this whenever it builds a row, including rows from NewRow and rows loaded by
    ''' a merge or by deserialization. Without it, the casts in Item, New_750_172Row and FindByKey
    ''' would fail.
    ''' </summary>
    Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
      Return New _750_172Row(builder)
    End Function

    ''' <summary>
    ''' Gives the base the element type for arrays of this table's rows, matching the type
    ''' NewRowFromBuilder creates.
    ''' </summary>
    Protected Overrides Function GetRowType() As System.Type
      Return GetType(_750_172Row)
    End Function

        ''' <summary>
        ''' Looks a row up through the primary key set by Uqc750_172, so the values must come in
        ''' that key's column order. It returns Nothing when no row matches: for example,
        ''' FindByKey("A1","S",10,5) finds nothing if only ("A1","S",10,3) and ("A1","S",10,4) were
        ''' added.
        ''' </summary>
        Public Function FindByKey(ByVal KeyDic As String, ByVal Stampata As String, ByVal Sys_ProcessId As Int32, ByVal Sys_UserNumber As Int32) As _750_172Row
            Return CType(MyBase.Rows.Find(New Object() {KeyDic, Stampata, Sys_ProcessId, Sys_UserNumber}), _750_172Row)
        End Function

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_172Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
    ''' <summary>
    ''' Never reassigned after the constructor, so it keeps pointing at the table that built the
    ''' row, even after that row is removed from the table's Rows.
    ''' </summary>
    Private dt750_172 As _750_172DataTable

    ''' <summary>
    ''' Reached only through the table's NewRowFromBuilder; the base constructor has already linked
    ''' the row to its table, so Me.Table is available on the next line.
    ''' </summary>
    Friend Sub New(ByVal rb As DataRowBuilder)
      MyBase.New(rb)

      ' The owning table is cached once, so each property reads bridator column through that table.
      dt750_172 = CType(Me.Table, _750_172DataTable)
    End Sub


    ''' <summary>
    ''' Each string property reads the current cell through the table's cached column and passes
    ''' that value, with the column name, to the base GetFieldString. The setter passes the current
    ''' cell, the new value and the column name to SetField. How empty or DBNull cells turn into
    ''' strings is decided by those base helpers.
    ''' </summary>
    Public Property FLAG() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.FLAGColumn), dt750_172.FLAGColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.FLAGColumn), Value, dt750_172.FLAGColumn.ColumnName)
      End Set
    End Property

    Public Property DatVar() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.DatVarColumn), dt750_172.DatVarColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.DatVarColumn), Value, dt750_172.DatVarColumn.ColumnName)
      End Set
    End Property

    Public Property OraVar() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.OraVarColumn), dt750_172.OraVarColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.OraVarColumn), Value, dt750_172.OraVarColumn.ColumnName)
      End Set
    End Property

    Public Property FlagEdit() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.FlagEditColumn), dt750_172.FlagEditColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.FlagEditColumn), Value, dt750_172.FlagEditColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' KeyDic holds at most 4 characters and is the first value FindByKey expects.
    ''' </summary>
    Public Property KeyDic() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.KeyDicColumn), dt750_172.KeyDicColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.KeyDicColumn), Value, dt750_172.KeyDicColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' KeyRagSoc allows up to 40 characters. It is tagged PK but is not part of the table's primary
    ''' key, so FindByKey does not take it.
    ''' </summary>
    Public Property KeyRagSoc() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.KeyRagSocColumn), dt750_172.KeyRagSocColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.KeyRagSocColumn), Value, dt750_172.KeyRagSocColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' KeyCodFis allows up to 17 characters and, like KeyRagSoc, is tagged PK without being part of
    ''' the primary key.
    ''' </summary>
    Public Property KeyCodFis() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.KeyCodFisColumn), dt750_172.KeyCodFisColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.KeyCodFisColumn), Value, dt750_172.KeyCodFisColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' KeyCodAnag allows up to 12 characters and is also outside the primary key despite its PK
    ''' tag.
    ''' </summary>
    Public Property KeyCodAnag() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.KeyCodAnagColumn), dt750_172.KeyCodAnagColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.KeyCodAnagColumn), Value, dt750_172.KeyCodAnagColumn.ColumnName)
      End Set
    End Property

    Public Property Compilata() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.CompilataColumn), dt750_172.CompilataColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.CompilataColumn), Value, dt750_172.CompilataColumn.ColumnName)
      End Set
    End Property

    Public Property Compilata_IRAP() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.Compilata_IRAPColumn), dt750_172.Compilata_IRAPColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.Compilata_IRAPColumn), Value, dt750_172.Compilata_IRAPColumn.ColumnName)
      End Set
    End Property

    Public Property Chiusa() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.ChiusaColumn), dt750_172.ChiusaColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.ChiusaColumn), Value, dt750_172.ChiusaColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Stampata is a single character and the second primary-key column, so it is the second
    ''' argument of FindByKey.
    ''' </summary>
    Public Property Stampata() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.StampataColumn), dt750_172.StampataColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.StampataColumn), Value, dt750_172.StampataColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Stampata_IRAP is tagged PK like Stampata, but only Stampata belongs to the primary key.
    ''' </summary>
    Public Property Stampata_IRAP() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.Stampata_IRAPColumn), dt750_172.Stampata_IRAPColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.Stampata_IRAPColumn), Value, dt750_172.Stampata_IRAPColumn.ColumnName)
      End Set
    End Property

    Public Property Scaricata() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.ScaricataColumn), dt750_172.ScaricataColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.ScaricataColumn), Value, dt750_172.ScaricataColumn.ColumnName)
      End Set
    End Property

    Public Property Scaricata_IRAP() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.Scaricata_IRAPColumn), dt750_172.Scaricata_IRAPColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.Scaricata_IRAPColumn), Value, dt750_172.Scaricata_IRAPColumn.ColumnName)
      End Set
    End Property

    Public Property Inviata() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.InviataColumn), dt750_172.InviataColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.InviataColumn), Value, dt750_172.InviataColumn.ColumnName)
      End Set
    End Property

    Public Property Inviata_IRAP() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.Inviata_IRAPColumn), dt750_172.Inviata_IRAPColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.Inviata_IRAPColumn), Value, dt750_172.Inviata_IRAPColumn.ColumnName)
      End Set
    End Property

    Public Property Accolta() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.AccoltaColumn), dt750_172.AccoltaColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.AccoltaColumn), Value, dt750_172.AccoltaColumn.ColumnName)
      End Set
    End Property

    Public Property Accolta_IRAP() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.Accolta_IRAPColumn), dt750_172.Accolta_IRAPColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.Accolta_IRAPColumn), Value, dt750_172.Accolta_IRAPColumn.ColumnName)
      End Set
    End Property

    Public Property Scartata() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.ScartataColumn), dt750_172.ScartataColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.ScartataColumn), Value, dt750_172.ScartataColumn.ColumnName)
      End Set
    End Property

    Public Property Scartata_IRAP() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.Scartata_IRAPColumn), dt750_172.Scartata_IRAPColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.Scartata_IRAPColumn), Value, dt750_172.Scartata_IRAPColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' The Int16 properties read through GetFieldShort rather than GetFieldString, matching their
    ''' column type.
    ''' </summary>
    Public Property TipoDich() As Int16
      Get
        Return Me.GetFieldShort(Me(dt750_172.TipoDichColumn), dt750_172.TipoDichColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        Me.SetField(Me(dt750_172.TipoDichColumn), Value, dt750_172.TipoDichColumn.ColumnName)
      End Set
    End Property

    Public Property TipoDich_IRAP() As Int16
      Get
        Return Me.GetFieldShort(Me(dt750_172.TipoDich_IRAPColumn), dt750_172.TipoDich_IRAPColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        Me.SetField(Me(dt750_172.TipoDich_IRAPColumn), Value, dt750_172.TipoDich_IRAPColumn.ColumnName)
      End Set
    End Property

    Public Property Controllata() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.ControllataColumn), dt750_172.ControllataColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.ControllataColumn), Value, dt750_172.ControllataColumn.ColumnName)
      End Set
    End Property

    Public Property Controllata_IRAP() As String
      Get
        Return Me.GetFieldString(Me(dt750_172.Controllata_IRAPColumn), dt750_172.Controllata_IRAPColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(dt750_172.Controllata_IRAPColumn), Value, dt750_172.Controllata_IRAPColumn.ColumnName)
      End Set
    End Property

    Public Property StatoMessaggiRedd() As Int16
      Get
        Return Me.GetFieldShort(Me(dt750_172.StatoMessaggiReddColumn), dt750_172.StatoMessaggiReddColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        Me.SetField(Me(dt750_172.StatoMessaggiReddColumn), Value, dt750_172.StatoMessaggiReddColumn.ColumnName)
      End Set
    End Property

    Public Property StatoMessaggiIrap() As Int16
      Get
        Return Me.GetFieldShort(Me(dt750_172.StatoMessaggiIrapColumn), dt750_172.StatoMessaggiIrapColumn.ColumnName)
      End Get
      Set(ByVal Value As Int16)
        Me.SetField(Me(dt750_172.StatoMessaggiIrapColumn), Value, dt750_172.StatoMessaggiIrapColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Sys_Identity is filled by the table's AutoIncrement counter when the row is created, so a
    ''' new row already has a number before any setter is called. In a freshly built table the first
    ''' row reads 1 and the second reads 2.
    ''' </summary>
    Public Property Sys_Identity() As Int32
      Get
        Return Me.GetFieldInt(Me(dt750_172.Sys_IdentityColumn), dt750_172.Sys_IdentityColumn.ColumnName)
      End Get
      Set(ByVal Value As Int32)
        Me.SetField(Me(dt750_172.Sys_IdentityColumn), Value, dt750_172.Sys_IdentityColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Sys_ProcessId and the Sys_UserNumber property below are the third and fourth primary-key
    ''' columns and the last two arguments of FindByKey.
    ''' </summary>
    Public Property Sys_ProcessId() As Int32
      Get
        Return Me.GetFieldInt(Me(dt750_172.Sys_ProcessIdColumn), dt750_172.Sys_ProcessIdColumn.ColumnName)
      End Get
      Set(ByVal Value As Int32)
        Me.SetField(Me(dt750_172.Sys_ProcessIdColumn), Value, dt750_172.Sys_ProcessIdColumn.ColumnName)
      End Set
    End Property

    Public Property Sys_UserNumber() As Int32
      Get
        Return Me.GetFieldInt(Me(dt750_172.Sys_UserNumberColumn), dt750_172.Sys_UserNumberColumn.ColumnName)
      End Get
      Set(ByVal Value As Int32)
        Me.SetField(Me(dt750_172.Sys_UserNumberColumn), Value, dt750_172.Sys_UserNumberColumn.ColumnName)
      End Set
    End Property

  End Class

End Class
