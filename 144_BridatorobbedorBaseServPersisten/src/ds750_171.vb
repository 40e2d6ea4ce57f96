' Defines a typed ADO.NET DataSet with one table named "750_171", a typed table class that builds
' its 31 columns and four-column primary key, and a typed row class that reads and writes each
' column through the DataRowBase helpers. A new DataSet runs InitClass, which creates the table;
' the table's own InitClass creates the columns and the key. A deserialized DataSet instead
' rebuilds the table from the stored XML schema, merges that schema in, and then calls InitVars.
' The DataSet and the table both cache references (the table field and one field per column) that
' must match what Tables and Columns actually hold. Every path that replaces them
' (deserialization, Clone) therefore ends by rebinding through InitVars. Rows come from
' NewRowFromBuilder, so each row of the table is a _750_171Row that finds its columns through the
' cached fields of its owning table.
Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' Typed DataSet that holds the single table "750_171". DebuggerStepThrough makes the debugger step
''' over this class and bridator nested types.
''' </summary>
<Serializable(), System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_171
Inherits DataSetBase

	''' <summary>
	''' Cached typed reference to the table, set by InitClass for a new DataSet and by InitVars
	''' after deserialization or Clone. The _750_171 property returns it, so it is Nothing when no
	''' table named "750_171" is present.
	''' </summary>
	Private dt750_171 As _750_171DataTable

    ''' <summary>
    ''' Builds a fresh DataSet: the base constructor runs first, then InitClass creates the typed
    ''' table with all its columns and the key constraint.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization constructor. It rebuilds the schema from the stored XML schema string before
    ''' loading any data, because the table and its columns must exist before rows can be placed in
    ''' them.
    ''' </summary>
    Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        ' SerializationInfo.GetValue throws when there is no "XmlSchema" entry, so the Else branch
        ' below runs only when the entry exists but holds Nothing.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), System.String)
        If (Not (strSchema) Is Nothing) Then
            ' The schema is read into a throwaway DataSet first, so its table, name and constraint
            ' setting can be copied over before the merge.
            Dim ds As DataSet = New DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' Tables are matched by name. If the schema has no "750_171" table, no typed table is
            ' created, the merge adds the schema's tables as plain DataTables, and InitVars leaves
            ' the cached field Nothing.
            If (Not (ds.Tables("750_171")) Is Nothing) Then
                ' The typed table is added before Merge so the merge, which matches by name, fills
                ' this instance instead of adding a plain DataTable. New(table) copies only the
                ' name, so the table has no columns yet.
                Me.Tables.Add(New _750_171DataTable(ds.Tables("750_171")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add copies the schema's columns into the still-empty typed
            ' table. No rows exist yet, so preserveChanges False has nothing to overwrite.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Rebinding has to follow the merge, because the columns exist only now. Called
            ' earlier, every cached column field would stay Nothing and each row property would
            ' fail.
            Me.InitVars()
        Else
            ' With a null schema the DataSet gets the same default table and columns as the
            ' parameterless constructor.
            Me.InitClass()
        End If
        ' Runs last on both branches, so the stored table data is read into tables whose schema is
        ' already in place.
        Me.GetSerializationData(info, context)
    End Sub

	''' <summary>
	''' Rebinds the cached table and bridator column fields by name. This is safe to call when the table
	''' is absent.
	''' </summary>
	Friend Sub InitVars()
        ' Lookup is by name. A missing table gives Nothing, but a table of that name that is not a
        ' _750_171DataTable makes the CType throw InvalidCastException.
        dt750_171 = CType(Tables("750_171"), _750_171DataTable)
        If Not dt750_171 Is Nothing Then dt750_171.InitVars()
    End Sub

    ''' <summary>
    ''' Called only from the two fresh-schema paths above. It always adds a new table, so running it
    ''' on a DataSet that already holds "750_171" would fail on the duplicate table name.
    ''' </summary>
    Private Sub InitClass()
		Me.DataSetName = "ds750_171"
        ' With EnforceConstraints True, the table's primary-key constraint is checked on each Add
        ' and each key change rather than deferred.
        Me.EnforceConstraints = True
        dt750_171 = New _750_171DataTable()
        Me.Tables.Add(dt750_171)
    End Sub

    ''' <summary>
    ''' Returning False tells design-time serialization not to persist the Tables collection as a
    ''' property value; the schema is rebuilt by InitClass instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same rule for Relations; this DataSet defines none.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Compares each table's exact runtime type with objtype, so a base type such as DataTableBase
    ''' never matches. For example, GetType(ds750_171._750_171DataTable) returns the typed table,
    ''' while any type no table has returns Nothing. The first matching table wins. The CType throws
    ''' if objtype matches a table that does not derive from DataTableBase.
    ''' </summary>
    Public Function GetTabellaByType(objtype As Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        For Each tabIstance As DataTable In Tables
            If Equals(tabIstance.GetType(), objtype) Then
                Return CType(tabIstance, Bridator.Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next

        Return Nothing

    End Function

	''' <summary>
	''' Returns the cached field, not a fresh lookup in Tables, so it reflects the last InitClass or
	''' InitVars.
	''' </summary>
	Public ReadOnly Property _750_171 As _750_171DataTable
	Get
		Return Me.dt750_171
	End Get
	End Property

    ''' <summary>
    ''' The base Clone copies the schema without data. InitVars then points the clone's cached table
    ''' and column fields at the clone's own table, so they do not keep referring to the source
    ''' DataSet's objects.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_171 = CType(MyBase.Clone, ds750_171)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Typed table for "750_171". InitClass defines the columns and the primary key, the XxxColumn
    ''' properties expose the cached column fields that each row property reads, and the overrides
    ''' near the end make every row a _750_171Row.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_171DataTable
    Inherits DataTableBase
    Implements System.Collections.IEnumerable

        ''' <summary>
        ''' One cached field per column. InitClass assigns them as it creates the columns, and
        ''' InitVars reassigns them by name after Clone or deserialization.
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
        Private dcSimulazione As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_ProcessId As DataColumn
        Private dcSys_UserNumber As DataColumn

        ''' <summary>
        ''' Fresh table: the name goes to the base constructor, then InitClass adds the columns and
        ''' the key, and the base settings below are applied last.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_171")
            InitClass()
			' These five values are identical in both constructors, so a table built from a schema
			' carries the same settings as a new one; any change must be made in both places.
			Me.NomeDatabase = "BNSTUDIO-2024"
			Me.YearForDbUnico = "2024"
			Me.Schema = ""
			Me.OrdineAggiornamento = 0
			Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Builds an empty shell that takes only the source table's name: no columns, no
        ''' constraint, no rows. The caller must supply the schema (the deserialization path does it
        ''' with Merge) and then call InitVars before any row property is used.
        ''' </summary>
        Friend Sub New(table As DataTable)
            MyBase.new(table.TableName)
			Me.NomeDatabase = "BNSTUDIO-2024"
			Me.YearForDbUnico = "2024"
			Me.Schema = ""
			Me.OrdineAggiornamento = 0
			Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' A column missing from the table leaves bridator field Nothing, because the name lookup
        ''' returns Nothing. The matching property then throws on first use.
        ''' </summary>
        Friend Sub InitVars()
            ' DataColumnCollection lookup by name falls back to a case-insensitive match, so a
            ' column named "flag" in a merged schema still binds to dcFLAG.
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
            dcSimulazione = MyBase.Columns("Simulazione")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")
        End Sub

        ''' <summary>
        ''' Adds the 31 columns in a fixed order, which fixes their ordinals and the order of
        ''' ItemArray. The key constraint comes last because its columns must already belong to the
        ''' table.
        ''' </summary>
        Private Sub InitClass()
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' MaxLength limits string columns. Assigning a longer value throws ArgumentException,
            ' for example "AB" into FLAG (limit 1) or a 7-character string into DatVar (limit 6).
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
            dcKeyDic = New DataColumn("KeyDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcKeyDic.MaxLength = 4
            ' The "PK" extended property is plain metadata that ADO.NET does not enforce. It is
            ' set on KeyDic, KeyRagSoc, KeyCodFis, KeyCodAnag and Chiusa, while the key enforced
            ' at the end of InitClass is KeyDic, Chiusa, Sys_ProcessId and Sys_UserNumber.
            dcKeyDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyDic)
            dcKeyRagSoc = New DataColumn("KeyRagSoc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcKeyRagSoc.MaxLength = 40
            dcKeyRagSoc.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyRagSoc)
            dcKeyCodFis = New DataColumn("KeyCodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcKeyCodFis.MaxLength = 17
            dcKeyCodFis.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyCodFis)
            dcKeyCodAnag = New DataColumn("KeyCodAnag", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcKeyCodAnag.MaxLength = 12
            dcKeyCodAnag.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyCodAnag)
            dcCompilata = New DataColumn("Compilata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompilata.MaxLength = 1
            MyBase.Columns.Add(dcCompilata)
            dcCompilata_IRAP = New DataColumn("Compilata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCompilata_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcCompilata_IRAP)
            dcChiusa = New DataColumn("Chiusa", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiusa.MaxLength = 1
            ' Chiusa is both marked and part of the real key. Changing bridator value on an existing
            ' row changes that row's key.
            dcChiusa.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiusa)
            dcStampata = New DataColumn("Stampata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcStampata.MaxLength = 1
            MyBase.Columns.Add(dcStampata)
            dcStampata_IRAP = New DataColumn("Stampata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcStampata_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcStampata_IRAP)
            dcScaricata = New DataColumn("Scaricata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcScaricata.MaxLength = 1
            MyBase.Columns.Add(dcScaricata)
            dcScaricata_IRAP = New DataColumn("Scaricata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcScaricata_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcScaricata_IRAP)
            dcInviata = New DataColumn("Inviata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcInviata.MaxLength = 1
            MyBase.Columns.Add(dcInviata)
            dcInviata_IRAP = New DataColumn("Inviata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcInviata_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcInviata_IRAP)
            dcAccolta = New DataColumn("Accolta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAccolta.MaxLength = 1
            MyBase.Columns.Add(dcAccolta)
            dcAccolta_IRAP = New DataColumn("Accolta_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAccolta_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcAccolta_IRAP)
            dcScartata = New DataColumn("Scartata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcScartata.MaxLength = 1
            MyBase.Columns.Add(dcScartata)
            dcScartata_IRAP = New DataColumn("Scartata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcScartata_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcScartata_IRAP)
            ' Int16 columns take no MaxLength. The row class exposes them as Short, so only values
            ' from -32768 to 32767 can be stored.
            dcTipoDich = New DataColumn("TipoDich", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoDich)
            dcTipoDich_IRAP = New DataColumn("TipoDich_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoDich_IRAP)
            dcControllata = New DataColumn("Controllata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcControllata.MaxLength = 1
            MyBase.Columns.Add(dcControllata)
            dcControllata_IRAP = New DataColumn("Controllata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcControllata_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcControllata_IRAP)
            dcStatoMessaggiRedd = New DataColumn("StatoMessaggiRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoMessaggiRedd)
            dcStatoMessaggiIrap = New DataColumn("StatoMessaggiIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoMessaggiIrap)
            dcSimulazione = New DataColumn("Simulazione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSimulazione.MaxLength = 1
            MyBase.Columns.Add(dcSimulazione)
            ' AllowDBNull False plus AutoIncrement means the value is assigned when the row is
            ' created, starting at seed 1 and rising by step 1: the first three NewRow calls give
            ' 1, 2 and 3. A row created and then discarded still uses its number, leaving a gap.
            ' The column is not part of the key and carries no uniqueness constraint.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = false
            dcSys_Identity.AutoIncrement = true
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            ' No AllowDBNull is set on these two, but belonging to the primary key below makes
            ' them non-nullable. Both must therefore be set before Add_750_171Row.
            dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSys_ProcessId)
            dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSys_UserNumber)
            ' isPrimaryKey True makes these four columns the table's PrimaryKey, which FindByKey
            ' relies on, and forbids nulls in them. Example: if a row holds KeyDic "K1", Chiusa
            ' "N", Sys_ProcessId 5 and Sys_UserNumber 2, adding a second row with the same four
            ' values throws ConstraintException. Changing Sys_UserNumber to 3 makes it distinct.
            MyBase.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_171", New DataColumn() {dcKeyDic, dcChiusa, dcSys_ProcessId, dcSys_UserNumber}, True))
        End Sub

        ''' <summary>
        ''' Every row getter and setter passes through one of these accessors, so the row properties
        ''' work only while the cached fields match the table's current columns.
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

        Public ReadOnly Property SimulazioneColumn() As DataColumn
            Get
                Return dcSimulazione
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
        ''' Rows.Count includes rows in Deleted state until changes are accepted, so Count can
        ''' exceed the number of rows whose values are readable.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside 0 to Count-1 throws. A Deleted row is still returned, but reading bridator
        ''' current values throws.
        ''' </summary>
        Default Public ReadOnly Property Item(index As Integer) As _750_171Row
            Get
                Return CType(Rows(index), _750_171Row)
            End Get
        End Property

        ''' <summary>
        ''' DataTable.Clone copies columns and constraints without rows. InitVars then binds the
        ''' cached fields to the clone's own columns rather than the source's.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_171DataTable = CType(MyBase.Clone, _750_171DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The row is detached until Add_750_171Row is called. Bridator Sys_Identity value is already
        ''' assigned at this point.
        ''' </summary>
        Public Function New_750_171Row() As _750_171Row
            ' Key columns are still null at this point. They must be filled before the row is
            ' added, or Add_750_171Row throws because the primary key forbids nulls.
            Return CType(NewRow, _750_171Row)
        End Function

        ''' <summary>
        ''' Rows.Remove drops the row outright instead of marking it Deleted, so no pending deletion
        ''' is kept for a later update. A row that is not in this table makes it throw.
        ''' </summary>
        Public Sub Remove_750_171Row(row As _750_171Row)
            Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Constraint checks run here. A null in any key column, a key already held by another row,
        ''' or a row belonging to another table makes Add throw and leaves the table unchanged.
        ''' </summary>
        Public Sub Add_750_171Row(row As _750_171Row)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates the underlying DataRowCollection, so items come out as Object and include
        ''' Deleted rows. Each can be cast to _750_171Row, since rows of this table are created by
        ''' NewRowFromBuilder.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable calls this whenever it creates a row, whether through New_750_171Row, Merge or
        ''' loading. This is what lets the casts in Item, New_750_171Row and FindByKey succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
            Return New _750_171Row(builder)
        End Function

        ''' <summary>
        ''' Reports the row type to the base DataTable, which uses it for typed row arrays such as
        ''' Select results; it must agree with NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_171Row)
        End Function

        ''' <summary>
        ''' Arguments must follow the constraint's column order: KeyDic, Chiusa, Sys_ProcessId,
        ''' Sys_UserNumber. Rows.Find returns Nothing when no row matches. For example,
        ''' FindByKey("K1", "N", 5, 2) finds the row from the constraint example, while
        ''' FindByKey("K1", "S", 5, 2) returns Nothing.
        ''' </summary>
        Public Function FindByKey(KeyDic As System.String, Chiusa As System.String, Sys_ProcessId As System.Int32, Sys_UserNumber As System.Int32) As _750_171Row
            Return CType(MyBase.Rows.Find(New Object() {KeyDic, Chiusa, Sys_ProcessId, Sys_UserNumber}), _750_171Row)
        End Function

    End Class

    ''' <summary>
    ''' Typed row. Each property reads the current cell through the owning table's column accessor
    ''' and passes it, together with the column name, to the DataRowBase helpers GetFieldString,
    ''' GetFieldShort, GetFieldInt and SetField.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_171Row
    Inherits DataRowBase

        ''' <summary>
        ''' Owning table, captured once when the row is built. A DataRow keeps its table, so the
        ''' column accessors stay reachable for the row's whole life.
        ''' </summary>
        Private dt750_171 As _750_171DataTable

        ''' <summary>
        ''' The builder comes from NewRowFromBuilder of _750_171DataTable, so MyBase.Table is that
        ''' type and the cast succeeds.
        ''' </summary>
        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
            dt750_171 = CType(MyBase.Table, _750_171DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                ' Reads the row's default version of the cell. A detached row from New_750_171Row
                ' already has one, so getters work before Add_750_171Row.
                Return GetFieldString(Of Object)(Me(dt750_171.FLAGColumn), dt750_171.FLAGColumn.ColumnName)
            End Get
            Set(value As String)
                ' Me(column) is the row's default Item property. Visual Basic copies a property
                ' argument back only when the receiving parameter is ByRef, so whether SetField
                ' stores into the cell depends on how DataRowBase declares that parameter.
                SetField(Of String)(Me(dt750_171.FLAGColumn), value, dt750_171.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.DatVarColumn), dt750_171.DatVarColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.DatVarColumn), value, dt750_171.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.OraVarColumn), dt750_171.OraVarColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.OraVarColumn), value, dt750_171.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.FlagEditColumn), dt750_171.FlagEditColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.FlagEditColumn), value, dt750_171.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property KeyDic() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.KeyDicColumn), dt750_171.KeyDicColumn.ColumnName)
            End Get
            Set(value As String)
                ' KeyDic is part of the primary key. On a row already in the table, assigning a
                ' value that makes its four key values equal another row's throws
                ' ConstraintException.
                SetField(Of String)(Me(dt750_171.KeyDicColumn), value, dt750_171.KeyDicColumn.ColumnName)
            End Set
        End Property

        Public Property KeyRagSoc() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.KeyRagSocColumn), dt750_171.KeyRagSocColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.KeyRagSocColumn), value, dt750_171.KeyRagSocColumn.ColumnName)
            End Set
        End Property

        Public Property KeyCodFis() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.KeyCodFisColumn), dt750_171.KeyCodFisColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.KeyCodFisColumn), value, dt750_171.KeyCodFisColumn.ColumnName)
            End Set
        End Property

        Public Property KeyCodAnag() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.KeyCodAnagColumn), dt750_171.KeyCodAnagColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.KeyCodAnagColumn), value, dt750_171.KeyCodAnagColumn.ColumnName)
            End Set
        End Property

        Public Property Compilata() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.CompilataColumn), dt750_171.CompilataColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.CompilataColumn), value, dt750_171.CompilataColumn.ColumnName)
            End Set
        End Property

        Public Property Compilata_IRAP() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.Compilata_IRAPColumn), dt750_171.Compilata_IRAPColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.Compilata_IRAPColumn), value, dt750_171.Compilata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Chiusa() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.ChiusaColumn), dt750_171.ChiusaColumn.ColumnName)
            End Get
            Set(value As String)
                ' Same collision rule as KeyDic: a new Chiusa value that duplicates another row's
                ' full key throws ConstraintException.
                SetField(Of String)(Me(dt750_171.ChiusaColumn), value, dt750_171.ChiusaColumn.ColumnName)
            End Set
        End Property

        Public Property Stampata() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.StampataColumn), dt750_171.StampataColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.StampataColumn), value, dt750_171.StampataColumn.ColumnName)
            End Set
        End Property

        Public Property Stampata_IRAP() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.Stampata_IRAPColumn), dt750_171.Stampata_IRAPColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.Stampata_IRAPColumn), value, dt750_171.Stampata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Scaricata() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.ScaricataColumn), dt750_171.ScaricataColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.ScaricataColumn), value, dt750_171.ScaricataColumn.ColumnName)
            End Set
        End Property

        Public Property Scaricata_IRAP() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.Scaricata_IRAPColumn), dt750_171.Scaricata_IRAPColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.Scaricata_IRAPColumn), value, dt750_171.Scaricata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Inviata() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.InviataColumn), dt750_171.InviataColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.InviataColumn), value, dt750_171.InviataColumn.ColumnName)
            End Set
        End Property

        Public Property Inviata_IRAP() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.Inviata_IRAPColumn), dt750_171.Inviata_IRAPColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.Inviata_IRAPColumn), value, dt750_171.Inviata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Accolta() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.AccoltaColumn), dt750_171.AccoltaColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.AccoltaColumn), value, dt750_171.AccoltaColumn.ColumnName)
            End Set
        End Property

        Public Property Accolta_IRAP() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.Accolta_IRAPColumn), dt750_171.Accolta_IRAPColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.Accolta_IRAPColumn), value, dt750_171.Accolta_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Scartata() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.ScartataColumn), dt750_171.ScartataColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.ScartataColumn), value, dt750_171.ScartataColumn.ColumnName)
            End Set
        End Property

        Public Property Scartata_IRAP() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.Scartata_IRAPColumn), dt750_171.Scartata_IRAPColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.Scartata_IRAPColumn), value, dt750_171.Scartata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property TipoDich() As Short
            Get
                ' Short-typed columns go through GetFieldShort. Because the setter takes Short, an
                ' Integer outside the Int16 range overflows in the caller's conversion before
                ' reaching the row.
                Return GetFieldShort(Of Object)(Me(dt750_171.TipoDichColumn), dt750_171.TipoDichColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Of Short)(Me(dt750_171.TipoDichColumn), value, dt750_171.TipoDichColumn.ColumnName)
            End Set
        End Property

        Public Property TipoDich_IRAP() As Short
            Get
                Return GetFieldShort(Of Object)(Me(dt750_171.TipoDich_IRAPColumn), dt750_171.TipoDich_IRAPColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Of Short)(Me(dt750_171.TipoDich_IRAPColumn), value, dt750_171.TipoDich_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Controllata() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.ControllataColumn), dt750_171.ControllataColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.ControllataColumn), value, dt750_171.ControllataColumn.ColumnName)
            End Set
        End Property

        Public Property Controllata_IRAP() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.Controllata_IRAPColumn), dt750_171.Controllata_IRAPColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.Controllata_IRAPColumn), value, dt750_171.Controllata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRedd() As Short
            Get
                Return GetFieldShort(Of Object)(Me(dt750_171.StatoMessaggiReddColumn), dt750_171.StatoMessaggiReddColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Of Short)(Me(dt750_171.StatoMessaggiReddColumn), value, dt750_171.StatoMessaggiReddColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiIrap() As Short
            Get
                Return GetFieldShort(Of Object)(Me(dt750_171.StatoMessaggiIrapColumn), dt750_171.StatoMessaggiIrapColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Of Short)(Me(dt750_171.StatoMessaggiIrapColumn), value, dt750_171.StatoMessaggiIrapColumn.ColumnName)
            End Set
        End Property

        Public Property Simulazione() As String
            Get
                Return GetFieldString(Of Object)(Me(dt750_171.SimulazioneColumn), dt750_171.SimulazioneColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(Me(dt750_171.SimulazioneColumn), value, dt750_171.SimulazioneColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_Identity() As Integer
            Get
                ' Holds the number assigned at row creation. Assigning through the setter replaces
                ' it, and nothing here checks the new value against other rows.
                Return GetFieldInt(Of Object)(Me(dt750_171.Sys_IdentityColumn), dt750_171.Sys_IdentityColumn.ColumnName)
            End Get
            Set(value As Integer)
                SetField(Of Integer)(Me(dt750_171.Sys_IdentityColumn), value, dt750_171.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_ProcessId() As Integer
            Get
                Return GetFieldInt(Of Object)(Me(dt750_171.Sys_ProcessIdColumn), dt750_171.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set(value As Integer)
                ' Part of the key together with Sys_UserNumber. Changing either on an added row
                ' re-keys it, and a collision with another row's key throws ConstraintException.
                SetField(Of Integer)(Me(dt750_171.Sys_ProcessIdColumn), value, dt750_171.Sys_ProcessIdColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_UserNumber() As Integer
            Get
                ' GetFieldInt reads the Int32 cell. As a key column it is non-null once the row
                ' has been added to the table.
                Return GetFieldInt(Of Object)(Me(dt750_171.Sys_UserNumberColumn), dt750_171.Sys_UserNumberColumn.ColumnName)
            End Get
            Set(value As Integer)
                SetField(Of Integer)(Me(dt750_171.Sys_UserNumberColumn), value, dt750_171.Sys_UserNumberColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
