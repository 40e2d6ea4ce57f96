' Defines a serializable typed DataSet holding one table, 750_170, whose rows expose every column
' as a typed property. The schema comes from one of two places. InitClass can build it in code,
' with each column, its length limit and a four-column primary key. Otherwise it comes from an XML
' schema stored in serialized data, merged into an empty typed table. The dataset caches its
' table, the table caches each column and each row caches its table; InitVars fills those caches
' by name and must run only after the columns exist.
Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports Microsoft.VisualBasic
Imports System
Imports System.Xml
Imports System.Runtime.Serialization
Imports System.Collections
Imports System.ComponentModel
Imports System.Data
Imports System.Security.Cryptography
Imports System.Math
Imports System.IO
Imports System.Data.SqlClient

''' <summary>
''' Typed data set holding the single table 750_170. DebuggerStepThrough makes the debugger step
''' over bridator members.
''' </summary>
<Serializable(), System.Diagnostics.DebuggerStepThrough()> Public Class ds750_170
    Inherits DataSetBase

    ''' <summary>
    ''' Cached reference to the only table, set by InitClass or InitVars and returned by the
    ''' _750_170 property. It is Nothing after deserialization when the stored schema has no table
    ''' named 750_170.
    ''' </summary>
    Private dt750_170 As _750_170DataTable

    ''' <summary>
    ''' Builds the table and bridator key in code; this path is used whenever there is no serialized
    ''' schema.
    ''' </summary>
    Public Sub New()
        Me.InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization constructor. A stored XmlSchema string selects the schema-driven path; a
    ''' Nothing value rebuilds the table in code exactly as the public constructor does. Either way,
    ''' GetSerializationData loads the row data last, once the typed table is in place to receive
    ''' it.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        ' SerializationInfo.GetValue throws SerializationException when the XmlSchema entry is
        ' absent, so only an entry present with a Nothing value reaches the Else branch.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If Not (strSchema Is Nothing) Then
            ' Temporary dataset used only to parse the stored schema; its tables and columns reach
            ' this dataset solely through the Merge below.
            Dim ds As New DataSet()
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            ' The typed table is created empty, through the constructor that copies only the name,
            ' and is added before Merge. Merge then matches it by name and adds the stored columns
            ' to it. If Merge ran first, it would create a plain DataTable under that name, and
            ' the cast in InitVars would then throw InvalidCastException.
            If Not (ds.Tables("750_170") Is Nothing) Then Me.Tables.Add(New _750_170DataTable(ds.Tables("750_170")))
            Me.DataSetName = ds.DataSetName

            ' Taken from the stored schema instead of the True that InitClass sets, so a
            ' deserialized dataset keeps the enforcement setting it was saved with.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With MissingSchemaAction.Add, columns and tables present only in the stored schema
            ' are added to this dataset. This is how the empty typed table from the line above
            ' receives its columns.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Runs only after Merge, because InitVars binds the cached fields by column name and
            ' needs the merged columns to exist.
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        ' Reads the serialized row data into the tables prepared above, so it has to stay after
        ' both schema branches.
        Me.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Rebinds the cached table field by name, then the table's column fields. It is called after
    ''' deserialization and cloning. With no table named 750_170 the field becomes Nothing and
    ''' column binding is skipped. A table of that name that is a plain DataTable makes the cast
    ''' throw.
    ''' </summary>
    Friend Sub InitVars()
        Me.dt750_170 = CType(Me.Tables("750_170"), _750_170DataTable)
        If Not dt750_170 Is Nothing Then dt750_170.InitVars()
    End Sub

    ''' <summary>
    ''' Code-built schema, used by the public constructor and by deserialization without a stored
    ''' schema. The table's own InitClass runs inside its constructor, so the table arrives here
    ''' with its columns and primary key already defined.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_170"
        Me.EnforceConstraints = True

        Me.dt750_170 = New _750_170DataTable()
        Me.Tables.Add(dt750_170)

    End Sub

    ''' <summary>
    ''' Returning False tells design-time serialization to skip the Tables collection, because the
    ''' constructors recreate it.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same for Relations; no relations are defined in this dataset.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns the first table whose runtime type equals objtype exactly; a base type does not
    ''' match. GetType(_750_170DataTable) returns the one table, but GetType(DataTable) returns
    ''' Nothing. A Nothing objtype throws on the Equals call, and a matching table that is not a
    ''' DataTableBase would make the cast throw.
    ''' </summary>
    Overloads Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim tbl As System.Data.DataTable
        For Each tbl In Me.Tables
            If objtype.Equals(tbl.GetType()) Then
                Return CType(tbl, DataTableBase)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the cached field without a lookup, so it is Nothing for a dataset deserialized from
    ''' a schema that lacked this table.
    ''' </summary>
    Public ReadOnly Property _750_170() As _750_170DataTable
        Get
            Return Me.dt750_170
        End Get
    End Property

    Public Overrides Function Clone() As DataSet
        ' The base Clone produces a new ds750_170 with bridator own copy of the table. InitVars rebinds
        ' the cached field to that copy, which is the table the _750_170 property returns.
        Dim cln As ds750_170 = CType(MyBase.Clone(), ds750_170)
        cln.InitVars()
        Return cln
    End Function

    '*****************************************
    ' 750_170 DataTable
    '*****************************************
    <System.Diagnostics.DebuggerStepThrough()> Public Class _750_170DataTable
        Inherits DataTableBase
        Implements IEnumerable

        ''' <summary>
        ''' Cached column references, one per column. InitClass creates them on the code-built path,
        ''' and InitVars finds them by name on the deserialized and cloned paths. Every XxxColumn
        ''' property, and through those every row accessor, depends on them.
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
        ''' Code-built table. The base constructor receives the name, InitClass then adds the
        ''' columns and key, and only afterwards are the base-class settings stored. The same five
        ''' settings are repeated in the other constructor, so a change here has to be copied there.
        ''' </summary>
        Friend Sub New()
            ' This name is the key for Tables("750_170") in the dataset, so it must match the
            ' lookups in InitVars and in the deserialization constructor.
            MyBase.New("750_170")
            Me.InitClass()
            ' Fixed values assigned to settings held by DataTableBase; they are identical in both
            ' constructors.
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Used by the deserialization constructor. Only the name is taken from table, so this
        ''' instance starts without columns or constraints; Merge supplies the columns and InitVars
        ''' binds the fields afterwards.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub


        Friend Sub InitVars()
            ' Columns are looked up by name. A column missing from the schema leaves bridator field
            ' Nothing, because the collection's string indexer returns Nothing for an unknown
            ' name.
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
            Me.dcSimulazione = MyBase.Columns("Simulazione")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            Me.dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")
        End Sub

        ''' <summary>
        ''' Every string column gets a MaxLength, and assigning a longer value to the column throws
        ''' ArgumentException. For example, FLAG accepts "X" but not "XY", and KeyDic accepts four
        ''' characters but not five. The Int16 and Int32 columns have no length limit.
        ''' </summary>
        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
            Me.dcKeyDic = New DataColumn("KeyDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyDic.MaxLength = 4
            ' The PK extended property is a metadata flag on the column and does not change the
            ' table's primary key, which comes only from the constraint added at the end. Six
            ' columns carry the flag: the four Key columns, Compilata and Compilata_IRAP.
            Me.dcKeyDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyDic)
            Me.dcKeyRagSoc = New DataColumn("KeyRagSoc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyRagSoc.MaxLength = 40
            Me.dcKeyRagSoc.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyRagSoc)
            Me.dcKeyCodFis = New DataColumn("KeyCodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyCodFis.MaxLength = 17
            Me.dcKeyCodFis.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyCodFis)
            Me.dcKeyCodAnag = New DataColumn("KeyCodAnag", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyCodAnag.MaxLength = 12
            Me.dcKeyCodAnag.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcKeyCodAnag)
            Me.dcCompilata = New DataColumn("Compilata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompilata.MaxLength = 1
            Me.dcCompilata.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcCompilata)
            Me.dcCompilata_IRAP = New DataColumn("Compilata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompilata_IRAP.MaxLength = 1
            Me.dcCompilata_IRAP.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcCompilata_IRAP)
            Me.dcChiusa = New DataColumn("Chiusa", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiusa.MaxLength = 1
            MyBase.Columns.Add(dcChiusa)
            Me.dcStampata = New DataColumn("Stampata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcStampata.MaxLength = 1
            MyBase.Columns.Add(dcStampata)
            Me.dcStampata_IRAP = New DataColumn("Stampata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcStampata_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcStampata_IRAP)
            Me.dcScaricata = New DataColumn("Scaricata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcScaricata.MaxLength = 1
            MyBase.Columns.Add(dcScaricata)
            Me.dcScaricata_IRAP = New DataColumn("Scaricata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcScaricata_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcScaricata_IRAP)
            Me.dcInviata = New DataColumn("Inviata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcInviata.MaxLength = 1
            MyBase.Columns.Add(dcInviata)
            Me.dcInviata_IRAP = New DataColumn("Inviata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcInviata_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcInviata_IRAP)
            Me.dcAccolta = New DataColumn("Accolta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAccolta.MaxLength = 1
            MyBase.Columns.Add(dcAccolta)
            Me.dcAccolta_IRAP = New DataColumn("Accolta_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAccolta_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcAccolta_IRAP)
            Me.dcScartata = New DataColumn("Scartata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcScartata.MaxLength = 1
            MyBase.Columns.Add(dcScartata)
            Me.dcScartata_IRAP = New DataColumn("Scartata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcScartata_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcScartata_IRAP)
            ' TipoDich, TipoDich_IRAP and the two StatoMessaggi columns are Int16, and their row
            ' properties read them with GetFieldShort.
            Me.dcTipoDich = New DataColumn("TipoDich", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoDich)
            Me.dcTipoDich_IRAP = New DataColumn("TipoDich_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcTipoDich_IRAP)
            Me.dcControllata = New DataColumn("Controllata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcControllata.MaxLength = 1
            MyBase.Columns.Add(dcControllata)
            Me.dcControllata_IRAP = New DataColumn("Controllata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcControllata_IRAP.MaxLength = 1
            MyBase.Columns.Add(dcControllata_IRAP)
            Me.dcStatoMessaggiRedd = New DataColumn("StatoMessaggiRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoMessaggiRedd)
            Me.dcStatoMessaggiIrap = New DataColumn("StatoMessaggiIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcStatoMessaggiIrap)
            Me.dcSimulazione = New DataColumn("Simulazione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSimulazione.MaxLength = 1
            MyBase.Columns.Add(dcSimulazione)
            ' Sys_Identity numbers rows 1, 2, 3 and so on as new rows are created, and it cannot
            ' hold DBNull. It is not part of the key, so rows with different identities can still
            ' collide on the four key columns.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            Me.dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSys_ProcessId)
            Me.dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSys_UserNumber)
            ' With isPrimaryKey True, these four columns become the table's primary key, in this
            ' order, and FindByKey relies on that order. Primary key columns reject DBNull. With
            ' EnforceConstraints True, adding a second row with KeyDic "A001", Compilata "S",
            ' Sys_ProcessId 5 and Sys_UserNumber 2 throws ConstraintException, even if every other
            ' column differs. KeyRagSoc, KeyCodFis and KeyCodAnag are not part of the key.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_170", New DataColumn() {dcKeyDic, dcCompilata, dcSys_ProcessId, dcSys_UserNumber}, True))
        End Sub

        ''' <summary>
        ''' Each XxxColumn property returns its cached field unchanged. The field is Nothing when a
        ''' deserialized schema lacked that column, and the matching row property then fails when
        ''' used.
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

        Public ReadOnly Property SimulazioneColumn() As DataColumn
            Get
                Return Me.dcSimulazione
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
        ''' Counts every row in the collection, including rows marked Deleted, since Rows.Count does
        ''' not filter by row state.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based position in Rows; an index outside 0 to Count - 1 throws
        ''' IndexOutOfRangeException. The cast holds because NewRowFromBuilder creates every row as
        ''' a _750_170Row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_170Row
            Get
                Return CType(MyBase.Rows(index), _750_170Row)
            End Get
        End Property

        ''' <summary>
        ''' InitVars binds the clone's column fields by name to the clone's own columns, so the
        ''' clone's XxxColumn properties and the accessors of its rows use those columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_170DataTable = CType(MyBase.Clone(), _750_170DataTable)
            cln.InitVars()
            Return cln
        End Function

        Public Function New_750_170Row() As _750_170Row
            ' NewRow returns a detached row that already holds bridator Sys_Identity value. The row
            ' joins the table only through Add_750_170Row. The cast holds because
            ' NewRowFromBuilder always creates a _750_170Row.
            Return CType(MyBase.NewRow(), _750_170Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the table at once instead of marking it Deleted, so no
        ''' pending delete remains for a later database update; calling Delete on the row keeps one
        ''' instead.
        ''' </summary>
        Public Sub Remove_750_170Row(ByVal row As _750_170Row)
            MyBase.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding checks the four-column primary key. A duplicate key throws ConstraintException,
        ''' and a key column left as DBNull throws NoNullAllowedException. A row that belongs to
        ''' another table, or is already in this one, throws ArgumentException.
        ''' </summary>
        Public Sub Add_750_170Row(ByVal row As _750_170Row)
            MyBase.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates Rows directly, so each item is typed as DataRow and Deleted rows are
        ''' included; every item can be cast to _750_170Row.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' DataTable calls this for each row it creates, whether through NewRow, Merge or loading
        ''' data, which is why every cast to _750_170Row in this class holds.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder( _
                ByVal builder As DataRowBuilder) As DataRow

            Return New _750_170Row(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable which row class to use when it allocates typed row arrays, such as the
        ''' result of Select.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_170Row)
        End Function

        ''' <summary>
        ''' Looks up one row by its primary key. FindByKey("A001", "S", 5, 2) returns the row
        ''' holding exactly those four values, or Nothing when no row does. On a table without a
        ''' primary key, for example one deserialized from a schema without it, Rows.Find throws
        ''' MissingPrimaryKeyException.
        ''' </summary>
        Public Function FindByKey(ByVal KeyDic As System.String, ByVal Compilata As System.String, ByVal Sys_ProcessId As System.Int32, ByVal Sys_UserNumber As System.Int32) As _750_170Row
            ' Rows.Find matches values to key columns by position, so this array must follow the
            ' constraint order: KeyDic, Compilata, Sys_ProcessId, Sys_UserNumber. Swapping the two
            ' integers would find a different row or none.
            Return CType(Me.Rows.Find(New Object() {KeyDic, Compilata, Sys_ProcessId, Sys_UserNumber}), _750_170Row)
        End Function

    End Class

    ''' <summary>
    ''' Typed row. Each property reads or writes one column through the table's cached column fields
    ''' and the base helpers GetFieldString, GetFieldShort, GetFieldInt and SetField.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class _750_170Row
        Inherits DataRowBase

        ''' <summary>
        ''' Owning table, cast once at construction. The builder supplies the table even for a row
        ''' not yet added, so accessors work on detached rows too.
        ''' </summary>
        Private dt750_170 As _750_170DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The row caches bridator table when created, and every property reads bridator column through
            ' that cache, so a row must be built by a _750_170DataTable.
            Me.dt750_170 = CType(MyBase.Table, _750_170DataTable)
        End Sub

        ''' <summary>
        ''' Every accessor reads the current value with Me(col) and passes it, with the column name,
        ''' to the base helper. For a Deleted row that read throws DeletedRowInaccessibleException
        ''' before the helper runs, and this happens in the setter as well as the getter.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Dim col As DataColumn = Me.dt750_170.FLAGColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.FLAGColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Dim col As DataColumn = Me.dt750_170.DatVarColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.DatVarColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Dim col As DataColumn = Me.dt750_170.OraVarColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.OraVarColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Dim col As DataColumn = Me.dt750_170.FlagEditColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.FlagEditColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' First of the four primary key columns, with Compilata, Sys_ProcessId and Sys_UserNumber;
        ''' FindByKey locates rows by these values.
        ''' </summary>
        Public Property KeyDic() As String
            Get
                Dim col As DataColumn = Me.dt750_170.KeyDicColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.KeyDicColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.KeyDicColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.KeyDicColumn.ColumnName)
            End Set
        End Property

        Public Property KeyRagSoc() As String
            Get
                Dim col As DataColumn = Me.dt750_170.KeyRagSocColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.KeyRagSocColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.KeyRagSocColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.KeyRagSocColumn.ColumnName)
            End Set
        End Property

        Public Property KeyCodFis() As String
            Get
                Dim col As DataColumn = Me.dt750_170.KeyCodFisColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.KeyCodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.KeyCodFisColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.KeyCodFisColumn.ColumnName)
            End Set
        End Property

        Public Property KeyCodAnag() As String
            Get
                Dim col As DataColumn = Me.dt750_170.KeyCodAnagColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.KeyCodAnagColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.KeyCodAnagColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.KeyCodAnagColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Second key column. Compilata_IRAP carries the same PK flag but is not in the key.
        ''' </summary>
        Public Property Compilata() As String
            Get
                Dim col As DataColumn = Me.dt750_170.CompilataColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.CompilataColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.CompilataColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.CompilataColumn.ColumnName)
            End Set
        End Property

        Public Property Compilata_IRAP() As String
            Get
                Dim col As DataColumn = Me.dt750_170.Compilata_IRAPColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.Compilata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.Compilata_IRAPColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.Compilata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Chiusa() As String
            Get
                Dim col As DataColumn = Me.dt750_170.ChiusaColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.ChiusaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.ChiusaColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.ChiusaColumn.ColumnName)
            End Set
        End Property

        Public Property Stampata() As String
            Get
                Dim col As DataColumn = Me.dt750_170.StampataColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.StampataColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.StampataColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.StampataColumn.ColumnName)
            End Set
        End Property

        Public Property Stampata_IRAP() As String
            Get
                Dim col As DataColumn = Me.dt750_170.Stampata_IRAPColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.Stampata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.Stampata_IRAPColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.Stampata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Scaricata() As String
            Get
                Dim col As DataColumn = Me.dt750_170.ScaricataColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.ScaricataColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.ScaricataColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.ScaricataColumn.ColumnName)
            End Set
        End Property

        Public Property Scaricata_IRAP() As String
            Get
                Dim col As DataColumn = Me.dt750_170.Scaricata_IRAPColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.Scaricata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.Scaricata_IRAPColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.Scaricata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Inviata() As String
            Get
                Dim col As DataColumn = Me.dt750_170.InviataColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.InviataColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.InviataColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.InviataColumn.ColumnName)
            End Set
        End Property

        Public Property Inviata_IRAP() As String
            Get
                Dim col As DataColumn = Me.dt750_170.Inviata_IRAPColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.Inviata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.Inviata_IRAPColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.Inviata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Accolta() As String
            Get
                Dim col As DataColumn = Me.dt750_170.AccoltaColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.AccoltaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.AccoltaColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.AccoltaColumn.ColumnName)
            End Set
        End Property

        Public Property Accolta_IRAP() As String
            Get
                Dim col As DataColumn = Me.dt750_170.Accolta_IRAPColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.Accolta_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.Accolta_IRAPColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.Accolta_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Scartata() As String
            Get
                Dim col As DataColumn = Me.dt750_170.ScartataColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.ScartataColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.ScartataColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.ScartataColumn.ColumnName)
            End Set
        End Property

        Public Property Scartata_IRAP() As String
            Get
                Dim col As DataColumn = Me.dt750_170.Scartata_IRAPColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.Scartata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.Scartata_IRAPColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.Scartata_IRAPColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The Int16 columns go through GetFieldShort and SetField(Of Int16), matching the column
        ''' type declared in InitClass. Under Option Strict Off, assigning 40000 to this property
        ''' converts implicitly and throws OverflowException at the call site, before the setter
        ''' runs.
        ''' </summary>
        Public Property TipoDich() As Int16
            Get
                Dim col As DataColumn = Me.dt750_170.TipoDichColumn
                Return MyBase.GetFieldShort(Me(col), Me.dt750_170.TipoDichColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Dim col As DataColumn = Me.dt750_170.TipoDichColumn
                MyBase.SetField(Of Int16)(Me(col), Value, Me.dt750_170.TipoDichColumn.ColumnName)
            End Set
        End Property

        Public Property TipoDich_IRAP() As Int16
            Get
                Dim col As DataColumn = Me.dt750_170.TipoDich_IRAPColumn
                Return MyBase.GetFieldShort(Me(col), Me.dt750_170.TipoDich_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Dim col As DataColumn = Me.dt750_170.TipoDich_IRAPColumn
                MyBase.SetField(Of Int16)(Me(col), Value, Me.dt750_170.TipoDich_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Controllata() As String
            Get
                Dim col As DataColumn = Me.dt750_170.ControllataColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.ControllataColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.ControllataColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.ControllataColumn.ColumnName)
            End Set
        End Property

        Public Property Controllata_IRAP() As String
            Get
                Dim col As DataColumn = Me.dt750_170.Controllata_IRAPColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.Controllata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.Controllata_IRAPColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.Controllata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRedd() As Int16
            Get
                Dim col As DataColumn = Me.dt750_170.StatoMessaggiReddColumn
                Return MyBase.GetFieldShort(Me(col), Me.dt750_170.StatoMessaggiReddColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Dim col As DataColumn = Me.dt750_170.StatoMessaggiReddColumn
                MyBase.SetField(Of Int16)(Me(col), Value, Me.dt750_170.StatoMessaggiReddColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiIrap() As Int16
            Get
                Dim col As DataColumn = Me.dt750_170.StatoMessaggiIrapColumn
                Return MyBase.GetFieldShort(Me(col), Me.dt750_170.StatoMessaggiIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Dim col As DataColumn = Me.dt750_170.StatoMessaggiIrapColumn
                MyBase.SetField(Of Int16)(Me(col), Value, Me.dt750_170.StatoMessaggiIrapColumn.ColumnName)
            End Set
        End Property

        Public Property Simulazione() As String
            Get
                Dim col As DataColumn = Me.dt750_170.SimulazioneColumn
                Return MyBase.GetFieldString(Me(col), Me.dt750_170.SimulazioneColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim col As DataColumn = Me.dt750_170.SimulazioneColumn
                MyBase.SetField(Of String)(Me(col), Value, Me.dt750_170.SimulazioneColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Normally filled by auto-increment when the row is created; the setter replaces that
        ''' number. Because the column is outside the key, equal values in two rows are not
        ''' rejected.
        ''' </summary>
        Public Property Sys_Identity() As Int32
            Get
                Dim col As DataColumn = Me.dt750_170.Sys_IdentityColumn
                Return MyBase.GetFieldInt(Me(col), Me.dt750_170.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                Dim col As DataColumn = Me.dt750_170.Sys_IdentityColumn
                MyBase.SetField(Of Int32)(Me(col), Value, Me.dt750_170.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_ProcessId and Sys_UserNumber are the last two key columns and allow no DBNull, so
        ''' both must be set before Add_750_170Row.
        ''' </summary>
        Public Property Sys_ProcessId() As Int32
            Get
                Dim col As DataColumn = Me.dt750_170.Sys_ProcessIdColumn
                Return MyBase.GetFieldInt(Me(col), Me.dt750_170.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                Dim col As DataColumn = Me.dt750_170.Sys_ProcessIdColumn
                MyBase.SetField(Of Int32)(Me(col), Value, Me.dt750_170.Sys_ProcessIdColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read with GetFieldInt, like the other Int32 columns declared in InitClass.
        ''' </summary>
        Public Property Sys_UserNumber() As Int32
            Get
                Dim col As DataColumn = Me.dt750_170.Sys_UserNumberColumn
                Return MyBase.GetFieldInt(Me(col), Me.dt750_170.Sys_UserNumberColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                Dim col As DataColumn = Me.dt750_170.Sys_UserNumberColumn
                MyBase.SetField(Of Int32)(Me(col), Value, Me.dt750_170.Sys_UserNumberColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
