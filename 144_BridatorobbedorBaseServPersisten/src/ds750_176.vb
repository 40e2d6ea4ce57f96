' Defines a typed ADO.NET data set with one table, "750_176", and a matching row class, so callers
' read and write its thirty columns through typed properties instead of column names and casts.
' The set builds its table either from scratch through InitClass or, when deserialized, from an
' XML schema carried in the serialization info, and in both cases the table's column fields must
' be bound before any row property is used. The table class owns the column definitions, the
' four-column primary key and the lookups. The row class reaches every field through its owning
' table's column properties. Option Strict Off lets implicit conversions such as CStr on a stored
' Object compile without explicit casts.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Collections.Generic

Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' Typed data set holding the single table "750_176". Rows are typed as _750_176Row, and the table
''' key is the four columns given in bridator UniqueConstraint.
''' </summary>
<DebuggerStepThrough(),  _
 Serializable()> _
Public Class ds750_176
    Inherits DataSetBase


    ''' <summary>
    ''' Cached typed table, set by InitClass or InitVars; it stays Nothing when a deserialized
    ''' schema has no "750_176" table.
    ''' </summary>
    Private dt750_176 As _750_176DataTable

    Public Sub New()

        ' The base constructor runs first, so the Tables collection exists before InitClass adds
        ' the typed table; the new set holds no rows.
        MyBase.New()
        Me.InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization path: the schema is restored first and the data second, because rows can
    ''' only be loaded into columns that already exist.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)

        ' SerializationInfo.GetValue throws when the "XmlSchema" entry is absent, so the Else
        ' branch below runs only when the entry exists but holds Nothing.
        Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(String)))

        If strSchema IsNot Nothing Then

            Dim ds As DataSet = New DataSet

            ' The schema is read into a throwaway DataSet that has tables and columns but no rows.
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))

            ' The typed table built here takes only the schema table's name; it has no columns
            ' yet, and the Merge below supplies them.
            If ds.Tables("750_176") IsNot Nothing Then Me.Tables.Add(New _750_176DataTable(ds.Tables("750_176")))

            Me.DataSetName = ds.DataSetName
            ' The schema's EnforceConstraints value replaces the True that InitClass would set, so
            ' a deserialized set may accept duplicate keys.
            Me.EnforceConstraints = ds.EnforceConstraints

            ' With preserveChanges False and MissingSchemaAction.Add, Merge copies the schema's
            ' columns and constraints into the empty typed table, and it adds any other schema
            ' tables as plain tables.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars must follow Merge; before it the typed table has no columns, and every
            ' column field would be bound to Nothing.
            Me.InitVars()

        Else

            ' A Nothing schema falls back to the default layout, as in the parameterless
            ' constructor.
            Me.InitClass()

        End If

        ' Loads the serialized rows into the tables restored above; it runs last so the target
        ' columns exist.
        MyBase.GetSerializationData(info, context)

    End Sub

    ''' <summary>
    ''' Rebinds the cached table and its column fields by name. Call it after any step that replaces
    ''' the Tables collection, such as deserialization or Clone.
    ''' </summary>
    Friend Sub InitVars()

        ' The cast works when the table under that name is the typed table; a missing table gives
        ' Nothing rather than an exception.
        Me.dt750_176 = CType(MyBase.Tables("750_176"), _750_176DataTable)

        ' The guard skips column binding when the table is missing, leaving _750_176 as Nothing.
        If Me.dt750_176 IsNot Nothing Then Me.dt750_176.InitVars()

    End Sub

    ''' <summary>
    ''' Builds the default layout: the table's own constructor creates all columns and the key
    ''' before the table is added here.
    ''' </summary>
    Private Sub InitClass()

        Me.DataSetName = "ds750_176"
        ' With constraints enforced, adding a row whose four key values match an existing row
        ' raises a ConstraintException.
        Me.EnforceConstraints = True

        Me.dt750_176 = New _750_176DataTable()

        Me.Tables.Add(Me.dt750_176)

    End Sub

    ''' <summary>
    ''' Returning False keeps the designer from persisting the Tables collection; the tables are
    ''' rebuilt in code.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean

        Return False

    End Function

    ''' <summary>
    ''' Returning False keeps the designer from persisting the Relations collection; this set
    ''' defines no relations.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean

        Return False

    End Function

    ''' <summary>
    ''' Returns the first table whose runtime type equals objtype exactly; a subclass of objtype
    ''' does not match.
    ''' </summary>
    Public Overloads Function GetTabellaByType(ByVal objtype As Type) As DataTableBase

        Dim itm As DataTable

        For Each itm In Me.Tables

            ' The shared Equals compares the two Type objects, so a Nothing objtype matches no
            ' table.
            If Equals(itm.[GetType](), objtype) Then

                Return CType(itm, DataTableBase)

            End If

        Next


        ' Reached when no table has that exact type, for example when objtype is
        ' GetType(DataTable).
        Return Nothing

    End Function

    ''' <summary>
    ''' Returns the cached field rather than looking the table up by name, so it is only current
    ''' after InitClass or InitVars.
    ''' </summary>
    Public ReadOnly Property _750_176() As _750_176DataTable

        Get

            Return Me.dt750_176

        End Get

    End Property

    ''' <summary>
    ''' The base Clone builds a new ds750_176 and copies the schema into bridator Tables collection.
    ''' InitVars is called so the clone's dt750_176 field points at the table actually held by the
    ''' clone.
    ''' </summary>
    Public Overrides Function Clone() As Data.DataSet

        ' The cast holds because the base Clone creates its copy as the same runtime type as this
        ' set.
        Dim cln As ds750_176 = CType(MyBase.Clone, ds750_176)
        cln.InitVars()
        Return cln

    End Function

    ''' <summary>
    ''' Typed table for "750_176". The dc fields cache bridator columns, and they are valid only after
    ''' InitClass or InitVars has run.
    ''' </summary>
    <DebuggerStepThrough()> _
    Public Class _750_176DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable


        ''' <summary>
        ''' Column cache shared by the column properties and, through them, by every row property;
        ''' each field is Nothing until InitClass or InitVars assigns it.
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

            ' The base constructor names the table, and InitClass then defines all columns and the
            ' key before the base-class settings below are applied.
            MyBase.New("750_176")
            Me.InitClass()
            ' These base-class settings are the same literals as in New(table); a change here must
            ' be repeated there or the two construction paths will differ.
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"

        End Sub

        ''' <summary>
        ''' Builds an empty typed table with only the source table's name: it defines no columns or
        ''' key and does not call InitVars, so the caller must supply the schema and then call
        ''' InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)

            MyBase.New(table.TableName)

            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Columns("name") returns Nothing for a name that is absent, so a schema missing one
        ''' column leaves only that field Nothing, and only the matching row property fails.
        ''' </summary>
        Friend Sub InitVars()

            Me.dcFLAG = Columns("FLAG")
            Me.dcDatVar = Columns("DatVar")
            Me.dcOraVar = Columns("OraVar")
            Me.dcFlagEdit = Columns("FlagEdit")
            Me.dcKeyDic = Columns("KeyDic")
            Me.dcKeyRagSoc = Columns("KeyRagSoc")
            Me.dcKeyCodFis = Columns("KeyCodFis")
            Me.dcKeyCodAnag = Columns("KeyCodAnag")
            Me.dcCompilata = Columns("Compilata")
            Me.dcCompilata_IRAP = Columns("Compilata_IRAP")
            Me.dcChiusa = Columns("Chiusa")
            Me.dcStampata = Columns("Stampata")
            Me.dcStampata_IRAP = Columns("Stampata_IRAP")
            Me.dcScaricata = Columns("Scaricata")
            Me.dcScaricata_IRAP = Columns("Scaricata_IRAP")
            Me.dcInviata = Columns("Inviata")
            Me.dcInviata_IRAP = Columns("Inviata_IRAP")
            Me.dcAccolta = Columns("Accolta")
            Me.dcAccolta_IRAP = Columns("Accolta_IRAP")
            Me.dcScartata = Columns("Scartata")
            Me.dcScartata_IRAP = Columns("Scartata_IRAP")
            Me.dcTipoDich = Columns("TipoDich")
            Me.dcTipoDich_IRAP = Columns("TipoDich_IRAP")
            Me.dcControllata = Columns("Controllata")
            Me.dcControllata_IRAP = Columns("Controllata_IRAP")
            Me.dcStatoMessaggiRedd = Columns("StatoMessaggiRedd")
            Me.dcStatoMessaggiIrap = Columns("StatoMessaggiIrap")
            Me.dcSys_Identity = Columns("Sys_Identity")
            Me.dcSys_ProcessId = Columns("Sys_ProcessId")
            Me.dcSys_UserNumber = Columns("Sys_UserNumber")

        End Sub

        ''' <summary>
        ''' Columns are added in this order, which fixes their ordinals; the key constraint is added
        ''' last because it needs its four column fields to exist.
        ''' </summary>
        Private Sub InitClass()

            Me.dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, MappingType.Element)
            ' ADO.NET rejects a string longer than MaxLength stored in this column; here anything
            ' over 1 character.
            Me.dcFLAG.MaxLength = 1
            Me.Columns.Add(Me.dcFLAG)

            Me.dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            Me.Columns.Add(Me.dcDatVar)

            Me.dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            Me.Columns.Add(Me.dcOraVar)

            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            Me.Columns.Add(Me.dcFlagEdit)

            Me.dcKeyDic = New DataColumn("KeyDic", GetType(String), Nothing, MappingType.Element)
            Me.dcKeyDic.MaxLength = 4
            ' The "PK" extended property is only a marker kept with the column; the primary key
            ' that Rows.Find uses comes solely from the constraint at the end of this method.
            Me.dcKeyDic.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcKeyDic)

            Me.dcKeyRagSoc = New DataColumn("KeyRagSoc", GetType(String), Nothing, MappingType.Element)
            Me.dcKeyRagSoc.MaxLength = 40
            Me.dcKeyRagSoc.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcKeyRagSoc)

            Me.dcKeyCodFis = New DataColumn("KeyCodFis", GetType(String), Nothing, MappingType.Element)
            ' For example, a 17-character value fits, while an 18-character value is rejected when
            ' stored.
            Me.dcKeyCodFis.MaxLength = 17
            Me.dcKeyCodFis.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcKeyCodFis)

            Me.dcKeyCodAnag = New DataColumn("KeyCodAnag", GetType(String), Nothing, MappingType.Element)
            Me.dcKeyCodAnag.MaxLength = 12
            ' KeyCodAnag carries the marker but is not one of the four constraint columns, so two
            ' rows may share a value here.
            Me.dcKeyCodAnag.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcKeyCodAnag)

            Me.dcCompilata = New DataColumn("Compilata", GetType(String), Nothing, MappingType.Element)
            Me.dcCompilata.MaxLength = 1
            Me.Columns.Add(Me.dcCompilata)

            Me.dcCompilata_IRAP = New DataColumn("Compilata_IRAP", GetType(String), Nothing, MappingType.Element)
            Me.dcCompilata_IRAP.MaxLength = 1
            Me.Columns.Add(Me.dcCompilata_IRAP)

            Me.dcChiusa = New DataColumn("Chiusa", GetType(String), Nothing, MappingType.Element)
            Me.dcChiusa.MaxLength = 1
            Me.Columns.Add(Me.dcChiusa)

            Me.dcStampata = New DataColumn("Stampata", GetType(String), Nothing, MappingType.Element)
            Me.dcStampata.MaxLength = 1
            Me.Columns.Add(Me.dcStampata)

            Me.dcStampata_IRAP = New DataColumn("Stampata_IRAP", GetType(String), Nothing, MappingType.Element)
            Me.dcStampata_IRAP.MaxLength = 1
            Me.Columns.Add(Me.dcStampata_IRAP)

            Me.dcScaricata = New DataColumn("Scaricata", GetType(String), Nothing, MappingType.Element)
            Me.dcScaricata.MaxLength = 1
            Me.Columns.Add(Me.dcScaricata)

            Me.dcScaricata_IRAP = New DataColumn("Scaricata_IRAP", GetType(String), Nothing, MappingType.Element)
            Me.dcScaricata_IRAP.MaxLength = 1
            Me.Columns.Add(Me.dcScaricata_IRAP)

            Me.dcInviata = New DataColumn("Inviata", GetType(String), Nothing, MappingType.Element)
            Me.dcInviata.MaxLength = 1
            Me.Columns.Add(Me.dcInviata)

            Me.dcInviata_IRAP = New DataColumn("Inviata_IRAP", GetType(String), Nothing, MappingType.Element)
            Me.dcInviata_IRAP.MaxLength = 1
            Me.Columns.Add(Me.dcInviata_IRAP)

            Me.dcAccolta = New DataColumn("Accolta", GetType(String), Nothing, MappingType.Element)
            Me.dcAccolta.MaxLength = 1
            Me.Columns.Add(Me.dcAccolta)

            Me.dcAccolta_IRAP = New DataColumn("Accolta_IRAP", GetType(String), Nothing, MappingType.Element)
            Me.dcAccolta_IRAP.MaxLength = 1
            Me.Columns.Add(Me.dcAccolta_IRAP)

            Me.dcScartata = New DataColumn("Scartata", GetType(String), Nothing, MappingType.Element)
            Me.dcScartata.MaxLength = 1
            ' Scartata is both marked and one of the four constraint columns, so it must be
            ' non-null in every added row.
            Me.dcScartata.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcScartata)

            Me.dcScartata_IRAP = New DataColumn("Scartata_IRAP", GetType(String), Nothing, MappingType.Element)
            Me.dcScartata_IRAP.MaxLength = 1
            Me.dcScartata_IRAP.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcScartata_IRAP)

            ' Int16 columns take no MaxLength; values must lie between -32768 and 32767.
            Me.dcTipoDich = New DataColumn("TipoDich", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(Me.dcTipoDich)

            Me.dcTipoDich_IRAP = New DataColumn("TipoDich_IRAP", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(Me.dcTipoDich_IRAP)

            Me.dcControllata = New DataColumn("Controllata", GetType(String), Nothing, MappingType.Element)
            Me.dcControllata.MaxLength = 1
            Me.Columns.Add(Me.dcControllata)

            Me.dcControllata_IRAP = New DataColumn("Controllata_IRAP", GetType(String), Nothing, MappingType.Element)
            Me.dcControllata_IRAP.MaxLength = 1
            Me.Columns.Add(Me.dcControllata_IRAP)

            Me.dcStatoMessaggiRedd = New DataColumn("StatoMessaggiRedd", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(Me.dcStatoMessaggiRedd)

            Me.dcStatoMessaggiIrap = New DataColumn("StatoMessaggiIrap", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(Me.dcStatoMessaggiIrap)

            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, MappingType.Element)
            ' Sys_Identity cannot be null, and because of AutoIncrement each row made by NewRow in
            ' this table gets the next number: 1, 2, 3 and so on.
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(Me.dcSys_Identity)

            ' Sys_ProcessId and Sys_UserNumber are declared nullable here, but joining the primary
            ' key below makes them non-nullable.
            Me.dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(System.Int32), Nothing, MappingType.Element)
            Me.Columns.Add(Me.dcSys_ProcessId)

            Me.dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(System.Int32), Nothing, MappingType.Element)
            Me.Columns.Add(Me.dcSys_UserNumber)

            ' With isPrimaryKey True, the constraint becomes the table's PrimaryKey and its four
            ' columns stop accepting nulls. Example: a row with KeyDic "A1", Scartata "S",
            ' Sys_ProcessId 7 and Sys_UserNumber 3 is accepted, but a second row with those same
            ' four values is rejected, while one that differs only in Sys_UserNumber 4 is
            ' accepted.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_176", New DataColumn() {Me.dcKeyDic, Me.dcScartata, Me.dcSys_ProcessId, Me.dcSys_UserNumber}, True))

        End Sub

        ''' <summary>
        ''' Each ...Column property returns its cached field without a lookup, so it returns Nothing
        ''' until InitClass or InitVars has run on this table.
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

        ''' <summary>
        ''' The returned column carries the AutoIncrement settings from InitClass only on tables
        ''' built by the parameterless constructor; a deserialized table has whatever the schema
        ''' supplied.
        ''' </summary>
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
        ''' Valid indexes run from 0 to Count - 1; the cast succeeds because NewRowFromBuilder makes
        ''' every row in this table a _750_176Row.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_176Row

            Get

                Return CType(Me.Rows(index), _750_176Row)

            End Get

        End Property

        Public ReadOnly Property Count() As Integer

            Get
                ' Counts every row in the collection, including rows marked Deleted but not yet
                ' accepted.
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The table fields of the copy are rebound by name, so bridator ...Column properties return the
        ''' copy's own columns and not unbound ones.
        ''' </summary>
        Public Overrides Function Clone() As DataTable

            ' The base Clone copies the columns and the constraint but no rows; the cast holds
            ' because the copy has the same runtime type.
            Dim cln As _750_176DataTable = CType(MyBase.Clone, _750_176DataTable)

            cln.InitVars()

            Return cln

        End Function

        Public Function New_750_176Row() As _750_176Row

            ' The row is detached: it takes this table's defaults and the next Sys_Identity value,
            ' but it is not in Rows until Add_750_176Row is called.
            Return CType(Me.NewRow, _750_176Row)

        End Function

        Public Sub Remove_750_176Row(ByVal row As _750_176Row)

            ' Rows.Remove takes the row out of the collection at once rather than marking it
            ' Deleted, so no deletion remains for later change tracking.
            Me.Rows.Remove(row)

        End Sub

        Public Sub Add_750_176Row(ByVal row As _750_176Row)

            ' Adding checks the key: a null key column raises NoNullAllowedException, and a
            ' repeated four-value key raises ConstraintException while constraints are enforced.
            Me.Rows.Add(row)

        End Sub

        ''' <summary>
        ''' Enumerates the raw rows as Object, so For Each callers cast each item to _750_176Row;
        ''' Deleted rows are included.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator

            Return Me.Rows.GetEnumerator

        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow

            ' ADO.NET calls this for every row it creates in this table, including NewRow, Merge
            ' and data loading, which is why every row is typed.
            Return New _750_176Row(builder)

        End Function

        Protected Overrides Function GetRowType() As System.Type

            ' Tells the framework which element type to use when it builds arrays of this table's
            ' rows.
            Return GetType(_750_176Row)

        End Function

        ''' <summary>
        ''' Argument order must match the constraint's column order: KeyDic, Scartata,
        ''' Sys_ProcessId, Sys_UserNumber. FindByKey("A1", "S", 7, 3) returns the matching row, or
        ''' Nothing when no row has those four values.
        ''' </summary>
        Public Overloads Function FindByKey(ByVal KeyDic As String, ByVal Scartata As String, ByVal Sys_ProcessId As Integer, ByVal Sys_UserNumber As Integer) As _750_176Row

            Return CType(Me.Rows.Find(New Object() {KeyDic, Scartata, Sys_ProcessId, Sys_UserNumber}), _750_176Row)
        End Function

    End Class


    ''' <summary>
    ''' Typed row for the table: each property reads or writes one column through the owning table's
    ''' column properties and the base-class field helpers, and passes the column name along with
    ''' the value.
    ''' </summary>
    <DebuggerStepThrough()> _
    Public Class _750_176Row
        Inherits DataRowBase

        ''' <summary>
        ''' Owning table, fixed when the row is built, so the properties of rows in a cloned table
        ''' use the clone's own column fields.
        ''' </summary>
        Private dt750_176 As _750_176DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)

            MyBase.New(rb)

            ' The owning table is cached when the row is built. Bridator column fields must already be
            ' bound, or every property below fails.
            Me.dt750_176 = CType(MyBase.Table, _750_176DataTable)

        End Sub


        Public Property FLAG() As String
            Get
                ' The getter hands the current cell value and the column name to GetFieldString;
                ' the setter hands the current value, the new value and the name to SetField.
                ' Every other property follows this pattern.
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.FLAGColumn), Me.dt750_176.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.FLAGColumn), value, Me.dt750_176.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.DatVarColumn), Me.dt750_176.DatVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.DatVarColumn), value, Me.dt750_176.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.OraVarColumn), Me.dt750_176.OraVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.OraVarColumn), value, Me.dt750_176.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.FlagEditColumn), Me.dt750_176.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.FlagEditColumn), value, Me.dt750_176.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property KeyDic() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.KeyDicColumn), Me.dt750_176.KeyDicColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' Changing a key column on a row already in the table re-checks the key, so a
                ' value that duplicates another row's four key values is rejected.
                MyBase.SetField(MyBase.Item(Me.dt750_176.KeyDicColumn), value, Me.dt750_176.KeyDicColumn.ColumnName)
            End Set
        End Property

        Public Property KeyRagSoc() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.KeyRagSocColumn), Me.dt750_176.KeyRagSocColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.KeyRagSocColumn), value, Me.dt750_176.KeyRagSocColumn.ColumnName)
            End Set
        End Property

        Public Property KeyCodFis() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.KeyCodFisColumn), Me.dt750_176.KeyCodFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.KeyCodFisColumn), value, Me.dt750_176.KeyCodFisColumn.ColumnName)
            End Set
        End Property

        Public Property KeyCodAnag() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.KeyCodAnagColumn), Me.dt750_176.KeyCodAnagColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The type and length rules for this value come from the column definition; for
                ' example, a 13-character value exceeds the 12-character MaxLength.
                MyBase.SetField(MyBase.Item(Me.dt750_176.KeyCodAnagColumn), value, Me.dt750_176.KeyCodAnagColumn.ColumnName)
            End Set
        End Property

        Public Property Compilata() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.CompilataColumn), Me.dt750_176.CompilataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.CompilataColumn), value, Me.dt750_176.CompilataColumn.ColumnName)
            End Set
        End Property

        Public Property Compilata_IRAP() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.Compilata_IRAPColumn), Me.dt750_176.Compilata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.Compilata_IRAPColumn), value, Me.dt750_176.Compilata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Chiusa() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.ChiusaColumn), Me.dt750_176.ChiusaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.ChiusaColumn), value, Me.dt750_176.ChiusaColumn.ColumnName)
            End Set
        End Property

        Public Property Stampata() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.StampataColumn), Me.dt750_176.StampataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.StampataColumn), value, Me.dt750_176.StampataColumn.ColumnName)
            End Set
        End Property

        Public Property Stampata_IRAP() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.Stampata_IRAPColumn), Me.dt750_176.Stampata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.Stampata_IRAPColumn), value, Me.dt750_176.Stampata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Scaricata() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.ScaricataColumn), Me.dt750_176.ScaricataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.ScaricataColumn), value, Me.dt750_176.ScaricataColumn.ColumnName)
            End Set
        End Property

        Public Property Scaricata_IRAP() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.Scaricata_IRAPColumn), Me.dt750_176.Scaricata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.Scaricata_IRAPColumn), value, Me.dt750_176.Scaricata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Inviata() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.InviataColumn), Me.dt750_176.InviataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.InviataColumn), value, Me.dt750_176.InviataColumn.ColumnName)
            End Set
        End Property

        Public Property Inviata_IRAP() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.Inviata_IRAPColumn), Me.dt750_176.Inviata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.Inviata_IRAPColumn), value, Me.dt750_176.Inviata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Accolta() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.AccoltaColumn), Me.dt750_176.AccoltaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.AccoltaColumn), value, Me.dt750_176.AccoltaColumn.ColumnName)
            End Set
        End Property

        Public Property Accolta_IRAP() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.Accolta_IRAPColumn), Me.dt750_176.Accolta_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.Accolta_IRAPColumn), value, Me.dt750_176.Accolta_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Scartata() As String
            Get
                ' Scartata is a key column: it cannot be set to null on a row that is in the
                ' table, and FindByKey takes it as its second argument.
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.ScartataColumn), Me.dt750_176.ScartataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.ScartataColumn), value, Me.dt750_176.ScartataColumn.ColumnName)
            End Set
        End Property

        Public Property Scartata_IRAP() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.Scartata_IRAPColumn), Me.dt750_176.Scartata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.Scartata_IRAPColumn), value, Me.dt750_176.Scartata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property TipoDich() As Int16
            Get
                ' Int16 columns go through GetFieldShort instead of GetFieldString; the other
                ' Int16 properties follow the same pattern.
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_176.TipoDichColumn), Me.dt750_176.TipoDichColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                MyBase.SetField(MyBase.Item(Me.dt750_176.TipoDichColumn), value, Me.dt750_176.TipoDichColumn.ColumnName)
            End Set
        End Property

        Public Property TipoDich_IRAP() As Int16
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_176.TipoDich_IRAPColumn), Me.dt750_176.TipoDich_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                MyBase.SetField(MyBase.Item(Me.dt750_176.TipoDich_IRAPColumn), value, Me.dt750_176.TipoDich_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property Controllata() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.ControllataColumn), Me.dt750_176.ControllataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.ControllataColumn), value, Me.dt750_176.ControllataColumn.ColumnName)
            End Set
        End Property

        Public Property Controllata_IRAP() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_176.Controllata_IRAPColumn), Me.dt750_176.Controllata_IRAPColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_176.Controllata_IRAPColumn), value, Me.dt750_176.Controllata_IRAPColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiRedd() As Int16
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_176.StatoMessaggiReddColumn), Me.dt750_176.StatoMessaggiReddColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                MyBase.SetField(MyBase.Item(Me.dt750_176.StatoMessaggiReddColumn), value, Me.dt750_176.StatoMessaggiReddColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiIrap() As Int16
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_176.StatoMessaggiIrapColumn), Me.dt750_176.StatoMessaggiIrapColumn.ColumnName)
            End Get
            Set(ByVal value As Int16)
                MyBase.SetField(MyBase.Item(Me.dt750_176.StatoMessaggiIrapColumn), value, Me.dt750_176.StatoMessaggiIrapColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_Identity() As Int32
            Get
                ' Int32 columns go through GetFieldInt. The value is normally assigned by
                ' AutoIncrement at NewRow, but the setter allows it to be overwritten.
                Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_176.Sys_IdentityColumn), Me.dt750_176.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Int32)
                MyBase.SetField(MyBase.Item(Me.dt750_176.Sys_IdentityColumn), value, Me.dt750_176.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_ProcessId() As Int32
            Get
                ' Sys_ProcessId is the third argument of FindByKey, so it must be set before the
                ' row is added.
                Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_176.Sys_ProcessIdColumn), Me.dt750_176.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set(ByVal value As Int32)
                MyBase.SetField(MyBase.Item(Me.dt750_176.Sys_ProcessIdColumn), value, Me.dt750_176.Sys_ProcessIdColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_UserNumber() As Int32
            Get
                ' Sys_UserNumber is the last key column and the fourth argument of FindByKey; rows
                ' that differ only here are distinct keys.
                Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_176.Sys_UserNumberColumn), Me.dt750_176.Sys_UserNumberColumn.ColumnName)
            End Get
            Set(ByVal value As Int32)
                MyBase.SetField(MyBase.Item(Me.dt750_176.Sys_UserNumberColumn), value, Me.dt750_176.Sys_UserNumberColumn.ColumnName)
            End Set
        End Property


    End Class

End Class
