' Declares a typed DataSet with one table of status columns, along with its typed DataTable and
' typed row, built on DataSetBase, DataTableBase and DataRowBase. The table keeps each DataColumn
' in a private field, and every row property reaches its cell through those cached fields, so the
' fields must match the columns the table actually holds. A new DataSet builds its columns itself
' through the two InitClass methods. A deserialized one takes its columns from the serialized
' XmlSchema and then calls InitVars to look the fields up by name. Clone on both the DataSet and
' the table repeats that lookup, and rows are located by a four-column primary key through
' FindByKey.
Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Data
Imports System.Xml

''' <summary>
''' Typed DataSet holding the single table "750_174". The debugger steps over bridator members, and it
''' can be rebuilt from a serialized XmlSchema through the protected constructor below.
''' </summary>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_174
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    ''' <summary>
    ''' Cached typed view of the single table. InitClass sets it for a new DataSet, and InitVars
    ''' sets it after deserializing or cloning; it stays Nothing when a loaded schema has no table
    ''' of that name.
    ''' </summary>
    Private dt750_174 As _750_174DataTable

    ''' <summary>
    ''' Builds the table and its columns directly, with no schema read, so the column fields are set
    ''' at creation and no separate InitVars call is needed.
    ''' </summary>
    Public Sub New()
        MyBase.New
        InitClass
    End Sub

    Protected Sub New (info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
        ' The XmlSchema entry carries the DataSet's shape; when it is missing, the constructor
        ' falls back to the same layout a new instance builds.
        Dim schema As [String] = CType(info.GetValue("XmlSchema", GetType([String])), [String])
        If (Not (schema) Is Nothing) Then
            Dim ds As DataSet = New DataSet()
            ' Reading only the schema into a scratch DataSet yields its table definitions without
            ' rows; the rows arrive later through GetSerializationData.
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(schema)))
            If (Not (ds.Tables("750_174")) Is Nothing) Then
                ' The typed table is created with just its name and no columns; the Merge below
                ' adds the missing columns by matching the table name, which is why InitVars may
                ' only run after the merge.
                Tables.Add(New _750_174DataTable(ds.Tables("750_174")))
            End If
            ' Name and constraint checking are copied from the schema so the rebuilt DataSet
            ' behaves like the one that was serialized.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add lets the merge create every table and column that exists in
            ' the schema but not yet here.
            MyBase.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            ' Column fields are looked up only now, once the merge has added the columns; calling
            ' this earlier would leave them Nothing.
            Me.InitVars
        Else
            Me.InitClass
        End If
        ' Fills the prepared tables with the serialized row data, so the schema must already be in
        ' place at this point.
        MyBase.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Re-reads the cached table field by name. A schema without the table leaves the field Nothing
    ''' and skips the column lookup, and the _750_174 property then returns Nothing.
    ''' </summary>
    Friend Sub InitVars()
        Me.dt750_174 = CType(Me.Tables("750_174"),_750_174DataTable)
        If (Not (Me.dt750_174) Is Nothing) Then
            Me.dt750_174.InitVars
        End If
    End Sub

    ''' <summary>
    ''' EnforceConstraints True makes each added or changed row be checked at once, so a row whose
    ''' four key values equal another row's throws ConstraintException immediately.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_174"
        Me.EnforceConstraints = true
        Me.dt750_174 = New _750_174DataTable()
        Tables.Add(Me.dt750_174)
    End Sub

    ''' <summary>
    ''' Kept False because the table is always rebuilt by InitClass or from the XmlSchema entry, so
    ''' the Tables property is not persisted on bridator own.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function

    ''' <summary>
    ''' Returns False for the same reason as ShouldSerializeTables, so relations are not persisted
    ''' separately either.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function

    ''' <summary>
    ''' Finds a table by its exact runtime type, not by name. Object.Equals on two Type objects
    ''' matches only the very same type, so passing a base type such as DataTable or DataTableBase
    ''' returns Nothing. For example, GetType(ds750_174._750_174DataTable) returns the single table
    ''' here. The first match wins, and DirectCast throws InvalidCastException if the matched type
    ''' does not derive from DataTableBase.
    ''' </summary>
    Public Function GetTabellaByType(objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Dim tab As DataTable
        For Each tab In Tables
            If Object.Equals(tab.GetType, objtype) Then
                Return DirectCast(tab,Bridator.Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the cached field rather than looking the table up, so the result reflects whatever
    ''' the last InitClass or InitVars call set.
    ''' </summary>
    Public ReadOnly Property _750_174() As _750_174DataTable
        Get
            Return Me.dt750_174
        End Get
    End Property

    ''' <summary>
    ''' The clone holds new table objects, so bridator cached field would otherwise point at a table it
    ''' does not contain. InitVars re-reads it by name.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        ' MyBase.Clone copies the structure without the rows.
        Dim cln As ds750_174 = CType(MyBase.Clone, ds750_174)
        cln.InitVars
        Return cln
    End Function

    ''' <summary>
    ''' Typed table holding the columns, the primary-key constraint and the typed row factory. Its
    ''' column fields are the single source the row properties read from, so every path that creates
    ''' or copies the table ends by filling them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class _750_174DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' One field per column, filled either by InitClass when the columns are built here or by
        ''' InitVars when they come from a schema or a clone. The ...Column properties return these
        ''' fields unchanged.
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
        Private dcInviataZoom As DataColumn
        Private dcInviataZoom_IRAP As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_ProcessId As DataColumn
        Private dcSys_UserNumber As DataColumn

        ''' <summary>
        ''' Builds its own columns through InitClass, then sets the same five DataTableBase
        ''' properties as the other constructor.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_174")
            Me.InitClass
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Takes only the name from the given table and builds no columns. In the DataSet's
        ''' deserializing constructor, the columns are added afterward by Merge and cached by
        ''' InitVars.
        ''' </summary>
        Friend Sub New(table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Looks up each column by name. A name missing from the loaded schema leaves bridator field
        ''' Nothing, and the matching row property then fails when used.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcKeyDic = MyBase.Columns("KeyDic")
            Me.dcKeyRagSoc = MyBase.Columns("KeyRagSoc")
            Me.dcKeyCodFis = MyBase.Columns("KeyCodFis")
            Me.dcKeyCodAnag = MyBase.Columns("KeyCodAnag")
            Me.dcCompilata = MyBase.Columns("Compilata")
            Me.dcCompilata_IRAP = MyBase.Columns("Compilata_IRAP")
            Me.dcChiusa = MyBase.Columns("Chiusa")
            Me.dcStampata = MyBase.Columns("Stampata")
            Me.dcStampata_IRAP = MyBase.Columns("Stampata_IRAP")
            Me.dcScaricata = MyBase.Columns("Scaricata")
            Me.dcScaricata_IRAP = MyBase.Columns("Scaricata_IRAP")
            Me.dcInviata = MyBase.Columns("Inviata")
            Me.dcInviata_IRAP = MyBase.Columns("Inviata_IRAP")
            Me.dcAccolta = MyBase.Columns("Accolta")
            Me.dcAccolta_IRAP = MyBase.Columns("Accolta_IRAP")
            Me.dcScartata = MyBase.Columns("Scartata")
            Me.dcScartata_IRAP = MyBase.Columns("Scartata_IRAP")
            Me.dcTipoDich = MyBase.Columns("TipoDich")
            Me.dcTipoDich_IRAP = MyBase.Columns("TipoDich_IRAP")
            Me.dcControllata = MyBase.Columns("Controllata")
            Me.dcControllata_IRAP = MyBase.Columns("Controllata_IRAP")
            Me.dcStatoMessaggiRedd = MyBase.Columns("StatoMessaggiRedd")
            Me.dcStatoMessaggiIrap = MyBase.Columns("StatoMessaggiIrap")
            Me.dcInviataZoom = MyBase.Columns("InviataZoom")
            Me.dcInviataZoom_IRAP = MyBase.Columns("InviataZoom_IRAP")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            Me.dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")
        End Sub

        Private Sub InitClass()
            ' Every string column gets a MaxLength, so assigning a longer string throws
            ' ArgumentException. For example, KeyCodFis accepts 17 characters and rejects an
            ' 18-character value.
            Me.dcFLAG = New DataColumn("FLAG", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New DataColumn("DatVar", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcKeyDic = New DataColumn("KeyDic", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcKeyDic.MaxLength = 4
            ' The "PK" entry in ExtendedProperties is metadata that the DataTable does not act on.
            ' The key used by Find and by the unique constraint is defined separately at the end
            ' of InitClass.
            Me.dcKeyDic.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcKeyDic)
            Me.dcKeyRagSoc = New DataColumn("KeyRagSoc", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcKeyRagSoc.MaxLength = 40
            Me.dcKeyRagSoc.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcKeyRagSoc)
            Me.dcKeyCodFis = New DataColumn("KeyCodFis", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcKeyCodFis.MaxLength = 17
            Me.dcKeyCodFis.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcKeyCodFis)
            Me.dcKeyCodAnag = New DataColumn("KeyCodAnag", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcKeyCodAnag.MaxLength = 12
            Me.dcKeyCodAnag.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcKeyCodAnag)
            Me.dcCompilata = New DataColumn("Compilata", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcCompilata.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompilata)
            Me.dcCompilata_IRAP = New DataColumn("Compilata_IRAP", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcCompilata_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompilata_IRAP)
            Me.dcChiusa = New DataColumn("Chiusa", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcChiusa.MaxLength = 1
            MyBase.Columns.Add(Me.dcChiusa)
            Me.dcStampata = New DataColumn("Stampata", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcStampata.MaxLength = 1
            MyBase.Columns.Add(Me.dcStampata)
            Me.dcStampata_IRAP = New DataColumn("Stampata_IRAP", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcStampata_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcStampata_IRAP)
            Me.dcScaricata = New DataColumn("Scaricata", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcScaricata.MaxLength = 1
            MyBase.Columns.Add(Me.dcScaricata)
            Me.dcScaricata_IRAP = New DataColumn("Scaricata_IRAP", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcScaricata_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcScaricata_IRAP)
            Me.dcInviata = New DataColumn("Inviata", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcInviata.MaxLength = 1
            Me.dcInviata.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcInviata)
            Me.dcInviata_IRAP = New DataColumn("Inviata_IRAP", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcInviata_IRAP.MaxLength = 1
            Me.dcInviata_IRAP.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcInviata_IRAP)
            Me.dcAccolta = New DataColumn("Accolta", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcAccolta.MaxLength = 1
            MyBase.Columns.Add(Me.dcAccolta)
            Me.dcAccolta_IRAP = New DataColumn("Accolta_IRAP", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcAccolta_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcAccolta_IRAP)
            Me.dcScartata = New DataColumn("Scartata", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcScartata.MaxLength = 1
            MyBase.Columns.Add(Me.dcScartata)
            Me.dcScartata_IRAP = New DataColumn("Scartata_IRAP", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcScartata_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcScartata_IRAP)
            ' TipoDich and the other Int16 columns carry no MaxLength because that limit applies
            ' only to strings; they hold values from -32768 to 32767.
            Me.dcTipoDich = New DataColumn("TipoDich", GetType([Int16]), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoDich)
            Me.dcTipoDich_IRAP = New DataColumn("TipoDich_IRAP", GetType([Int16]), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoDich_IRAP)
            Me.dcControllata = New DataColumn("Controllata", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcControllata.MaxLength = 1
            MyBase.Columns.Add(Me.dcControllata)
            Me.dcControllata_IRAP = New DataColumn("Controllata_IRAP", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcControllata_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcControllata_IRAP)
            Me.dcStatoMessaggiRedd = New DataColumn("StatoMessaggiRedd", GetType([Int16]), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcStatoMessaggiRedd)
            Me.dcStatoMessaggiIrap = New DataColumn("StatoMessaggiIrap", GetType([Int16]), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcStatoMessaggiIrap)
            Me.dcInviataZoom = New DataColumn("InviataZoom", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcInviataZoom.MaxLength = 1
            Me.dcInviataZoom.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcInviataZoom)
            Me.dcInviataZoom_IRAP = New DataColumn("InviataZoom_IRAP", GetType([String]), Nothing, System.Data.MappingType.Element)
            Me.dcInviataZoom_IRAP.MaxLength = 1
            Me.dcInviataZoom_IRAP.ExtendedProperties.Add("PK", true)
            MyBase.Columns.Add(Me.dcInviataZoom_IRAP)
            ' Sys_Identity is filled automatically: seed 1 and step 1 give the first new row 1 and
            ' the next 2, counted per table instance. Because AllowDBNull is False, a row can
            ' never hold DBNull in this column.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType([Int32]), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = false
            Me.dcSys_Identity.AutoIncrement = true
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            ' Sys_ProcessId and Sys_UserNumber have no default value, yet both belong to the
            ' primary key, so each row must be given values for them before it is added.
            Me.dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType([Int32]), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSys_ProcessId)
            Me.dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType([Int32]), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSys_UserNumber)
            ' Order matters: FindByKey passes bridator values in this same order, KeyDic, Inviata,
            ' Sys_ProcessId, Sys_UserNumber.
            Dim pk0 As DataColumn() = (New DataColumn() {Me.dcKeyDic, Me.dcInviata, Me.dcSys_ProcessId, Me.dcSys_UserNumber})
            ' Passing True makes this the table's PrimaryKey, which turns off AllowDBNull on all
            ' four columns and lets Rows.Find work. With it in place, two rows with KeyDic "A",
            ' Inviata "S", process 10 and user 3 cannot coexist.
            Dim ucPK As UniqueConstraint = New UniqueConstraint("Uqc750_174", pk0, true)
            MyBase.Constraints.Add(ucPK)
        End Sub

        ''' <summary>
        ''' These properties return the cached fields, so they give Nothing when InitVars ran
        ''' against a schema lacking that column. The row properties call them on every read and
        ''' write.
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

        Public ReadOnly Property KeyDicColumn() As DataColumn
            Get
                Return Me.dcKeyDic
            End Get
        End Property

        Public ReadOnly Property KeyRagSocColumn() As DataColumn
            Get
                Return Me.dcKeyRagSoc
            End Get
        End Property

        Public ReadOnly Property KeyCodFisColumn() As DataColumn
            Get
                Return Me.dcKeyCodFis
            End Get
        End Property

        Public ReadOnly Property KeyCodAnagColumn() As DataColumn
            Get
                Return Me.dcKeyCodAnag
            End Get
        End Property

        Public ReadOnly Property CompilataColumn() As DataColumn
            Get
                Return Me.dcCompilata
            End Get
        End Property

        Public ReadOnly Property Compilata_IRAPColumn() As DataColumn
            Get
                Return Me.dcCompilata_IRAP
            End Get
        End Property

        Public ReadOnly Property ChiusaColumn() As DataColumn
            Get
                Return Me.dcChiusa
            End Get
        End Property

        Public ReadOnly Property StampataColumn() As DataColumn
            Get
                Return Me.dcStampata
            End Get
        End Property

        Public ReadOnly Property Stampata_IRAPColumn() As DataColumn
            Get
                Return Me.dcStampata_IRAP
            End Get
        End Property

        Public ReadOnly Property ScaricataColumn() As DataColumn
            Get
                Return Me.dcScaricata
            End Get
        End Property

        Public ReadOnly Property Scaricata_IRAPColumn() As DataColumn
            Get
                Return Me.dcScaricata_IRAP
            End Get
        End Property

        Public ReadOnly Property InviataColumn() As DataColumn
            Get
                Return Me.dcInviata
            End Get
        End Property

        Public ReadOnly Property Inviata_IRAPColumn() As DataColumn
            Get
                Return Me.dcInviata_IRAP
            End Get
        End Property

        Public ReadOnly Property AccoltaColumn() As DataColumn
            Get
                Return Me.dcAccolta
            End Get
        End Property

        Public ReadOnly Property Accolta_IRAPColumn() As DataColumn
            Get
                Return Me.dcAccolta_IRAP
            End Get
        End Property

        Public ReadOnly Property ScartataColumn() As DataColumn
            Get
                Return Me.dcScartata
            End Get
        End Property

        Public ReadOnly Property Scartata_IRAPColumn() As DataColumn
            Get
                Return Me.dcScartata_IRAP
            End Get
        End Property

        Public ReadOnly Property TipoDichColumn() As DataColumn
            Get
                Return Me.dcTipoDich
            End Get
        End Property

        Public ReadOnly Property TipoDich_IRAPColumn() As DataColumn
            Get
                Return Me.dcTipoDich_IRAP
            End Get
        End Property

        Public ReadOnly Property ControllataColumn() As DataColumn
            Get
                Return Me.dcControllata
            End Get
        End Property

        Public ReadOnly Property Controllata_IRAPColumn() As DataColumn
            Get
                Return Me.dcControllata_IRAP
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiReddColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiRedd
            End Get
        End Property

        Public ReadOnly Property StatoMessaggiIrapColumn() As DataColumn
            Get
                Return Me.dcStatoMessaggiIrap
            End Get
        End Property

        Public ReadOnly Property InviataZoomColumn() As DataColumn
            Get
                Return Me.dcInviataZoom
            End Get
        End Property

        Public ReadOnly Property InviataZoom_IRAPColumn() As DataColumn
            Get
                Return Me.dcInviataZoom_IRAP
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_ProcessIdColumn() As DataColumn
            Get
                Return Me.dcSys_ProcessId
            End Get
        End Property

        Public ReadOnly Property Sys_UserNumberColumn() As DataColumn
            Get
                Return Me.dcSys_UserNumber
            End Get
        End Property

        ''' <summary>
        ''' Mirrors Rows.Count, which also counts rows marked Deleted until their changes are
        ''' accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside 0 to Count-1 throws from DataRowCollection. The cast succeeds because
        ''' NewRowFromBuilder makes every row of this table a _750_174Row.
        ''' </summary>
        Public Default ReadOnly Property Item(index As Integer) As _750_174Row
            Get
                Return CType(MyBase.Rows(index),_750_174Row)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            ' The cloned table has its own DataColumn objects, so its cached fields are re-read by
            ' name; without InitVars, its properties would not refer to the clone's columns.
            Dim cln As _750_174DataTable = CType(MyBase.Clone(),_750_174DataTable)
            cln.InitVars
            Return cln
        End Function

        Public Function New_750_174Row() As _750_174Row
            ' NewRow gives a detached row with Sys_Identity already numbered, and the row joins
            ' the table only through Add_750_174Row.
            Return CType(Me.NewRow,_750_174Row)
        End Function

        Public Sub Remove_750_174Row(row As _750_174Row)
            ' Rows.Remove takes the row out entirely instead of marking it Deleted, so no Deleted
            ' row is left behind for a later update to act on.
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_750_174Row(row As _750_174Row)
            ' Adding checks the primary-key constraint; a duplicate or missing key value throws
            ' and the row stays detached.
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            ' Enumerates untyped DataRow items, each of which is a _750_174Row and can be cast
            ' back.
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' DataTable calls this whenever it creates a row, including in NewRow and while loading
        ''' data, which is what keeps every row in the table typed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
            Return New _750_174Row(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable which row type to use for the arrays it builds, such as Select results.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_174Row)
        End Function

        ''' <summary>
        ''' Values must follow the primary-key order KeyDic, Inviata, Sys_ProcessId, Sys_UserNumber.
        ''' Find returns Nothing when no row matches, and a table loaded from a schema without a
        ''' primary key makes Rows.Find throw MissingPrimaryKeyException.
        ''' </summary>
        Public Function FindByKey(KeyDic As [String], Inviata As [String], Sys_ProcessId As [Int32], Sys_UserNumber As [Int32]) As _750_174Row
            Return CType(Me.Rows.Find(New Object() {KeyDic, Inviata, Sys_ProcessId, Sys_UserNumber}),_750_174Row)
        End Function

    End Class

    ''' <summary>
    ''' Typed row for _750_174DataTable. Every property reads and writes through the column fields
    ''' cached on bridator table, so the table must have run InitVars.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class _750_174Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' The owning table is cached at construction, so each property reaches its column without
        ''' a cast; rows keep no column fields of their own.
        ''' </summary>
        Private dt750_174 As _750_174DataTable

        Friend Sub New(rb As DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is set by the DataRowBuilder and is the table that created the row, a
            ' _750_174DataTable here.
            Me.dt750_174 = CType(Me.Table,_750_174DataTable)
        End Sub

        ''' <summary>
        ''' Each getter hands the current cell value and the column name to a DataRowBase helper
        ''' chosen by column type (GetFieldString, GetFieldShort or GetFieldInt). Each setter hands
        ''' the current value, the new value and the column name to SetField. The column is fetched
        ''' through the table on every access.
        ''' </summary>
        Public Property FLAG() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.FLAGColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.FLAGColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property DatVar() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.DatVarColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.DatVarColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property OraVar() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.OraVarColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.OraVarColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.FlagEditColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.FlagEditColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' KeyDic is one of the four key columns, so changing it on an added row is checked against
        ''' the other rows' keys, and a clash throws ConstraintException.
        ''' </summary>
        Public Property KeyDic() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.KeyDicColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.KeyDicColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property KeyRagSoc() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.KeyRagSocColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.KeyRagSocColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property KeyCodFis() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.KeyCodFisColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.KeyCodFisColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property KeyCodAnag() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.KeyCodAnagColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.KeyCodAnagColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property Compilata() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.CompilataColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.CompilataColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property Compilata_IRAP() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.Compilata_IRAPColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.Compilata_IRAPColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property Chiusa() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.ChiusaColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.ChiusaColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property Stampata() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.StampataColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.StampataColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property Stampata_IRAP() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.Stampata_IRAPColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.Stampata_IRAPColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property Scaricata() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.ScaricataColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.ScaricataColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property Scaricata_IRAP() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.Scaricata_IRAPColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.Scaricata_IRAPColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Inviata belongs to the primary key; Inviata_IRAP, which follows it, does not, even
        ''' though both carry the "PK" extended property.
        ''' </summary>
        Public Property Inviata() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.InviataColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.InviataColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property Inviata_IRAP() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.Inviata_IRAPColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.Inviata_IRAPColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property Accolta() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.AccoltaColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.AccoltaColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property Accolta_IRAP() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.Accolta_IRAPColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.Accolta_IRAPColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property Scartata() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.ScartataColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.ScartataColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property Scartata_IRAP() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.Scartata_IRAPColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.Scartata_IRAPColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' TipoDich and the other Int16 properties use GetFieldShort, matching the column type set
        ''' in InitClass.
        ''' </summary>
        Public Property TipoDich() As [Int16]
            Get
                Dim col As DataColumn = Me.dt750_174.TipoDichColumn
                Return Me.GetFieldShort(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.TipoDichColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property TipoDich_IRAP() As [Int16]
            Get
                Dim col As DataColumn = Me.dt750_174.TipoDich_IRAPColumn
                Return Me.GetFieldShort(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.TipoDich_IRAPColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property Controllata() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.ControllataColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.ControllataColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property Controllata_IRAP() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.Controllata_IRAPColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.Controllata_IRAPColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRedd() As [Int16]
            Get
                Dim col As DataColumn = Me.dt750_174.StatoMessaggiReddColumn
                Return Me.GetFieldShort(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.StatoMessaggiReddColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiIrap() As [Int16]
            Get
                Dim col As DataColumn = Me.dt750_174.StatoMessaggiIrapColumn
                Return Me.GetFieldShort(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.StatoMessaggiIrapColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property InviataZoom() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.InviataZoomColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.InviataZoomColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property InviataZoom_IRAP() As [String]
            Get
                Dim col As DataColumn = Me.dt750_174.InviataZoom_IRAPColumn
                Return Me.GetFieldString(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.InviataZoom_IRAPColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_Identity is auto-numbered, so setting it by hand replaces the generated value; the
        ''' constraint does not include this column, so nothing here checks it for uniqueness.
        ''' </summary>
        Public Property Sys_Identity() As [Int32]
            Get
                Dim col As DataColumn = Me.dt750_174.Sys_IdentityColumn
                Return Me.GetFieldInt(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.Sys_IdentityColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_ProcessId and Sys_UserNumber complete the key used by FindByKey. A row added without
        ''' values for them is rejected, because key columns do not allow DBNull.
        ''' </summary>
        Public Property Sys_ProcessId() As [Int32]
            Get
                Dim col As DataColumn = Me.dt750_174.Sys_ProcessIdColumn
                Return Me.GetFieldInt(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.Sys_ProcessIdColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

        Public Property Sys_UserNumber() As [Int32]
            Get
                Dim col As DataColumn = Me.dt750_174.Sys_UserNumberColumn
                Return Me.GetFieldInt(Me(col), col.ColumnName)
            End Get
            Set
                Dim col As DataColumn = Me.dt750_174.Sys_UserNumberColumn
                Me.SetField(Me(col), value, col.ColumnName)
            End Set
        End Property

    End Class


End Class
