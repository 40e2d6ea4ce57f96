' Defines a typed ADO.NET DataSet with one table, 750_185, a typed row class, and one accessor per
' column. The parameterless constructor builds the table through InitClass, which adds 279 columns
' and a five-column primary-key constraint; the deserialization constructor instead merges in a
' stored XML schema and then loads the stored rows. The DataSet keeps its table in a field, the
' table keeps each column in a field, and each row keeps its table, so InitVars must run again
' whenever the table object is replaced, as both Clone overrides do. Row properties hand the cell
' value and the column name to DataRowBase helpers.
Option Explicit On
Option Strict Off

Imports Bridator.Framework.Base.Serv_DefBase

Imports System.ComponentModel
Imports System.Xml.Serialization

<System.Serializable(), DebuggerStepThrough()>
Partial Public Class ds750_185
	Inherits DataSetBase

	''' <summary>
	''' Typed reference to the single table, returned by the _750_185 property and reset by
	''' InitVars. InitClass sets it on a new instance. InitVars resets it after deserialization and
	''' after Clone, because on those paths the table in Tables is created by other code. When a
	''' deserialized schema holds no table named 750_185, the field stays Nothing and so does the
	''' property, so code that reaches the table through it cannot assume the table exists on that
	''' path.
	''' </summary>
	Private dt750_185 As _750_185DataTable

	''' <summary>
	''' Normal construction path. The base constructor runs first, then InitClass adds the table
	''' with its columns and unique key, so a new instance has the table in place before any caller
	''' sees it. Neither the _750_185 property nor GetTabellaByType creates a table on demand; both
	''' only read what this constructor or the deserialization constructor put into Tables.
	''' </summary>
	Public Sub New()
		MyBase.New()
		' InitClass runs after the base constructor so that the table it adds goes into the Tables
		' collection the base DataSet has already set up. It also sets the DataSet name and turns
		' constraint checking on.
		InitClass()
	End Sub

	''' <summary>
	''' Deserialization constructor, called by the .NET formatter with the SerializationInfo written
	''' when a ds750_185 was serialized. It restores structure before data: first the table and its
	''' columns from the XmlSchema entry, or the defaults when that entry is Nothing, then the rows
	''' through GetSerializationData at the end. No constructor call is written first, so VB inserts
	''' a call to the parameterless base constructor, and the table does not exist yet when this
	''' body starts.
	''' </summary>
	Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)

		' Reads the schema text stored under the key XmlSchema. SerializationInfo.GetValue throws
		' SerializationException when the key is absent, so the Else branch below runs only when
		' the entry exists and holds Nothing. A stream written without the entry fails here
		' instead of falling back to InitClass.
		Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))

		' There are two ways to build the structure. With a schema, the typed table and its
		' columns come from the stored text, so a table saved with extra or changed columns comes
		' back as it was saved. Without one, InitClass builds the default columns. Both branches
		' then reach GetSerializationData, so rows load the same way whichever branch ran.
		If Not (strSchema Is Nothing) Then

			' Scratch DataSet used only to parse the schema. Its tables supply the names, columns
			' and settings that the steps below copy into Me. It holds no rows, and nothing refers
			' to it once the constructor ends.
			Dim ds As DataSet = New DataSet()

			' Parses the schema string into the scratch DataSet's tables and columns. The reader
			' wraps only the stored string, so nothing outside the SerializationInfo is read. Text
			' that is not a valid XML schema makes ReadXmlSchema throw, and the whole
			' deserialization fails with it.
			ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))

			' Creates the typed table from the parsed one but takes only its name, and adds it
			' while it still has no columns. The lookup uses the literal 750_185, the same string
			' the Friend constructor passes and InitVars searches for. If the parsed schema names
			' the table differently, no typed table is added here, Merge then adds the parsed
			' table as a plain DataTable, and InitVars later finds nothing under 750_185.
			If Not (ds.Tables("750_185") Is Nothing) Then Me.Tables.Add(New _750_185DataTable(ds.Tables("750_185")))

			' The name and the constraint setting come from the parsed schema, not from the
			' InitClass defaults. A DataSet serialized with EnforceConstraints False therefore
			' comes back with it False, and it will not reject duplicate keys until checking is
			' turned on again.
			DataSetName = ds.DataSetName
			EnforceConstraints = ds.EnforceConstraints
			' Merge copies the parsed schema into Me. With MissingSchemaAction.Add it may add
			' whatever Me lacks: the columns of the empty typed table, matched by table name, and
			' any other table in the schema, which arrives as a plain DataTable. On this path this
			' is the step that gives the typed table its columns. The scratch DataSet has no rows,
			' so only schema moves, and the preserveChanges argument of False has nothing to act
			' on.
			Me.Merge(ds, False, MissingSchemaAction.Add)
			' Binds the field to the typed table now in Tables and calls that table's InitVars. It
			' has to come after Merge, because before Merge the typed table has a name but no
			' columns.
			InitVars()

		Else

			' No schema was stored, so the default table is built exactly as the parameterless
			' constructor builds it. The rows loaded next then find the 279 columns and the key
			' constraint that InitClass creates.
			InitClass()

		End If

		' Loads the serialized rows into the tables built above. It is the last step because both
		' branches must first create the columns the row values belong to, and the field setup
		' from InitVars or InitClass is already done when the rows arrive.
		MyBase.GetSerializationData(info, context)

	End Sub

	''' <summary>
	''' Rebinds the field to the table named 750_185 and passes the call on to that table. It is
	''' needed wherever Tables was filled without InitClass: after deserialization, after Clone, and
	''' in any code in this assembly that replaces or merges the table. That last use is why it is
	''' Friend rather than Private.
	''' </summary>
	Friend Sub InitVars()
		' Looking up a missing name in Tables returns Nothing, and CType of Nothing is Nothing, so
		' an absent table leaves the field Nothing without an error. A table under that name that
		' is not a _750_185DataTable, such as a plain DataTable added by Merge, makes CType throw
		' InvalidCastException instead.
		dt750_185 = CType(Tables("750_185"), _750_185DataTable)
		' The table's own InitVars is called only when the table exists. A DataSet without it
		' keeps a Nothing field, and the _750_185 property then returns Nothing rather than this
		' line throwing.
		If Not (dt750_185 Is Nothing) Then dt750_185.InitVars()
	End Sub

	''' <summary>
	''' Builds the default schema: it names the DataSet, turns constraint checking on, and adds a
	''' new typed table whose Friend constructor creates every column and the unique key. It is
	''' reached from the public constructor and from the deserialization constructor when no schema
	''' was stored.
	''' </summary>
	Private Sub InitClass()

		' ds750_185 is only the default name. The deserialization path takes the name from the
		' schema instead, so a DataSet saved under another name keeps that name.
		DataSetName = "ds750_185"
		' With EnforceConstraints True, adding or changing a row so that its five key values equal
		' another row's throws ConstraintException at once. With it False the duplicate is
		' accepted, and the exception comes only when checking is turned back on.
		EnforceConstraints = True

		' The field is set before the table is added, so the field and Tables hold the same object
		' from the start and this path needs no InitVars call.
		dt750_185 = New _750_185DataTable()
		Tables.Add(dt750_185)


	End Sub

	''' <summary>
	''' Returning False keeps the designer's code serializer from writing the Tables collection into
	''' generated code. InitClass recreates the table on every construction, so the table never
	''' needs to be persisted that way.
	''' </summary>
	Protected Overrides Function ShouldSerializeTables() As Boolean
		Return False
	End Function

	''' <summary>
	''' Same for Relations: InitClass defines none, so there is nothing to persist and the designer
	''' skips the property.
	''' </summary>
	Protected Overrides Function ShouldSerializeRelations() As Boolean
		Return False
	End Function

	''' <summary>
	''' Returns the first table whose runtime type equals objtype, cast to DataTableBase, or
	''' Nothing. The test is exact type equality, so neither a class derived from the table type nor
	''' a base type such as DataTableBase matches. For example,
	''' GetTabellaByType(GetType(_750_185DataTable)) returns the typed table, while
	''' GetTabellaByType(GetType(DataTableBase)) returns Nothing. Passing Nothing compares each type
	''' with Nothing, which is False, so that also returns Nothing.
	''' </summary>
	Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase

		Dim tb As DataTable

		' Tables are scanned in collection order and the loop stops at the first match. If two
		' tables of the same type were ever present, only the earlier one would be returned.
		For Each tb In Tables
			' The cast succeeds for _750_185DataTable, the only table class this DataSet creates
			' and a DataTableBase. A match on a table type that does not derive from
			' DataTableBase, for example GetType(DataTable) matching a plain table added by Merge,
			' makes CType throw InvalidCastException instead of returning Nothing.
			If tb.GetType.Equals(objtype) Then Return CType(tb, DataTableBase)
		Next

		' Reached when Tables is empty or when no table has exactly the requested type, so callers
		' must check the result for Nothing before using it.
		Return Nothing

	End Function

	''' <summary>
	''' Reads the field, not Tables, so it returns whatever InitClass or InitVars last assigned. If
	''' other code swaps the table in Tables without calling InitVars, this property keeps returning
	''' the old table.
	''' </summary>
	Public ReadOnly Property _750_185() As _750_185DataTable
		Get
			Return dt750_185
		End Get
	End Property

	''' <summary>
	''' Makes a schema-only copy. DataSet.Clone creates a new empty instance of the same runtime
	''' type and copies its tables, columns, relations and constraints, but no rows. The result is
	''' declared As DataSet, so it is cast back to ds750_185 before its field can be rebound.
	''' </summary>
	Public Overrides Function Clone() As DataSet

		Dim cln As ds750_185 = CType(MyBase.Clone(), ds750_185)
		' The copy's field must refer to the table inside the copy, not to the source's table, so
		' InitVars looks the table up by name in the copy's own Tables. Without this step, the
		' _750_185 property of the copy would not reliably return the copy's table.
		cln.InitVars()
		Return cln

	End Function

	<DebuggerStepThrough()>
	Partial Public Class _750_185DataTable
		Inherits DataTableBase
		Implements System.Collections.IEnumerable

		''' <summary>
		''' Column fields, one for each column InitClass adds, each named dc followed by the column
		''' name. Each ...Column property returns its field unchanged, and every row accessor
		''' reaches its cell through that property, so a field that is still Nothing makes the
		''' matching row property throw instead of returning a value.
		''' </summary>
		Private dcFLAG As DataColumn
		''' <summary>
		''' ChiavePadre, ChiaveCustom and ChiaveMov carry the PK extended property. Together with
		''' Sys_ProcessId and Sys_UserNumber they make up the five-column key that the unique
		''' constraint enforces and FindByKey searches.
		''' </summary>
		Private dcChiavePadre As DataColumn
		Private dcChiaveCustom As DataColumn
		Private dcChiaveMov As DataColumn
		''' <summary>
		''' The person and address fields from CodFis to ProRes are all text columns, each with its
		''' own length limit. None of them is part of the key, so several rows can hold the same
		''' values in them.
		''' </summary>
		Private dcCodFis As DataColumn
		Private dcCognNom As DataColumn
		Private dcQualifica As DataColumn
		Private dcDatNas As DataColumn
		Private dcSesso As DataColumn
		Private dcComNas As DataColumn
		Private dcProNas As DataColumn
		Private dcIndRes As DataColumn
		Private dcCapRes As DataColumn
		Private dcComRes As DataColumn
		Private dcProRes As DataColumn
		Private dcPart As DataColumn
		''' <summary>
		''' Nineteen numbered groups follow, 001 to 019, each made of four fields in the same order:
		''' CodCred, AnnoRif, ImpDistr and Quota. The groups are independent columns; nothing in
		''' this class links one group to the next or requires them to be filled in order.
		''' </summary>
		Private dcCodCred_001 As DataColumn
		Private dcAnnoRif_001 As DataColumn
		Private dcImpDistr_001 As DataColumn
		Private dcQuota_001 As DataColumn
		Private dcCodCred_002 As DataColumn
		Private dcAnnoRif_002 As DataColumn
		Private dcImpDistr_002 As DataColumn
		Private dcQuota_002 As DataColumn
		Private dcCodCred_003 As DataColumn
		Private dcAnnoRif_003 As DataColumn
		Private dcImpDistr_003 As DataColumn
		Private dcQuota_003 As DataColumn
		Private dcCodCred_004 As DataColumn
		Private dcAnnoRif_004 As DataColumn
		Private dcImpDistr_004 As DataColumn
		Private dcQuota_004 As DataColumn
		Private dcCodCred_005 As DataColumn
		Private dcAnnoRif_005 As DataColumn
		Private dcImpDistr_005 As DataColumn
		Private dcQuota_005 As DataColumn
		Private dcCodCred_006 As DataColumn
		Private dcAnnoRif_006 As DataColumn
		Private dcImpDistr_006 As DataColumn
		Private dcQuota_006 As DataColumn
		Private dcCodCred_007 As DataColumn
		Private dcAnnoRif_007 As DataColumn
		Private dcImpDistr_007 As DataColumn
		Private dcQuota_007 As DataColumn
		Private dcCodCred_008 As DataColumn
		Private dcAnnoRif_008 As DataColumn
		Private dcImpDistr_008 As DataColumn
		Private dcQuota_008 As DataColumn
		Private dcCodCred_009 As DataColumn
		Private dcAnnoRif_009 As DataColumn
		Private dcImpDistr_009 As DataColumn
		Private dcQuota_009 As DataColumn
		Private dcCodCred_010 As DataColumn
		Private dcAnnoRif_010 As DataColumn
		Private dcImpDistr_010 As DataColumn
		Private dcQuota_010 As DataColumn
		Private dcCodCred_011 As DataColumn
		Private dcAnnoRif_011 As DataColumn
		Private dcImpDistr_011 As DataColumn
		Private dcQuota_011 As DataColumn
		Private dcCodCred_012 As DataColumn
		Private dcAnnoRif_012 As DataColumn
		Private dcImpDistr_012 As DataColumn
		Private dcQuota_012 As DataColumn
		Private dcCodCred_013 As DataColumn
		Private dcAnnoRif_013 As DataColumn
		Private dcImpDistr_013 As DataColumn
		Private dcQuota_013 As DataColumn
		Private dcCodCred_014 As DataColumn
		Private dcAnnoRif_014 As DataColumn
		Private dcImpDistr_014 As DataColumn
		Private dcQuota_014 As DataColumn
		Private dcCodCred_015 As DataColumn
		Private dcAnnoRif_015 As DataColumn
		Private dcImpDistr_015 As DataColumn
		Private dcQuota_015 As DataColumn
		Private dcCodCred_016 As DataColumn
		Private dcAnnoRif_016 As DataColumn
		Private dcImpDistr_016 As DataColumn
		Private dcQuota_016 As DataColumn
		Private dcCodCred_017 As DataColumn
		Private dcAnnoRif_017 As DataColumn
		Private dcImpDistr_017 As DataColumn
		Private dcQuota_017 As DataColumn
		Private dcCodCred_018 As DataColumn
		Private dcAnnoRif_018 As DataColumn
		Private dcImpDistr_018 As DataColumn
		Private dcQuota_018 As DataColumn
		Private dcCodCred_019 As DataColumn
		Private dcAnnoRif_019 As DataColumn
		Private dcImpDistr_019 As DataColumn
		Private dcQuota_019 As DataColumn
		''' <summary>
		''' Start of the 76 Imp fields, ending at dcImpN17c28. Their order is not numeric: N19c2
		''' sits among the N16 fields, c29 to c36 come before c20 and c21, and c15 follows
		''' VerdeCond. InitClass adds the columns in this same order, and the Quota fields below
		''' repeat it.
		''' </summary>
		Private dcImpN16Somme As DataColumn
		Private dcImpN16Contr As DataColumn
		Private dcImpN16Inden As DataColumn
		Private dcImpN16Enasarco As DataColumn
		Private dcImpN19c2 As DataColumn
		Private dcImpN16c1 As DataColumn
		Private dcImpN17MutuiAgr As DataColumn
		Private dcImpN17MutuiImm As DataColumn
		Private dcImpN17MutuiMan As DataColumn
		Private dcImpN17ErogCalamStr As DataColumn
		Private dcImpN17Spese As DataColumn
		Private dcImpN17ErogStudio As DataColumn
		Private dcImpN17ErogSpett As DataColumn
		Private dcImpN17ErogMusic As DataColumn
		Private dcImpN17ErogSocc As DataColumn
		Private dcImpN17ErogVenezia As DataColumn
		Private dcImpN17AltriOneri As DataColumn
		Private dcImpN17c10 As DataColumn
		Private dcImpN17c11Tipo1 As DataColumn
		Private dcImpN17c11Tipo2 As DataColumn
		Private dcImpN17c11Tipo3 As DataColumn
		Private dcImpN17c12Tipo1 As DataColumn
		Private dcImpN17c12Tipo2 As DataColumn
		Private dcImpN17c12Tipo3 As DataColumn
		Private dcImpN17c13Tipo1 As DataColumn
		Private dcImpN17c13Tipo2 As DataColumn
		Private dcImpN17c13Tipo3 As DataColumn
		Private dcImpN17c14Tipo1 As DataColumn
		Private dcImpN17c14Tipo2 As DataColumn
		Private dcImpN17c14Tipo3 As DataColumn
		Private dcImpN17c16Tipo1 As DataColumn
		Private dcImpN17c16Tipo2 As DataColumn
		Private dcImpN17c16Tipo3 As DataColumn
		Private dcImpN17c17Tipo1 As DataColumn
		Private dcImpN17c17Tipo2 As DataColumn
		Private dcImpN17c17Tipo3 As DataColumn
		Private dcImpN17c24Tipo1 As DataColumn
		Private dcImpN17c24Tipo2 As DataColumn
		Private dcImpN17c24Tipo3 As DataColumn
		Private dcImpN20c2 As DataColumn
		Private dcImpN17c2 As DataColumn
		Private dcImpN17c3 As DataColumn
		Private dcImpN17c25 As DataColumn
		Private dcImpN17c26 As DataColumn
		Private dcImpN17c22 As DataColumn
		Private dcImpN17c23 As DataColumn
		Private dcImpN17c4 As DataColumn
		Private dcImpN17c5 As DataColumn
		Private dcImpN17c6 As DataColumn
		Private dcImpN17c7 As DataColumn
		Private dcImpN17c8 As DataColumn
		Private dcImpN17Verde As DataColumn
		Private dcImpN17VerdeCond As DataColumn
		Private dcImpN17c15Tipo1 As DataColumn
		Private dcImpN17c15Tipo2 As DataColumn
		Private dcImpN17c15Tipo3 As DataColumn
		Private dcImpN17c18Tipo1 As DataColumn
		Private dcImpN17c18Tipo2 As DataColumn
		Private dcImpN17c18Tipo3 As DataColumn
		Private dcImpN17c19Tipo1 As DataColumn
		Private dcImpN17c19Tipo2 As DataColumn
		Private dcImpN17c19Tipo3 As DataColumn
		Private dcImpN17c29 As DataColumn
		Private dcImpN17c30 As DataColumn
		Private dcImpN17c31 As DataColumn
		Private dcImpN17c32 As DataColumn
		Private dcImpN17c33 As DataColumn
		Private dcImpN17c34 As DataColumn
		Private dcImpN17c35 As DataColumn
		Private dcImpN17c36 As DataColumn
		Private dcImpN17c20 As DataColumn
		Private dcImpN17c21 As DataColumn
		Private dcImpN17ErogONLUS As DataColumn
		Private dcImpN17ErogOV As DataColumn
		Private dcImpN17ErogCalam As DataColumn
		Private dcImpN17c28 As DataColumn
		''' <summary>
		''' Start of the 76 Quota fields, QuotaN16Somme to QuotaN17c28, declared in exactly the
		''' order of the Imp fields above, so the nth Quota field partners the nth Imp field.
		''' </summary>
		Private dcQuotaN16Somme As DataColumn
		Private dcQuotaN16Contr As DataColumn
		Private dcQuotaN16Inden As DataColumn
		Private dcQuotaN16Enasarco As DataColumn
		Private dcQuotaN19c2 As DataColumn
		Private dcQuotaN16c1 As DataColumn
		Private dcQuotaN17MutuiAgr As DataColumn
		Private dcQuotaN17MutuiImm As DataColumn
		Private dcQuotaN17MutuiMan As DataColumn
		Private dcQuotaN17ErogCalamStr As DataColumn
		Private dcQuotaN17Spese As DataColumn
		Private dcQuotaN17ErogStudio As DataColumn
		Private dcQuotaN17ErogSpett As DataColumn
		Private dcQuotaN17ErogMusic As DataColumn
		Private dcQuotaN17ErogSocc As DataColumn
		Private dcQuotaN17ErogVenezia As DataColumn
		Private dcQuotaN17AltriOneri As DataColumn
		Private dcQuotaN17c10 As DataColumn
		Private dcQuotaN17c11Tipo1 As DataColumn
		Private dcQuotaN17c11Tipo2 As DataColumn
		Private dcQuotaN17c11Tipo3 As DataColumn
		Private dcQuotaN17c12Tipo1 As DataColumn
		Private dcQuotaN17c12Tipo2 As DataColumn
		Private dcQuotaN17c12Tipo3 As DataColumn
		Private dcQuotaN17c13Tipo1 As DataColumn
		Private dcQuotaN17c13Tipo2 As DataColumn
		Private dcQuotaN17c13Tipo3 As DataColumn
		Private dcQuotaN17c14Tipo1 As DataColumn
		Private dcQuotaN17c14Tipo2 As DataColumn
		Private dcQuotaN17c14Tipo3 As DataColumn
		Private dcQuotaN17c16Tipo1 As DataColumn
		Private dcQuotaN17c16Tipo2 As DataColumn
		Private dcQuotaN17c16Tipo3 As DataColumn
		Private dcQuotaN17c17Tipo1 As DataColumn
		Private dcQuotaN17c17Tipo2 As DataColumn
		Private dcQuotaN17c17Tipo3 As DataColumn
		Private dcQuotaN17c24Tipo1 As DataColumn
		Private dcQuotaN17c24Tipo2 As DataColumn
		Private dcQuotaN17c24Tipo3 As DataColumn
		Private dcQuotaN20c2 As DataColumn
		Private dcQuotaN17c2 As DataColumn
		Private dcQuotaN17c3 As DataColumn
		Private dcQuotaN17c25 As DataColumn
		Private dcQuotaN17c26 As DataColumn
		Private dcQuotaN17c22 As DataColumn
		Private dcQuotaN17c23 As DataColumn
		Private dcQuotaN17c4 As DataColumn
		Private dcQuotaN17c5 As DataColumn
		Private dcQuotaN17c6 As DataColumn
		Private dcQuotaN17c7 As DataColumn
		Private dcQuotaN17c8 As DataColumn
		Private dcQuotaN17Verde As DataColumn
		Private dcQuotaN17VerdeCond As DataColumn
		Private dcQuotaN17c15Tipo1 As DataColumn
		Private dcQuotaN17c15Tipo2 As DataColumn
		Private dcQuotaN17c15Tipo3 As DataColumn
		Private dcQuotaN17c18Tipo1 As DataColumn
		Private dcQuotaN17c18Tipo2 As DataColumn
		Private dcQuotaN17c18Tipo3 As DataColumn
		Private dcQuotaN17c19Tipo1 As DataColumn
		Private dcQuotaN17c19Tipo2 As DataColumn
		Private dcQuotaN17c19Tipo3 As DataColumn
		Private dcQuotaN17c29 As DataColumn
		Private dcQuotaN17c30 As DataColumn
		Private dcQuotaN17c31 As DataColumn
		Private dcQuotaN17c32 As DataColumn
		Private dcQuotaN17c33 As DataColumn
		Private dcQuotaN17c34 As DataColumn
		Private dcQuotaN17c35 As DataColumn
		Private dcQuotaN17c36 As DataColumn
		Private dcQuotaN17c20 As DataColumn
		Private dcQuotaN17c21 As DataColumn
		Private dcQuotaN17ErogONLUS As DataColumn
		Private dcQuotaN17ErogOV As DataColumn
		Private dcQuotaN17ErogCalam As DataColumn
		Private dcQuotaN17c28 As DataColumn
		''' <summary>
		''' Telefono closes the two paired blocks. After it come Imp and Quota pairs declared side
		''' by side, then the NaturaCessione slots, then more pairs, then the system columns.
		''' </summary>
		Private dcTelefono As DataColumn
		''' <summary>
		''' MutuiAgrNew is declared apart from dcImpN17MutuiAgr in the Imp block. It is a different
		''' column with a different Quota partner.
		''' </summary>
		Private dcImpN17MutuiAgrNew As DataColumn
		Private dcQuotaN17MutuiAgrNew As DataColumn
		Private dcImpN17c38 As DataColumn
		Private dcQuotaN17c38 As DataColumn
		Private dcImpN17c37 As DataColumn
		Private dcQuotaN17c37 As DataColumn
		''' <summary>
		''' NaturaCessione 001 to 019 reuse the numbering of the CodCred groups but are separate
		''' columns declared far from them. Nothing in this class ties NaturaCessione_005 to
		''' CodCred_005.
		''' </summary>
		Private dcNaturaCessione_001 As DataColumn
		Private dcNaturaCessione_002 As DataColumn
		Private dcNaturaCessione_003 As DataColumn
		Private dcNaturaCessione_004 As DataColumn
		Private dcNaturaCessione_005 As DataColumn
		Private dcNaturaCessione_006 As DataColumn
		Private dcNaturaCessione_007 As DataColumn
		Private dcNaturaCessione_008 As DataColumn
		Private dcNaturaCessione_009 As DataColumn
		Private dcNaturaCessione_010 As DataColumn
		Private dcNaturaCessione_011 As DataColumn
		Private dcNaturaCessione_012 As DataColumn
		Private dcNaturaCessione_013 As DataColumn
		Private dcNaturaCessione_014 As DataColumn
		Private dcNaturaCessione_015 As DataColumn
		Private dcNaturaCessione_016 As DataColumn
		Private dcNaturaCessione_017 As DataColumn
		Private dcNaturaCessione_018 As DataColumn
		Private dcNaturaCessione_019 As DataColumn
		''' <summary>
		''' The c40 to c42 pairs repeat the side-by-side layout of MutuiAgrNew, c38 and c37, but the
		''' NaturaCessione fields separate the two sets of pairs.
		''' </summary>
		Private dcImpN17c40 As DataColumn
		Private dcQuotaN17c40 As DataColumn
		Private dcImpN17c41 As DataColumn
		Private dcQuotaN17c41 As DataColumn
		Private dcImpN17c42 As DataColumn
		Private dcQuotaN17c42 As DataColumn
		''' <summary>
		''' System columns. Sys_Identity is numbered automatically and is outside the key.
		''' Sys_ProcessId and Sys_UserNumber are plain integers inside it, so two rows with the same
		''' three Chiave values can coexist only when these two columns differ.
		''' </summary>
		Private dcSys_Identity As DataColumn
		Private dcSys_ProcessId As DataColumn
		Private dcSys_UserNumber As DataColumn

		''' <summary>
		''' Constructor used by the DataSet's InitClass. It names the table, builds every column and
		''' the key through InitClass, then sets the DataTableBase properties. Being Friend, it
		''' cannot be called from other assemblies, which obtain the table through the DataSet.
		''' </summary>
		Friend Sub New()

			' The name must stay 750_185. The DataSet's InitVars and its deserialization
			' constructor both look the table up by this exact string, and a different name would
			' leave the DataSet's field Nothing after either of them.
			MyBase.New("750_185")
			' InitClass runs before the DataTableBase properties below are assigned, so building
			' the columns cannot depend on those properties.
			InitClass()

			' Fixed literals for the DataTableBase settings, repeated unchanged in the other
			' constructor. A change here must be made there as well, or a deserialized table will
			' carry different settings from a newly built one.
			NomeDatabase = "BNSTUDIO-2024"
			YearForDbUnico = "2024"
			Schema = ""
			OrdineAggiornamento = 0
			ProgramNs = "obbedor"

		End Sub

		''' <summary>
		''' Takes only the name of the given table and does not call InitClass. Bridator columns arrive
		''' later, through the Merge in the DataSet's serialization constructor.
		''' </summary>
		Friend Sub New(ByVal table As DataTable)

			' This path never runs InitClass. The unique key Uqc750_185 and the MaxLength limits
			' are present only as far as the stored schema supplies them, and the column fields
			' get values only through the table's InitVars, which the DataSet calls after Merge.
			MyBase.New(table.TableName)

			' The same five settings with the same literals as the parameterless constructor, so
			' the two construction paths differ only in how the columns arrive.
			NomeDatabase = "BNSTUDIO-2024"
			YearForDbUnico = "2024"
			Schema = ""
			OrdineAggiornamento = 0
			ProgramNs = "obbedor"

		End Sub

	End Class

End Class

Partial Public Class ds750_185
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_185DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable


        ''' <summary>
        ''' Builds the columns in a fixed order and finishes with the unique key. Column positions
        ''' quoted in these comments count the columns in the order they are added here, with FLAG
        ''' as 0. Every column uses MappingType.Element, so it is written as a child element, not an
        ''' XML attribute, when the DataSet is saved as XML. The Nothing expression argument makes
        ''' each column a stored value rather than a computed one.
        ''' </summary>
        Private Sub InitClass()
            dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' ADO.NET enforces MaxLength on text columns when a cell is assigned: a longer value
            ' throws ArgumentException. The limit here is 1, so FLAG holds at most one character,
            ' while an empty string or DBNull is still accepted.
            dcFLAG.MaxLength = 1
            Columns.Add(dcFLAG)

            ' ChiavePadre, position 1, is the first column of the five-column key and, like
            ' ChiaveMov, is limited to four characters.
            dcChiavePadre = New System.Data.DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The PK entry is metadata only, because ADO.NET itself never reads
            ' ExtendedProperties. Uniqueness and Rows.Find come from the constraint added at the
            ' end of InitClass, which also covers Sys_ProcessId and Sys_UserNumber, two columns
            ' that carry no PK entry.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadre)

            dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' ChiaveCustom has the shortest key limit, three characters. The value 001 fits, while
            ' 0001, which fits ChiavePadre and ChiaveMov, throws when assigned here.
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveCustom)

            ' ChiaveMov is the third key column with a "PK" flag. Bridator four-character limit matches
            ' ChiavePadre.
            dcChiaveMov = New System.Data.DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveMov.MaxLength = 4
            dcChiaveMov.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveMov)

            dcCodFis = New System.Data.DataColumn("CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Sixteen characters: a 16-character value is stored, and a 17-character value throws
            ' ArgumentException when assigned.
            dcCodFis.MaxLength = 16
            Columns.Add(dcCodFis)

            dcCognNom = New System.Data.DataColumn("CognNom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Forty characters, the largest MaxLength in the table; the NaturaCessione slots come
            ' next at 25.
            dcCognNom.MaxLength = 40
            Columns.Add(dcCognNom)

            dcQualifica = New System.Data.DataColumn("Qualifica", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcQualifica.MaxLength = 1
            Columns.Add(dcQualifica)

            dcDatNas = New System.Data.DataColumn("DatNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatNas is text limited to eight characters, not a DateTime column. Any string of up
            ' to eight characters is accepted, and the table does no date parsing or range
            ' checking.
            dcDatNas.MaxLength = 8
            Columns.Add(dcDatNas)

            dcSesso = New System.Data.DataColumn("Sesso", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Sesso, like FLAG and Qualifica, is limited to a single character; a two-character
            ' value throws when assigned.
            dcSesso.MaxLength = 1
            Columns.Add(dcSesso)

            dcComNas = New System.Data.DataColumn("ComNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcComNas.MaxLength = 24
            Columns.Add(dcComNas)

            dcProNas = New System.Data.DataColumn("ProNas", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' ProNas and ProRes both allow exactly two characters, so a value longer than two
            ' characters is rejected by either column.
            dcProNas.MaxLength = 2
            Columns.Add(dcProNas)

            dcIndRes = New System.Data.DataColumn("IndRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcIndRes.MaxLength = 24
            Columns.Add(dcIndRes)

            dcCapRes = New System.Data.DataColumn("CapRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' CapRes is text rather than a number, so leading zeros are kept as typed; its limit
            ' is five characters.
            dcCapRes.MaxLength = 5
            Columns.Add(dcCapRes)

            dcComRes = New System.Data.DataColumn("ComRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' ComRes allows 20 characters while ComNas allows 24, so copying a 22-character ComNas
            ' value into ComRes throws ArgumentException. IndRes, like ComNas, allows 24.
            dcComRes.MaxLength = 20
            Columns.Add(dcComRes)

            dcProRes = New System.Data.DataColumn("ProRes", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcProRes.MaxLength = 2
            Columns.Add(dcProRes)

            ' Part is the only Decimal column. Every other numeric column is Int64 apart from the
            ' three Int32 system columns, and Part, like them, has no MaxLength because that limit
            ' applies only to text.
            dcPart = New System.Data.DataColumn("Part", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcPart)

            ' First of the 19 groups. Each group adds CodCred (2 characters), AnnoRif (4
            ' characters), then ImpDistr and Quota (both Int64), so group k starts at position 16
            ' + 4 × (k − 1): group 1 occupies 16 to 19, group 2 occupies 20 to 23, and group 19
            ' occupies 88 to 91.
            dcCodCred_001 = New System.Data.DataColumn("CodCred_001", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_001.MaxLength = 2
            Columns.Add(dcCodCred_001)

            dcAnnoRif_001 = New System.Data.DataColumn("AnnoRif_001", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' AnnoRif is four-character text, not an integer: a four-character value fits, and a
            ' fifth character makes the assignment throw.
            dcAnnoRif_001.MaxLength = 4
            Columns.Add(dcAnnoRif_001)

            ' Int64 column with no default value, so a new row holds DBNull here until the cell is
            ' set. What the row's ImpDistr_001 getter returns for DBNull is decided by
            ' GetFieldlong.
            dcImpDistr_001 = New System.Data.DataColumn("ImpDistr_001", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_001)

            ' Quota_001 at position 19 is the last column of group 001; it has the same Int64 type
            ' as ImpDistr_001, and no expression links the two.
            dcQuota_001 = New System.Data.DataColumn("Quota_001", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_001)

            dcCodCred_002 = New System.Data.DataColumn("CodCred_002", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Group 002 starts at position 20 with the same four types and limits as group 001;
            ' only the _002 suffix differs.
            dcCodCred_002.MaxLength = 2
            Columns.Add(dcCodCred_002)

            dcAnnoRif_002 = New System.Data.DataColumn("AnnoRif_002", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_002.MaxLength = 4
            Columns.Add(dcAnnoRif_002)

            dcImpDistr_002 = New System.Data.DataColumn("ImpDistr_002", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_002)

            dcQuota_002 = New System.Data.DataColumn("Quota_002", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_002)

            dcCodCred_003 = New System.Data.DataColumn("CodCred_003", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_003.MaxLength = 2
            Columns.Add(dcCodCred_003)

            dcAnnoRif_003 = New System.Data.DataColumn("AnnoRif_003", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_003.MaxLength = 4
            Columns.Add(dcAnnoRif_003)

            dcImpDistr_003 = New System.Data.DataColumn("ImpDistr_003", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_003)

            dcQuota_003 = New System.Data.DataColumn("Quota_003", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_003)

            dcCodCred_004 = New System.Data.DataColumn("CodCred_004", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_004.MaxLength = 2
            Columns.Add(dcCodCred_004)

            dcAnnoRif_004 = New System.Data.DataColumn("AnnoRif_004", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_004.MaxLength = 4
            Columns.Add(dcAnnoRif_004)

            dcImpDistr_004 = New System.Data.DataColumn("ImpDistr_004", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_004)

            dcQuota_004 = New System.Data.DataColumn("Quota_004", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_004)

            dcCodCred_005 = New System.Data.DataColumn("CodCred_005", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_005.MaxLength = 2
            Columns.Add(dcCodCred_005)

            dcAnnoRif_005 = New System.Data.DataColumn("AnnoRif_005", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_005.MaxLength = 4
            Columns.Add(dcAnnoRif_005)

            dcImpDistr_005 = New System.Data.DataColumn("ImpDistr_005", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_005)

            dcQuota_005 = New System.Data.DataColumn("Quota_005", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_005)

            dcCodCred_006 = New System.Data.DataColumn("CodCred_006", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_006.MaxLength = 2
            Columns.Add(dcCodCred_006)

            dcAnnoRif_006 = New System.Data.DataColumn("AnnoRif_006", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_006.MaxLength = 4
            Columns.Add(dcAnnoRif_006)

            dcImpDistr_006 = New System.Data.DataColumn("ImpDistr_006", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_006)

            dcQuota_006 = New System.Data.DataColumn("Quota_006", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_006)

            dcCodCred_007 = New System.Data.DataColumn("CodCred_007", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_007.MaxLength = 2
            Columns.Add(dcCodCred_007)

            dcAnnoRif_007 = New System.Data.DataColumn("AnnoRif_007", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_007.MaxLength = 4
            Columns.Add(dcAnnoRif_007)

            dcImpDistr_007 = New System.Data.DataColumn("ImpDistr_007", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_007)

            dcQuota_007 = New System.Data.DataColumn("Quota_007", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_007)

            dcCodCred_008 = New System.Data.DataColumn("CodCred_008", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_008.MaxLength = 2
            Columns.Add(dcCodCred_008)

            dcAnnoRif_008 = New System.Data.DataColumn("AnnoRif_008", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_008.MaxLength = 4
            Columns.Add(dcAnnoRif_008)

            dcImpDistr_008 = New System.Data.DataColumn("ImpDistr_008", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_008)

            dcQuota_008 = New System.Data.DataColumn("Quota_008", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_008)

            dcCodCred_009 = New System.Data.DataColumn("CodCred_009", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_009.MaxLength = 2
            Columns.Add(dcCodCred_009)

            dcAnnoRif_009 = New System.Data.DataColumn("AnnoRif_009", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_009.MaxLength = 4
            Columns.Add(dcAnnoRif_009)

            dcImpDistr_009 = New System.Data.DataColumn("ImpDistr_009", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_009)

            dcQuota_009 = New System.Data.DataColumn("Quota_009", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_009)

            dcCodCred_010 = New System.Data.DataColumn("CodCred_010", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_010.MaxLength = 2
            Columns.Add(dcCodCred_010)

            dcAnnoRif_010 = New System.Data.DataColumn("AnnoRif_010", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_010.MaxLength = 4
            Columns.Add(dcAnnoRif_010)

            dcImpDistr_010 = New System.Data.DataColumn("ImpDistr_010", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_010)

            dcQuota_010 = New System.Data.DataColumn("Quota_010", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_010)

            dcCodCred_011 = New System.Data.DataColumn("CodCred_011", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_011.MaxLength = 2
            Columns.Add(dcCodCred_011)

            dcAnnoRif_011 = New System.Data.DataColumn("AnnoRif_011", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_011.MaxLength = 4
            Columns.Add(dcAnnoRif_011)

            dcImpDistr_011 = New System.Data.DataColumn("ImpDistr_011", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_011)

            dcQuota_011 = New System.Data.DataColumn("Quota_011", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_011)

            dcCodCred_012 = New System.Data.DataColumn("CodCred_012", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_012.MaxLength = 2
            Columns.Add(dcCodCred_012)

            dcAnnoRif_012 = New System.Data.DataColumn("AnnoRif_012", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_012.MaxLength = 4
            Columns.Add(dcAnnoRif_012)

            dcImpDistr_012 = New System.Data.DataColumn("ImpDistr_012", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_012)

            dcQuota_012 = New System.Data.DataColumn("Quota_012", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_012)

            dcCodCred_013 = New System.Data.DataColumn("CodCred_013", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_013.MaxLength = 2
            Columns.Add(dcCodCred_013)

            dcAnnoRif_013 = New System.Data.DataColumn("AnnoRif_013", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_013.MaxLength = 4
            Columns.Add(dcAnnoRif_013)

            dcImpDistr_013 = New System.Data.DataColumn("ImpDistr_013", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_013)

            dcQuota_013 = New System.Data.DataColumn("Quota_013", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_013)

            dcCodCred_014 = New System.Data.DataColumn("CodCred_014", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_014.MaxLength = 2
            Columns.Add(dcCodCred_014)

            dcAnnoRif_014 = New System.Data.DataColumn("AnnoRif_014", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_014.MaxLength = 4
            Columns.Add(dcAnnoRif_014)

            dcImpDistr_014 = New System.Data.DataColumn("ImpDistr_014", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_014)

            dcQuota_014 = New System.Data.DataColumn("Quota_014", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_014)

            dcCodCred_015 = New System.Data.DataColumn("CodCred_015", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_015.MaxLength = 2
            Columns.Add(dcCodCred_015)

            dcAnnoRif_015 = New System.Data.DataColumn("AnnoRif_015", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_015.MaxLength = 4
            Columns.Add(dcAnnoRif_015)

            dcImpDistr_015 = New System.Data.DataColumn("ImpDistr_015", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_015)

            dcQuota_015 = New System.Data.DataColumn("Quota_015", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_015)

            dcCodCred_016 = New System.Data.DataColumn("CodCred_016", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_016.MaxLength = 2
            Columns.Add(dcCodCred_016)

            dcAnnoRif_016 = New System.Data.DataColumn("AnnoRif_016", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_016.MaxLength = 4
            Columns.Add(dcAnnoRif_016)

            dcImpDistr_016 = New System.Data.DataColumn("ImpDistr_016", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_016)

            dcQuota_016 = New System.Data.DataColumn("Quota_016", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_016)

            dcCodCred_017 = New System.Data.DataColumn("CodCred_017", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_017.MaxLength = 2
            Columns.Add(dcCodCred_017)

            dcAnnoRif_017 = New System.Data.DataColumn("AnnoRif_017", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_017.MaxLength = 4
            Columns.Add(dcAnnoRif_017)

            dcImpDistr_017 = New System.Data.DataColumn("ImpDistr_017", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_017)

            dcQuota_017 = New System.Data.DataColumn("Quota_017", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_017)

            dcCodCred_018 = New System.Data.DataColumn("CodCred_018", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred_018.MaxLength = 2
            Columns.Add(dcCodCred_018)

            dcAnnoRif_018 = New System.Data.DataColumn("AnnoRif_018", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_018.MaxLength = 4
            Columns.Add(dcAnnoRif_018)

            dcImpDistr_018 = New System.Data.DataColumn("ImpDistr_018", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_018)

            dcQuota_018 = New System.Data.DataColumn("Quota_018", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_018)

            dcCodCred_019 = New System.Data.DataColumn("CodCred_019", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Group 19's columns, positions 88 to 91, are the last of the numbered groups; the Imp
            ' block starts right after them at 92.
            dcCodCred_019.MaxLength = 2
            Columns.Add(dcCodCred_019)

            dcAnnoRif_019 = New System.Data.DataColumn("AnnoRif_019", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcAnnoRif_019.MaxLength = 4
            Columns.Add(dcAnnoRif_019)

            dcImpDistr_019 = New System.Data.DataColumn("ImpDistr_019", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpDistr_019)

            dcQuota_019 = New System.Data.DataColumn("Quota_019", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuota_019)

            ' First of the 76 Imp columns. All are Int64 with no MaxLength and no default value,
            ' so every Imp cell of a new row is DBNull until set.
            dcImpN16Somme = New System.Data.DataColumn("ImpN16Somme", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN16Somme)

            dcImpN16Contr = New System.Data.DataColumn("ImpN16Contr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN16Contr)

            dcImpN16Inden = New System.Data.DataColumn("ImpN16Inden", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN16Inden)

            dcImpN16Enasarco = New System.Data.DataColumn("ImpN16Enasarco", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN16Enasarco)

            ' N19c2 is added inside the N16 run, between Enasarco and N16c1, at position 96. Code
            ' must find columns by name or through these fields, never by assuming they are sorted
            ' by the number after N.
            dcImpN19c2 = New System.Data.DataColumn("ImpN19c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN19c2)

            dcImpN16c1 = New System.Data.DataColumn("ImpN16c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN16c1)

            dcImpN17MutuiAgr = New System.Data.DataColumn("ImpN17MutuiAgr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' MutuiAgr, MutuiImm and MutuiMan are positions 98, 99 and 100; their Quota partners
            ' are at 174, 175 and 176.
            Columns.Add(dcImpN17MutuiAgr)

            dcImpN17MutuiImm = New System.Data.DataColumn("ImpN17MutuiImm", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17MutuiImm)

            dcImpN17MutuiMan = New System.Data.DataColumn("ImpN17MutuiMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17MutuiMan)

            dcImpN17ErogCalamStr = New System.Data.DataColumn("ImpN17ErogCalamStr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' ErogCalamStr, at position 101, and ErogCalam, at position 166, are different columns
            ' whose names differ only by the Str suffix.
            Columns.Add(dcImpN17ErogCalamStr)

            dcImpN17Spese = New System.Data.DataColumn("ImpN17Spese", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17Spese)

            dcImpN17ErogStudio = New System.Data.DataColumn("ImpN17ErogStudio", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogStudio)

            dcImpN17ErogSpett = New System.Data.DataColumn("ImpN17ErogSpett", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogSpett)

            dcImpN17ErogMusic = New System.Data.DataColumn("ImpN17ErogMusic", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogMusic)

            dcImpN17ErogSocc = New System.Data.DataColumn("ImpN17ErogSocc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogSocc)

            dcImpN17ErogVenezia = New System.Data.DataColumn("ImpN17ErogVenezia", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogVenezia)

            dcImpN17AltriOneri = New System.Data.DataColumn("ImpN17AltriOneri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17AltriOneri)

            dcImpN17c10 = New System.Data.DataColumn("ImpN17c10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' c10, at position 109, is a single column, whereas c11, c12, c13, c14, c16, c17, c24,
            ' c15, c18 and c19 each expand into Tipo1, Tipo2 and Tipo3 columns: thirty Tipo
            ' columns in this block.
            Columns.Add(dcImpN17c10)

            dcImpN17c11Tipo1 = New System.Data.DataColumn("ImpN17c11Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' The three Tipo columns of c11 sit at 110, 111 and 112, and every Tipo group keeps
            ' Tipo1 to Tipo3 in that order.
            Columns.Add(dcImpN17c11Tipo1)

            dcImpN17c11Tipo2 = New System.Data.DataColumn("ImpN17c11Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c11Tipo2)

            dcImpN17c11Tipo3 = New System.Data.DataColumn("ImpN17c11Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c11Tipo3)

            dcImpN17c12Tipo1 = New System.Data.DataColumn("ImpN17c12Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c12Tipo1)

            dcImpN17c12Tipo2 = New System.Data.DataColumn("ImpN17c12Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c12Tipo2)

            dcImpN17c12Tipo3 = New System.Data.DataColumn("ImpN17c12Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c12Tipo3)

            dcImpN17c13Tipo1 = New System.Data.DataColumn("ImpN17c13Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c13Tipo1)

            dcImpN17c13Tipo2 = New System.Data.DataColumn("ImpN17c13Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c13Tipo2)

            dcImpN17c13Tipo3 = New System.Data.DataColumn("ImpN17c13Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c13Tipo3)

            dcImpN17c14Tipo1 = New System.Data.DataColumn("ImpN17c14Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c14Tipo1)

            dcImpN17c14Tipo2 = New System.Data.DataColumn("ImpN17c14Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c14Tipo2)

            dcImpN17c14Tipo3 = New System.Data.DataColumn("ImpN17c14Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c14Tipo3)

            dcImpN17c16Tipo1 = New System.Data.DataColumn("ImpN17c16Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c16Tipo1)

            dcImpN17c16Tipo2 = New System.Data.DataColumn("ImpN17c16Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c16Tipo2)

            dcImpN17c16Tipo3 = New System.Data.DataColumn("ImpN17c16Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c16Tipo3)

            dcImpN17c17Tipo1 = New System.Data.DataColumn("ImpN17c17Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c17Tipo1)

            dcImpN17c17Tipo2 = New System.Data.DataColumn("ImpN17c17Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c17Tipo2)

            dcImpN17c17Tipo3 = New System.Data.DataColumn("ImpN17c17Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c17Tipo3)

            dcImpN17c24Tipo1 = New System.Data.DataColumn("ImpN17c24Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c24Tipo1)

            dcImpN17c24Tipo2 = New System.Data.DataColumn("ImpN17c24Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c24Tipo2)

            dcImpN17c24Tipo3 = New System.Data.DataColumn("ImpN17c24Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c24Tipo3)

            dcImpN20c2 = New System.Data.DataColumn("ImpN20c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' N20c2, at position 131, is the only N20 column; its Quota partner QuotaN20c2 is at
            ' 207.
            Columns.Add(dcImpN20c2)

            dcImpN17c2 = New System.Data.DataColumn("ImpN17c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c2)

            dcImpN17c3 = New System.Data.DataColumn("ImpN17c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c3)

            dcImpN17c25 = New System.Data.DataColumn("ImpN17c25", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c25)

            dcImpN17c26 = New System.Data.DataColumn("ImpN17c26", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c26)

            dcImpN17c22 = New System.Data.DataColumn("ImpN17c22", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c22)

            dcImpN17c23 = New System.Data.DataColumn("ImpN17c23", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c23)

            dcImpN17c4 = New System.Data.DataColumn("ImpN17c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c4)

            dcImpN17c5 = New System.Data.DataColumn("ImpN17c5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c5)

            dcImpN17c6 = New System.Data.DataColumn("ImpN17c6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c6)

            dcImpN17c7 = New System.Data.DataColumn("ImpN17c7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c7)

            dcImpN17c8 = New System.Data.DataColumn("ImpN17c8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c8)

            dcImpN17Verde = New System.Data.DataColumn("ImpN17Verde", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' Verde and VerdeCond are positions 143 and 144, followed by the c15 Tipo group at 145
            ' to 147.
            Columns.Add(dcImpN17Verde)

            dcImpN17VerdeCond = New System.Data.DataColumn("ImpN17VerdeCond", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17VerdeCond)

            dcImpN17c15Tipo1 = New System.Data.DataColumn("ImpN17c15Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c15Tipo1)

            dcImpN17c15Tipo2 = New System.Data.DataColumn("ImpN17c15Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c15Tipo2)

            dcImpN17c15Tipo3 = New System.Data.DataColumn("ImpN17c15Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c15Tipo3)

            dcImpN17c18Tipo1 = New System.Data.DataColumn("ImpN17c18Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c18Tipo1)

            dcImpN17c18Tipo2 = New System.Data.DataColumn("ImpN17c18Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c18Tipo2)

            dcImpN17c18Tipo3 = New System.Data.DataColumn("ImpN17c18Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c18Tipo3)

            dcImpN17c19Tipo1 = New System.Data.DataColumn("ImpN17c19Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c19Tipo1)

            dcImpN17c19Tipo2 = New System.Data.DataColumn("ImpN17c19Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c19Tipo2)

            dcImpN17c19Tipo3 = New System.Data.DataColumn("ImpN17c19Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c19Tipo3)

            dcImpN17c29 = New System.Data.DataColumn("ImpN17c29", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' c29 to c36 are eight consecutive columns, positions 154 to 161, added before c20 at
            ' 162 and c21 at 163.
            Columns.Add(dcImpN17c29)

            dcImpN17c30 = New System.Data.DataColumn("ImpN17c30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c30)

            dcImpN17c31 = New System.Data.DataColumn("ImpN17c31", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c31)

            dcImpN17c32 = New System.Data.DataColumn("ImpN17c32", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c32)

            dcImpN17c33 = New System.Data.DataColumn("ImpN17c33", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c33)

            dcImpN17c34 = New System.Data.DataColumn("ImpN17c34", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c34)

            dcImpN17c35 = New System.Data.DataColumn("ImpN17c35", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c35)

            dcImpN17c36 = New System.Data.DataColumn("ImpN17c36", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c36)

            dcImpN17c20 = New System.Data.DataColumn("ImpN17c20", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c20)

            dcImpN17c21 = New System.Data.DataColumn("ImpN17c21", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c21)

            dcImpN17ErogONLUS = New System.Data.DataColumn("ImpN17ErogONLUS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogONLUS)

            dcImpN17ErogOV = New System.Data.DataColumn("ImpN17ErogOV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogOV)

            dcImpN17ErogCalam = New System.Data.DataColumn("ImpN17ErogCalam", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17ErogCalam)

            dcImpN17c28 = New System.Data.DataColumn("ImpN17c28", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' Last Imp column, position 167; the Quota block starts directly after it at 168.
            Columns.Add(dcImpN17c28)

            ' The Quota block repeats the Imp block exactly, in the same order and with the same
            ' suffixes: 76 columns in each. A Quota column therefore sits 76 positions after bridator
            ' Imp partner. For example, ImpN16Somme is column 92 and QuotaN16Somme is column 168,
            ' counting FLAG as column 0. Inserting, removing or reordering a column in only one of
            ' the two blocks breaks that pairing for every later column.
            dcQuotaN16Somme = New System.Data.DataColumn("QuotaN16Somme", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' QuotaN16Somme has the same Int64 type as ImpN16Somme. The pairing rests on name and
            ' position only: no expression, relation or constraint links the two values, so each
            ' is set and checked on its own.
            Columns.Add(dcQuotaN16Somme)

            dcQuotaN16Contr = New System.Data.DataColumn("QuotaN16Contr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN16Contr)

            dcQuotaN16Inden = New System.Data.DataColumn("QuotaN16Inden", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN16Inden)

            dcQuotaN16Enasarco = New System.Data.DataColumn("QuotaN16Enasarco", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN16Enasarco)

            dcQuotaN19c2 = New System.Data.DataColumn("QuotaN19c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN19c2)

            dcQuotaN16c1 = New System.Data.DataColumn("QuotaN16c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN16c1)

            dcQuotaN17MutuiAgr = New System.Data.DataColumn("QuotaN17MutuiAgr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17MutuiAgr)

            dcQuotaN17MutuiImm = New System.Data.DataColumn("QuotaN17MutuiImm", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17MutuiImm)

            dcQuotaN17MutuiMan = New System.Data.DataColumn("QuotaN17MutuiMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17MutuiMan)

            dcQuotaN17ErogCalamStr = New System.Data.DataColumn("QuotaN17ErogCalamStr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogCalamStr)

            dcQuotaN17Spese = New System.Data.DataColumn("QuotaN17Spese", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17Spese)

            dcQuotaN17ErogStudio = New System.Data.DataColumn("QuotaN17ErogStudio", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogStudio)

            dcQuotaN17ErogSpett = New System.Data.DataColumn("QuotaN17ErogSpett", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogSpett)

            dcQuotaN17ErogMusic = New System.Data.DataColumn("QuotaN17ErogMusic", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogMusic)

            dcQuotaN17ErogSocc = New System.Data.DataColumn("QuotaN17ErogSocc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogSocc)

            dcQuotaN17ErogVenezia = New System.Data.DataColumn("QuotaN17ErogVenezia", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogVenezia)

            dcQuotaN17AltriOneri = New System.Data.DataColumn("QuotaN17AltriOneri", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17AltriOneri)

            dcQuotaN17c10 = New System.Data.DataColumn("QuotaN17c10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c10)

            dcQuotaN17c11Tipo1 = New System.Data.DataColumn("QuotaN17c11Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' QuotaN17c11Tipo1 is position 186, which is the 110 of ImpN17c11Tipo1 plus 76.
            Columns.Add(dcQuotaN17c11Tipo1)

            dcQuotaN17c11Tipo2 = New System.Data.DataColumn("QuotaN17c11Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c11Tipo2)

            dcQuotaN17c11Tipo3 = New System.Data.DataColumn("QuotaN17c11Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c11Tipo3)

            dcQuotaN17c12Tipo1 = New System.Data.DataColumn("QuotaN17c12Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c12Tipo1)

            dcQuotaN17c12Tipo2 = New System.Data.DataColumn("QuotaN17c12Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c12Tipo2)

            dcQuotaN17c12Tipo3 = New System.Data.DataColumn("QuotaN17c12Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c12Tipo3)

            dcQuotaN17c13Tipo1 = New System.Data.DataColumn("QuotaN17c13Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c13Tipo1)

            dcQuotaN17c13Tipo2 = New System.Data.DataColumn("QuotaN17c13Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c13Tipo2)

            dcQuotaN17c13Tipo3 = New System.Data.DataColumn("QuotaN17c13Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c13Tipo3)

            dcQuotaN17c14Tipo1 = New System.Data.DataColumn("QuotaN17c14Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c14Tipo1)

            dcQuotaN17c14Tipo2 = New System.Data.DataColumn("QuotaN17c14Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c14Tipo2)

            dcQuotaN17c14Tipo3 = New System.Data.DataColumn("QuotaN17c14Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c14Tipo3)

            dcQuotaN17c16Tipo1 = New System.Data.DataColumn("QuotaN17c16Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c16Tipo1)

            dcQuotaN17c16Tipo2 = New System.Data.DataColumn("QuotaN17c16Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c16Tipo2)

            dcQuotaN17c16Tipo3 = New System.Data.DataColumn("QuotaN17c16Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c16Tipo3)

            dcQuotaN17c17Tipo1 = New System.Data.DataColumn("QuotaN17c17Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c17Tipo1)

            dcQuotaN17c17Tipo2 = New System.Data.DataColumn("QuotaN17c17Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c17Tipo2)

            dcQuotaN17c17Tipo3 = New System.Data.DataColumn("QuotaN17c17Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c17Tipo3)

            dcQuotaN17c24Tipo1 = New System.Data.DataColumn("QuotaN17c24Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c24Tipo1)

            dcQuotaN17c24Tipo2 = New System.Data.DataColumn("QuotaN17c24Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c24Tipo2)

            dcQuotaN17c24Tipo3 = New System.Data.DataColumn("QuotaN17c24Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c24Tipo3)

            dcQuotaN20c2 = New System.Data.DataColumn("QuotaN20c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN20c2)

            dcQuotaN17c2 = New System.Data.DataColumn("QuotaN17c2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c2)

            dcQuotaN17c3 = New System.Data.DataColumn("QuotaN17c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c3)

            dcQuotaN17c25 = New System.Data.DataColumn("QuotaN17c25", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c25)

            dcQuotaN17c26 = New System.Data.DataColumn("QuotaN17c26", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c26)

            dcQuotaN17c22 = New System.Data.DataColumn("QuotaN17c22", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c22)

            dcQuotaN17c23 = New System.Data.DataColumn("QuotaN17c23", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c23)

            dcQuotaN17c4 = New System.Data.DataColumn("QuotaN17c4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c4)

            dcQuotaN17c5 = New System.Data.DataColumn("QuotaN17c5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c5)

            dcQuotaN17c6 = New System.Data.DataColumn("QuotaN17c6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c6)

            dcQuotaN17c7 = New System.Data.DataColumn("QuotaN17c7", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c7)

            dcQuotaN17c8 = New System.Data.DataColumn("QuotaN17c8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c8)

            dcQuotaN17Verde = New System.Data.DataColumn("QuotaN17Verde", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17Verde)

            dcQuotaN17VerdeCond = New System.Data.DataColumn("QuotaN17VerdeCond", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17VerdeCond)

            dcQuotaN17c15Tipo1 = New System.Data.DataColumn("QuotaN17c15Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c15Tipo1)

            dcQuotaN17c15Tipo2 = New System.Data.DataColumn("QuotaN17c15Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c15Tipo2)

            dcQuotaN17c15Tipo3 = New System.Data.DataColumn("QuotaN17c15Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c15Tipo3)

            dcQuotaN17c18Tipo1 = New System.Data.DataColumn("QuotaN17c18Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c18Tipo1)

            dcQuotaN17c18Tipo2 = New System.Data.DataColumn("QuotaN17c18Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c18Tipo2)

            dcQuotaN17c18Tipo3 = New System.Data.DataColumn("QuotaN17c18Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c18Tipo3)

            dcQuotaN17c19Tipo1 = New System.Data.DataColumn("QuotaN17c19Tipo1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c19Tipo1)

            dcQuotaN17c19Tipo2 = New System.Data.DataColumn("QuotaN17c19Tipo2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c19Tipo2)

            dcQuotaN17c19Tipo3 = New System.Data.DataColumn("QuotaN17c19Tipo3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c19Tipo3)

            dcQuotaN17c29 = New System.Data.DataColumn("QuotaN17c29", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c29)

            dcQuotaN17c30 = New System.Data.DataColumn("QuotaN17c30", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c30)

            dcQuotaN17c31 = New System.Data.DataColumn("QuotaN17c31", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c31)

            dcQuotaN17c32 = New System.Data.DataColumn("QuotaN17c32", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c32)

            dcQuotaN17c33 = New System.Data.DataColumn("QuotaN17c33", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c33)

            dcQuotaN17c34 = New System.Data.DataColumn("QuotaN17c34", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c34)

            dcQuotaN17c35 = New System.Data.DataColumn("QuotaN17c35", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c35)

            dcQuotaN17c36 = New System.Data.DataColumn("QuotaN17c36", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c36)

            dcQuotaN17c20 = New System.Data.DataColumn("QuotaN17c20", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c20)

            dcQuotaN17c21 = New System.Data.DataColumn("QuotaN17c21", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c21)

            dcQuotaN17ErogONLUS = New System.Data.DataColumn("QuotaN17ErogONLUS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogONLUS)

            dcQuotaN17ErogOV = New System.Data.DataColumn("QuotaN17ErogOV", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogOV)

            dcQuotaN17ErogCalam = New System.Data.DataColumn("QuotaN17ErogCalam", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17ErogCalam)

            dcQuotaN17c28 = New System.Data.DataColumn("QuotaN17c28", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' Last Quota column, position 243, partner of ImpN17c28 at 167.
            Columns.Add(dcQuotaN17c28)

            dcTelefono = New System.Data.DataColumn("Telefono", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Telefono, at position 244, is text limited to 14 characters; a 15-character value
            ' throws ArgumentException when assigned.
            dcTelefono.MaxLength = 14
            Columns.Add(dcTelefono)

            ' From here on, each Imp column is followed immediately by bridator Quota partner. The
            ' 76-position offset used by the earlier blocks does not apply to these later pairs
            ' (MutuiAgrNew, c38, c37, and then c40 to c42).
            dcImpN17MutuiAgrNew = New System.Data.DataColumn("ImpN17MutuiAgrNew", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17MutuiAgrNew)

            dcQuotaN17MutuiAgrNew = New System.Data.DataColumn("QuotaN17MutuiAgrNew", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' QuotaN17MutuiAgrNew is position 246 and ImpN17MutuiAgrNew is 245, so in these later
            ' pairs the partner is a single position away.
            Columns.Add(dcQuotaN17MutuiAgrNew)

            dcImpN17c38 = New System.Data.DataColumn("ImpN17c38", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c38)

            dcQuotaN17c38 = New System.Data.DataColumn("QuotaN17c38", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c38)

            dcImpN17c37 = New System.Data.DataColumn("ImpN17c37", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c37)

            dcQuotaN17c37 = New System.Data.DataColumn("QuotaN17c37", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c37)

            dcNaturaCessione_001 = New System.Data.DataColumn("NaturaCessione_001", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Nineteen text slots of up to 25 characters, positions 251 to 269; a 26-character
            ' value in any of them throws when assigned.
            dcNaturaCessione_001.MaxLength = 25
            Columns.Add(dcNaturaCessione_001)

            dcNaturaCessione_002 = New System.Data.DataColumn("NaturaCessione_002", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_002.MaxLength = 25
            Columns.Add(dcNaturaCessione_002)

            dcNaturaCessione_003 = New System.Data.DataColumn("NaturaCessione_003", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_003.MaxLength = 25
            Columns.Add(dcNaturaCessione_003)

            dcNaturaCessione_004 = New System.Data.DataColumn("NaturaCessione_004", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_004.MaxLength = 25
            Columns.Add(dcNaturaCessione_004)

            dcNaturaCessione_005 = New System.Data.DataColumn("NaturaCessione_005", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_005.MaxLength = 25
            Columns.Add(dcNaturaCessione_005)

            dcNaturaCessione_006 = New System.Data.DataColumn("NaturaCessione_006", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_006.MaxLength = 25
            Columns.Add(dcNaturaCessione_006)

            dcNaturaCessione_007 = New System.Data.DataColumn("NaturaCessione_007", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_007.MaxLength = 25
            Columns.Add(dcNaturaCessione_007)

            dcNaturaCessione_008 = New System.Data.DataColumn("NaturaCessione_008", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_008.MaxLength = 25
            Columns.Add(dcNaturaCessione_008)

            dcNaturaCessione_009 = New System.Data.DataColumn("NaturaCessione_009", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_009.MaxLength = 25
            Columns.Add(dcNaturaCessione_009)

            dcNaturaCessione_010 = New System.Data.DataColumn("NaturaCessione_010", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_010.MaxLength = 25
            Columns.Add(dcNaturaCessione_010)

            dcNaturaCessione_011 = New System.Data.DataColumn("NaturaCessione_011", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_011.MaxLength = 25
            Columns.Add(dcNaturaCessione_011)

            dcNaturaCessione_012 = New System.Data.DataColumn("NaturaCessione_012", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_012.MaxLength = 25
            Columns.Add(dcNaturaCessione_012)

            dcNaturaCessione_013 = New System.Data.DataColumn("NaturaCessione_013", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_013.MaxLength = 25
            Columns.Add(dcNaturaCessione_013)

            dcNaturaCessione_014 = New System.Data.DataColumn("NaturaCessione_014", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_014.MaxLength = 25
            Columns.Add(dcNaturaCessione_014)

            dcNaturaCessione_015 = New System.Data.DataColumn("NaturaCessione_015", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_015.MaxLength = 25
            Columns.Add(dcNaturaCessione_015)

            dcNaturaCessione_016 = New System.Data.DataColumn("NaturaCessione_016", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_016.MaxLength = 25
            Columns.Add(dcNaturaCessione_016)

            dcNaturaCessione_017 = New System.Data.DataColumn("NaturaCessione_017", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_017.MaxLength = 25
            Columns.Add(dcNaturaCessione_017)

            dcNaturaCessione_018 = New System.Data.DataColumn("NaturaCessione_018", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_018.MaxLength = 25
            Columns.Add(dcNaturaCessione_018)

            dcNaturaCessione_019 = New System.Data.DataColumn("NaturaCessione_019", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcNaturaCessione_019.MaxLength = 25
            Columns.Add(dcNaturaCessione_019)

            dcImpN17c40 = New System.Data.DataColumn("ImpN17c40", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            ' ImpN17c40 and QuotaN17c40 are positions 270 and 271, followed by c41 at 272 and 273
            ' and c42 at 274 and 275.
            Columns.Add(dcImpN17c40)

            dcQuotaN17c40 = New System.Data.DataColumn("QuotaN17c40", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c40)

            dcImpN17c41 = New System.Data.DataColumn("ImpN17c41", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c41)

            dcQuotaN17c41 = New System.Data.DataColumn("QuotaN17c41", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c41)

            dcImpN17c42 = New System.Data.DataColumn("ImpN17c42", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcImpN17c42)

            dcQuotaN17c42 = New System.Data.DataColumn("QuotaN17c42", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcQuotaN17c42)

            dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_Identity is the only column with AllowDBNull False, so a row that holds DBNull
            ' in it is rejected with NoNullAllowedException.
            dcSys_Identity.AllowDBNull = False
            ' AutoIncrement with seed 1 and step 1 numbers new rows 1, 2, 3 and so on within this
            ' table instance: on a fresh table, the third row created by NewRow gets 3. The column
            ' is outside the unique key, so the numbers are not checked for uniqueness.
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Columns.Add(dcSys_Identity)

            dcSys_ProcessId = New System.Data.DataColumn("Sys_ProcessId", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_ProcessId and Sys_UserNumber are Int32 with default settings and no automatic
            ' value. Both are key columns, so the caller must choose each row's pair of values.
            Columns.Add(dcSys_ProcessId)

            dcSys_UserNumber = New System.Data.DataColumn("Sys_UserNumber", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcSys_UserNumber)

            ' Adds the unique constraint Uqc750_185 over ChiavePadre, ChiaveCustom, ChiaveMov,
            ' Sys_ProcessId and Sys_UserNumber, in that order. The final True makes it the primary
            ' key, which Rows.Find in FindByKey needs and whose column order FindByKey's arguments
            ' follow. Rows keyed 0001, 001, 0001, 10, 1 and 0001, 001, 0001, 11, 1 can coexist,
            ' but adding another row keyed 0001, 001, 0001, 10, 1 throws ConstraintException.
            Constraints.Add(New System.Data.UniqueConstraint("Uqc750_185", New System.Data.DataColumn() {Me.dcChiavePadre, _
                        Me.dcChiaveCustom, _
                        Me.dcChiaveMov, _
                        Me.dcSys_ProcessId, _
                        Me.dcSys_UserNumber}, True))
        End Sub 'InitClass

    End Class

End Class

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Partial Public Class ds750_185
    Inherits DataSetBase

    Partial Public Class _750_185DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Every accessor in this table returns bridator backing field as it stands. The getter neither
        ''' creates nor checks the column, so it yields Nothing until that field has been assigned.
        ''' DataColumn is a reference type, so callers receive the table's own column object. A
        ''' change to bridator Caption, DefaultValue, AllowDBNull or similar is seen by every other user
        ''' of the table.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                ' FLAGColumn returns the first column InitClass adds, position 0. Code that
                ' indexes Columns by number instead of using these properties depends on that
                ' order staying fixed.
                Return Me.dcFLAG
            End Get
        End Property

        Public ReadOnly Property ChiavePadreColumn() As System.Data.DataColumn
            Get
                ' ChiavePadre is the first column of the primary key, so a caller that changes
                ' this column's settings changes the key FindByKey searches.
                Return Me.dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                ' ChiaveCustom is the second key column and the second FindByKey argument, limited
                ' to three characters.
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property ChiaveMovColumn() As System.Data.DataColumn
            Get
                ' Third FindByKey argument, in the same place it holds in the constraint's column
                ' list.
                Return Me.dcChiaveMov
            End Get
        End Property

        Public ReadOnly Property CodFisColumn() As System.Data.DataColumn
            Get
                ' CodFis is outside the key, so rows may share a CodFis value and FindByKey cannot
                ' search by it.
                Return Me.dcCodFis
            End Get
        End Property

        Public ReadOnly Property CognNomColumn() As System.Data.DataColumn
            Get
                Return Me.dcCognNom
            End Get
        End Property

        Public ReadOnly Property QualificaColumn() As System.Data.DataColumn
            Get
                Return Me.dcQualifica
            End Get
        End Property

        ''' <summary>
        ''' DatNas is exposed only as a DataColumn, and bridator type is whatever DataType the column was
        ''' created with. Read DataType instead of assuming a date or a string.
        ''' </summary>
        Public ReadOnly Property DatNasColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatNas
            End Get
        End Property

        Public ReadOnly Property SessoColumn() As System.Data.DataColumn
            Get
                Return Me.dcSesso
            End Get
        End Property

        Public ReadOnly Property ComNasColumn() As System.Data.DataColumn
            Get
                Return Me.dcComNas
            End Get
        End Property

        Public ReadOnly Property ProNasColumn() As System.Data.DataColumn
            Get
                Return Me.dcProNas
            End Get
        End Property

        Public ReadOnly Property IndResColumn() As System.Data.DataColumn
            Get
                Return Me.dcIndRes
            End Get
        End Property

        Public ReadOnly Property CapResColumn() As System.Data.DataColumn
            Get
                Return Me.dcCapRes
            End Get
        End Property

        Public ReadOnly Property ComResColumn() As System.Data.DataColumn
            Get
                Return Me.dcComRes
            End Get
        End Property

        Public ReadOnly Property ProResColumn() As System.Data.DataColumn
            Get
                Return Me.dcProRes
            End Get
        End Property

        Public ReadOnly Property PartColumn() As System.Data.DataColumn
            Get
                ' PartColumn is the Decimal column, and its row property reads it through
                ' GetFieldDec rather than the Long helper.
                Return Me.dcPart
            End Get
        End Property

        Public ReadOnly Property CodCred_001Column() As System.Data.DataColumn
            Get
                ' First accessor of group 001; the three below it return the other columns of the
                ' same group, all with the _001 suffix.
                Return Me.dcCodCred_001
            End Get
        End Property

        Public ReadOnly Property AnnoRif_001Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_001
            End Get
        End Property

        Public ReadOnly Property ImpDistr_001Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_001
            End Get
        End Property

        Public ReadOnly Property Quota_001Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_001
            End Get
        End Property

        Public ReadOnly Property CodCred_002Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_002
            End Get
        End Property

        Public ReadOnly Property AnnoRif_002Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_002
            End Get
        End Property

        Public ReadOnly Property ImpDistr_002Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_002
            End Get
        End Property

        Public ReadOnly Property Quota_002Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_002
            End Get
        End Property

        Public ReadOnly Property CodCred_003Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_003
            End Get
        End Property

        Public ReadOnly Property AnnoRif_003Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_003
            End Get
        End Property

        Public ReadOnly Property ImpDistr_003Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_003
            End Get
        End Property

        Public ReadOnly Property Quota_003Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_003
            End Get
        End Property

        Public ReadOnly Property CodCred_004Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_004
            End Get
        End Property

        Public ReadOnly Property AnnoRif_004Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_004
            End Get
        End Property

        Public ReadOnly Property ImpDistr_004Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_004
            End Get
        End Property

        Public ReadOnly Property Quota_004Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_004
            End Get
        End Property

        Public ReadOnly Property CodCred_005Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_005
            End Get
        End Property

        Public ReadOnly Property AnnoRif_005Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_005
            End Get
        End Property

        Public ReadOnly Property ImpDistr_005Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_005
            End Get
        End Property

        Public ReadOnly Property Quota_005Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_005
            End Get
        End Property

        Public ReadOnly Property CodCred_006Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_006
            End Get
        End Property

        Public ReadOnly Property AnnoRif_006Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_006
            End Get
        End Property

        Public ReadOnly Property ImpDistr_006Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_006
            End Get
        End Property

        Public ReadOnly Property Quota_006Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_006
            End Get
        End Property

        Public ReadOnly Property CodCred_007Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_007
            End Get
        End Property

        Public ReadOnly Property AnnoRif_007Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_007
            End Get
        End Property

        Public ReadOnly Property ImpDistr_007Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_007
            End Get
        End Property

        Public ReadOnly Property Quota_007Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_007
            End Get
        End Property

        Public ReadOnly Property CodCred_008Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_008
            End Get
        End Property

        Public ReadOnly Property AnnoRif_008Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_008
            End Get
        End Property

        Public ReadOnly Property ImpDistr_008Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_008
            End Get
        End Property

        Public ReadOnly Property Quota_008Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_008
            End Get
        End Property

        Public ReadOnly Property CodCred_009Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_009
            End Get
        End Property

        Public ReadOnly Property AnnoRif_009Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_009
            End Get
        End Property

        Public ReadOnly Property ImpDistr_009Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_009
            End Get
        End Property

        Public ReadOnly Property Quota_009Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_009
            End Get
        End Property

        Public ReadOnly Property CodCred_010Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_010
            End Get
        End Property

        Public ReadOnly Property AnnoRif_010Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_010
            End Get
        End Property

        Public ReadOnly Property ImpDistr_010Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_010
            End Get
        End Property

        Public ReadOnly Property Quota_010Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_010
            End Get
        End Property

        Public ReadOnly Property CodCred_011Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_011
            End Get
        End Property

        Public ReadOnly Property AnnoRif_011Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_011
            End Get
        End Property

        Public ReadOnly Property ImpDistr_011Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_011
            End Get
        End Property

        Public ReadOnly Property Quota_011Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_011
            End Get
        End Property

        Public ReadOnly Property CodCred_012Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_012
            End Get
        End Property

        Public ReadOnly Property AnnoRif_012Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_012
            End Get
        End Property

        Public ReadOnly Property ImpDistr_012Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_012
            End Get
        End Property

        Public ReadOnly Property Quota_012Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_012
            End Get
        End Property

        Public ReadOnly Property CodCred_013Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_013
            End Get
        End Property

        Public ReadOnly Property AnnoRif_013Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_013
            End Get
        End Property

        Public ReadOnly Property ImpDistr_013Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_013
            End Get
        End Property

        Public ReadOnly Property Quota_013Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_013
            End Get
        End Property

        Public ReadOnly Property CodCred_014Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_014
            End Get
        End Property

        Public ReadOnly Property AnnoRif_014Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_014
            End Get
        End Property

        Public ReadOnly Property ImpDistr_014Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_014
            End Get
        End Property

        Public ReadOnly Property Quota_014Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_014
            End Get
        End Property

        Public ReadOnly Property CodCred_015Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_015
            End Get
        End Property

        Public ReadOnly Property AnnoRif_015Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_015
            End Get
        End Property

        Public ReadOnly Property ImpDistr_015Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_015
            End Get
        End Property

        Public ReadOnly Property Quota_015Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_015
            End Get
        End Property

        Public ReadOnly Property CodCred_016Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_016
            End Get
        End Property

        Public ReadOnly Property AnnoRif_016Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_016
            End Get
        End Property

        Public ReadOnly Property ImpDistr_016Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_016
            End Get
        End Property

        Public ReadOnly Property Quota_016Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_016
            End Get
        End Property

        Public ReadOnly Property CodCred_017Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_017
            End Get
        End Property

        Public ReadOnly Property AnnoRif_017Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_017
            End Get
        End Property

        Public ReadOnly Property ImpDistr_017Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_017
            End Get
        End Property

        Public ReadOnly Property Quota_017Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_017
            End Get
        End Property

        Public ReadOnly Property CodCred_018Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_018
            End Get
        End Property

        Public ReadOnly Property AnnoRif_018Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_018
            End Get
        End Property

        Public ReadOnly Property ImpDistr_018Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_018
            End Get
        End Property

        Public ReadOnly Property Quota_018Column() As System.Data.DataColumn
            Get
                Return Me.dcQuota_018
            End Get
        End Property

        Public ReadOnly Property CodCred_019Column() As System.Data.DataColumn
            Get
                Return Me.dcCodCred_019
            End Get
        End Property

        Public ReadOnly Property AnnoRif_019Column() As System.Data.DataColumn
            Get
                Return Me.dcAnnoRif_019
            End Get
        End Property

        Public ReadOnly Property ImpDistr_019Column() As System.Data.DataColumn
            Get
                Return Me.dcImpDistr_019
            End Get
        End Property

        Public ReadOnly Property Quota_019Column() As System.Data.DataColumn
            Get
                ' Quota_019Column returns position 91, the last numbered-group column; the Imp
                ' accessors follow.
                Return Me.dcQuota_019
            End Get
        End Property

        ''' <summary>
        ''' The amounts from ImpN16Somme to ImpN17c28 pair one for one with the quotas from
        ''' QuotaN16Somme to QuotaN17c28: same suffix, same order, 76 in each block. When adding or
        ''' removing an Imp column, add or remove bridator Quota twin at the matching place, so the two
        ''' blocks still line up.
        ''' </summary>
        Public ReadOnly Property ImpN16SommeColumn() As System.Data.DataColumn
            Get
                ' ImpN16SommeColumn returns position 92, and QuotaN16SommeColumn further down
                ' returns 168.
                Return Me.dcImpN16Somme
            End Get
        End Property

        Public ReadOnly Property ImpN16ContrColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN16Contr
            End Get
        End Property

        Public ReadOnly Property ImpN16IndenColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN16Inden
            End Get
        End Property

        Public ReadOnly Property ImpN16EnasarcoColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN16Enasarco
            End Get
        End Property

        ''' <summary>
        ''' The prefix before the c-number is part of the identity. N19c2, N17c2 and N20c2 are three
        ''' distinct columns, and N16c1 is distinct from any N17 column. Never match a column on bridator
        ''' c-suffix alone.
        ''' </summary>
        Public ReadOnly Property ImpN19c2Column() As System.Data.DataColumn
            Get
                ' ImpN19c2Column returns position 96, while ImpN17c2Column returns 132 and
                ' ImpN20c2Column 131.
                Return Me.dcImpN19c2
            End Get
        End Property

        Public ReadOnly Property ImpN16c1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN16c1
            End Get
        End Property

        ''' <summary>
        ''' MutuiAgr, MutuiImm and MutuiMan are separate amounts. MutuiAgrNew further down is yet
        ''' another column, not an alias of MutuiAgr, and it has bridator own Quota twin.
        ''' </summary>
        Public ReadOnly Property ImpN17MutuiAgrColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17MutuiAgr
            End Get
        End Property

        Public ReadOnly Property ImpN17MutuiImmColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17MutuiImm
            End Get
        End Property

        Public ReadOnly Property ImpN17MutuiManColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17MutuiMan
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogCalamStrColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogCalamStr
            End Get
        End Property

        Public ReadOnly Property ImpN17SpeseColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17Spese
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogStudioColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogStudio
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogSpettColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogSpett
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogMusicColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogMusic
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogSoccColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogSocc
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogVeneziaColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogVenezia
            End Get
        End Property

        Public ReadOnly Property ImpN17AltriOneriColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17AltriOneri
            End Get
        End Property

        Public ReadOnly Property ImpN17c10Column() As System.Data.DataColumn
            Get
                ' A single c10 column at position 109, not split by Tipo.
                Return Me.dcImpN17c10
            End Get
        End Property

        Public ReadOnly Property ImpN17c11Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c11Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c11Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c11Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c11Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c11Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c12Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c12Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c12Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c12Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c12Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c12Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c13Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c13Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c13Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c13Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c13Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c13Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c14Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c14Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c14Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c14Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c14Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c14Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c16Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c16Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c16Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c16Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c16Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c16Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c17Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c17Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c17Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c17Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c17Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c17Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c24Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c24Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c24Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c24Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c24Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c24Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN20c2Column() As System.Data.DataColumn
            Get
                ' ImpN20c2Column returns position 131, the only N20 column in the Imp block.
                Return Me.dcImpN20c2
            End Get
        End Property

        Public ReadOnly Property ImpN17c2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c2
            End Get
        End Property

        Public ReadOnly Property ImpN17c3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c3
            End Get
        End Property

        Public ReadOnly Property ImpN17c25Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c25
            End Get
        End Property

        Public ReadOnly Property ImpN17c26Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c26
            End Get
        End Property

        Public ReadOnly Property ImpN17c22Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c22
            End Get
        End Property

        Public ReadOnly Property ImpN17c23Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c23
            End Get
        End Property

        Public ReadOnly Property ImpN17c4Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c4
            End Get
        End Property

        Public ReadOnly Property ImpN17c5Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c5
            End Get
        End Property

        Public ReadOnly Property ImpN17c6Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c6
            End Get
        End Property

        Public ReadOnly Property ImpN17c7Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c7
            End Get
        End Property

        Public ReadOnly Property ImpN17c8Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c8
            End Get
        End Property

        ''' <summary>
        ''' Verde and VerdeCond are two separate columns, each with bridator own Quota twin.
        ''' </summary>
        Public ReadOnly Property ImpN17VerdeColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17Verde
            End Get
        End Property

        Public ReadOnly Property ImpN17VerdeCondColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17VerdeCond
            End Get
        End Property

        Public ReadOnly Property ImpN17c15Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c15Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c15Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c15Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c15Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c15Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c18Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c18Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c18Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c18Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c18Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c18Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c19Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c19Tipo1
            End Get
        End Property

        Public ReadOnly Property ImpN17c19Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c19Tipo2
            End Get
        End Property

        Public ReadOnly Property ImpN17c19Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c19Tipo3
            End Get
        End Property

        Public ReadOnly Property ImpN17c29Column() As System.Data.DataColumn
            Get
                ' c29 accessor, position 154; the accessors for c30 to c36 follow in column order,
                ' 155 to 161.
                Return Me.dcImpN17c29
            End Get
        End Property

        Public ReadOnly Property ImpN17c30Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c30
            End Get
        End Property

        Public ReadOnly Property ImpN17c31Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c31
            End Get
        End Property

        Public ReadOnly Property ImpN17c32Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c32
            End Get
        End Property

        Public ReadOnly Property ImpN17c33Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c33
            End Get
        End Property

        Public ReadOnly Property ImpN17c34Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c34
            End Get
        End Property

        Public ReadOnly Property ImpN17c35Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c35
            End Get
        End Property

        Public ReadOnly Property ImpN17c36Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c36
            End Get
        End Property

        Public ReadOnly Property ImpN17c20Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c20
            End Get
        End Property

        Public ReadOnly Property ImpN17c21Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c21
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogONLUSColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogONLUS
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogOVColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogOV
            End Get
        End Property

        Public ReadOnly Property ImpN17ErogCalamColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17ErogCalam
            End Get
        End Property

        Public ReadOnly Property ImpN17c28Column() As System.Data.DataColumn
            Get
                ' Last Imp accessor of the block, position 167; its partner is QuotaN17c28Column.
                Return Me.dcImpN17c28
            End Get
        End Property

        Public ReadOnly Property QuotaN16SommeColumn() As System.Data.DataColumn
            Get
                ' QuotaN16SommeColumn returns position 168, partner of ImpN16SommeColumn at 92.
                Return Me.dcQuotaN16Somme
            End Get
        End Property

        Public ReadOnly Property QuotaN16ContrColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN16Contr
            End Get
        End Property

        Public ReadOnly Property QuotaN16IndenColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN16Inden
            End Get
        End Property

        Public ReadOnly Property QuotaN16EnasarcoColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN16Enasarco
            End Get
        End Property

        Public ReadOnly Property QuotaN19c2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN19c2
            End Get
        End Property

        Public ReadOnly Property QuotaN16c1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN16c1
            End Get
        End Property

        Public ReadOnly Property QuotaN17MutuiAgrColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17MutuiAgr
            End Get
        End Property

        Public ReadOnly Property QuotaN17MutuiImmColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17MutuiImm
            End Get
        End Property

        Public ReadOnly Property QuotaN17MutuiManColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17MutuiMan
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogCalamStrColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogCalamStr
            End Get
        End Property

        Public ReadOnly Property QuotaN17SpeseColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17Spese
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogStudioColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogStudio
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogSpettColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogSpett
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogMusicColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogMusic
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogSoccColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogSocc
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogVeneziaColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogVenezia
            End Get
        End Property

        Public ReadOnly Property QuotaN17AltriOneriColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17AltriOneri
            End Get
        End Property

        Public ReadOnly Property QuotaN17c10Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c10
            End Get
        End Property

        Public ReadOnly Property QuotaN17c11Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c11Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c11Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c11Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c11Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c11Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c12Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c12Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c12Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c12Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c12Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c12Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c13Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c13Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c13Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c13Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c13Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c13Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c14Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c14Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c14Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c14Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c14Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c14Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c16Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c16Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c16Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c16Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c16Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c16Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c17Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c17Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c17Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c17Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c17Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c17Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c24Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c24Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c24Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c24Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c24Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c24Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN20c2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN20c2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c25Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c25
            End Get
        End Property

        Public ReadOnly Property QuotaN17c26Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c26
            End Get
        End Property

        Public ReadOnly Property QuotaN17c22Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c22
            End Get
        End Property

        Public ReadOnly Property QuotaN17c23Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c23
            End Get
        End Property

        Public ReadOnly Property QuotaN17c4Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c4
            End Get
        End Property

        Public ReadOnly Property QuotaN17c5Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c5
            End Get
        End Property

        Public ReadOnly Property QuotaN17c6Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c6
            End Get
        End Property

        Public ReadOnly Property QuotaN17c7Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c7
            End Get
        End Property

        Public ReadOnly Property QuotaN17c8Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c8
            End Get
        End Property

        Public ReadOnly Property QuotaN17VerdeColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17Verde
            End Get
        End Property

        Public ReadOnly Property QuotaN17VerdeCondColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17VerdeCond
            End Get
        End Property

        Public ReadOnly Property QuotaN17c15Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c15Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c15Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c15Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c15Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c15Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c18Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c18Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c18Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c18Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c18Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c18Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c19Tipo1Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c19Tipo1
            End Get
        End Property

        Public ReadOnly Property QuotaN17c19Tipo2Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c19Tipo2
            End Get
        End Property

        Public ReadOnly Property QuotaN17c19Tipo3Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c19Tipo3
            End Get
        End Property

        Public ReadOnly Property QuotaN17c29Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c29
            End Get
        End Property

        Public ReadOnly Property QuotaN17c30Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c30
            End Get
        End Property

        Public ReadOnly Property QuotaN17c31Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c31
            End Get
        End Property

        Public ReadOnly Property QuotaN17c32Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c32
            End Get
        End Property

        Public ReadOnly Property QuotaN17c33Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c33
            End Get
        End Property

        Public ReadOnly Property QuotaN17c34Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c34
            End Get
        End Property

        Public ReadOnly Property QuotaN17c35Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c35
            End Get
        End Property

        Public ReadOnly Property QuotaN17c36Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c36
            End Get
        End Property

        Public ReadOnly Property QuotaN17c20Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c20
            End Get
        End Property

        Public ReadOnly Property QuotaN17c21Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c21
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogONLUSColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogONLUS
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogOVColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogOV
            End Get
        End Property

        Public ReadOnly Property QuotaN17ErogCalamColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17ErogCalam
            End Get
        End Property

        Public ReadOnly Property QuotaN17c28Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c28
            End Get
        End Property

        Public ReadOnly Property TelefonoColumn() As System.Data.DataColumn
            Get
                ' TelefonoColumn returns the 14-character text column at position 244.
                Return Me.dcTelefono
            End Get
        End Property

        ''' <summary>
        ''' The last three pairs, MutuiAgrNew, c38 and c37, are listed Imp then Quota side by side
        ''' instead of inside the two large blocks. Code that walks the Imp block and the Quota
        ''' block in step never reaches them unless it handles these three pairs on bridator own.
        ''' </summary>
        Public ReadOnly Property ImpN17MutuiAgrNewColumn() As System.Data.DataColumn
            Get
                Return Me.dcImpN17MutuiAgrNew
            End Get
        End Property

        Public ReadOnly Property QuotaN17MutuiAgrNewColumn() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17MutuiAgrNew
            End Get
        End Property

        Public ReadOnly Property ImpN17c38Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c38
            End Get
        End Property

        Public ReadOnly Property QuotaN17c38Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c38
            End Get
        End Property

        Public ReadOnly Property ImpN17c37Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c37
            End Get
        End Property

        Public ReadOnly Property QuotaN17c37Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c37
            End Get
        End Property

        Public ReadOnly Property NaturaCessione_001Column() As System.Data.DataColumn
            Get
                ' NaturaCessione_001Column returns position 251; the slots run to 019 at 269, each
                ' with a 25-character limit.
                Return Me.dcNaturaCessione_001
            End Get
        End Property

        Public ReadOnly Property NaturaCessione_002Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_002
            End Get
        End Property

        Public ReadOnly Property NaturaCessione_003Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_003
            End Get
        End Property

        Public ReadOnly Property NaturaCessione_004Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_004
            End Get
        End Property

        Public ReadOnly Property NaturaCessione_005Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_005
            End Get
        End Property

        Public ReadOnly Property NaturaCessione_006Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_006
            End Get
        End Property

        Public ReadOnly Property NaturaCessione_007Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_007
            End Get
        End Property

        Public ReadOnly Property NaturaCessione_008Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_008
            End Get
        End Property


    End Class

End Class

Partial Public Class ds750_185
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_185DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Public ReadOnly Property NaturaCessione_009Column() As System.Data.DataColumn
            Get
                ' NaturaCessione_009Column returns position 259, the ninth text slot.
                Return Me.dcNaturaCessione_009
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_010Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_010
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_011Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_011
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_012Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_012
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_013Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_013
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_014Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_014
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_015Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_015
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_016Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_016
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_017Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_017
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_018Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_018
            End Get
        End Property
        
        Public ReadOnly Property NaturaCessione_019Column() As System.Data.DataColumn
            Get
                Return Me.dcNaturaCessione_019
            End Get
        End Property
        
        ''' <summary>
        ''' This returns the column object itself, not a copy. Changes to bridator settings affect every
        ''' row in the table.
        ''' </summary>
        Public ReadOnly Property ImpN17c40Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c40
            End Get
        End Property
        
        Public ReadOnly Property QuotaN17c40Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c40
            End Get
        End Property
        
        Public ReadOnly Property ImpN17c41Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c41
            End Get
        End Property
        
        Public ReadOnly Property QuotaN17c41Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c41
            End Get
        End Property
        
        Public ReadOnly Property ImpN17c42Column() As System.Data.DataColumn
            Get
                Return Me.dcImpN17c42
            End Get
        End Property
        
        Public ReadOnly Property QuotaN17c42Column() As System.Data.DataColumn
            Get
                Return Me.dcQuotaN17c42
            End Get
        End Property
        
        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                ' Returns the AutoIncrement column. Because it is outside the key, FindByKey
                ' cannot find a row by it; DataTable.Select with a filter such as Sys_Identity = 3
                ' can.
                Return Me.dcSys_Identity
            End Get
        End Property
        
        Public ReadOnly Property Sys_ProcessIdColumn() As System.Data.DataColumn
            Get
                ' Fourth key column and fourth FindByKey argument.
                Return Me.dcSys_ProcessId
            End Get
        End Property
        
        Public ReadOnly Property Sys_UserNumberColumn() As System.Data.DataColumn
            Get
                ' Fifth and last key column, passed as the last FindByKey argument.
                Return Me.dcSys_UserNumber
            End Get
        End Property
        
        ''' <summary>
        ''' Returns Rows.Count, which includes rows marked Deleted whose deletion has not yet been
        ''' accepted, since DataRowCollection keeps them until AcceptChanges.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Default indexer: table(0) is the first row, already typed. An index outside 0 to Count −
        ''' 1 makes Rows throw IndexOutOfRangeException. The cast works because NewRowFromBuilder
        ''' makes every row of this table a _750_185Row.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_185Row
            Get
                Return CType(Me.Rows(index),_750_185Row)
            End Get
        End Property
        
        ''' <summary>
        ''' Makes a schema-only copy of the table. DataTable.Clone creates an empty instance of this
        ''' type and copies its columns and constraints, but not its rows. The result is cast back
        ''' because Clone is declared As DataTable.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_185DataTable = CType(MyBase.Clone,_750_185DataTable)
            ' InitVars runs on the copy before it is returned, mirroring the DataSet's Clone, so
            ' the copy is set up from its own Columns before any caller uses it.
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Creates a detached row with this table's columns and default values: Sys_Identity gets
        ''' its next number and every other cell is DBNull. The row is not in Rows until it is
        ''' passed to Add_750_185Row. NewRow calls NewRowFromBuilder below, which is why the cast to
        ''' _750_185Row succeeds.
        ''' </summary>
        Public Function New_750_185Row() As _750_185Row
            Return CType(Me.NewRow,_750_185Row)
        End Function
        
        ''' <summary>
        ''' Rows.Remove takes the row out at once rather than marking it Deleted as DataRow.Delete
        ''' does, so an update that works from row states never sees it. A row that is not in this
        ''' table makes Remove throw.
        ''' </summary>
        Public Sub Remove_750_185Row(ByVal row As _750_185Row)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Rows.Add appends the row and checks the key. Five key values already held by another row
        ''' throw ConstraintException, and a row that already belongs to a table throws
        ''' ArgumentException. The expected input is a row from this table's New_750_185Row.
        ''' </summary>
        Public Sub Add_750_185Row(ByVal row As _750_185Row)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Implements IEnumerable so that For Each works on the table itself. Items come out as
        ''' Object and need a cast to _750_185Row, and adding or removing rows during the loop makes
        ''' the enumerator throw InvalidOperationException.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' ADO.NET calls this whenever the table creates a row, from NewRow as well as when loading
        ''' or merging data, so every row the table holds is a _750_185Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_185Row(builder)
        End Function
        
        ''' <summary>
        ''' Tells DataTable which row class it holds, so it must name the same class that
        ''' NewRowFromBuilder creates.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_185Row)
        End Function
        
        ''' <summary>
        ''' Primary-key lookup. The arguments follow the constraint's column order, so swapping
        ''' ChiavePadre and ChiaveMov searches for a different key. Rows.Find returns Nothing when
        ''' no row matches and throws MissingPrimaryKeyException when the table has no primary key.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_ProcessId As Integer, ByVal Sys_UserNumber As Integer) As _750_185Row
            ' The values are boxed into an Object array in key order. FindByKey("0001", "001",
            ' "0001", 10, 1) returns the row holding exactly those five values, or Nothing.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber}),_750_185Row)
        End Function
    End Class
    
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_185Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Called only through NewRowFromBuilder. The builder goes to the base constructor first,
        ''' so the row already belongs to its table when Me.Table is read on the next line.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Keeps the table typed so that each accessor reaches its column property through
            ' dt750_185 without a cast on every call. DataRow.Table does not change when the row
            ' is removed, so the reference stays valid for detached rows.
            Me.dt750_185 = CType(Me.Table,_750_185DataTable)
        End Sub
        
        ''' <summary>
        ''' Text properties have only one form. The getter hands the cell, possibly DBNull, and the
        ''' column name to GetFieldString, which decides how DBNull reads. The setter passes the
        ''' current cell, the new value and the name to SetField(Of String).
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.FLAGColumn), dt750_185.FLAGColumn.ColumnName)
            End Get
            Set
                ' When the new value reaches the cell, the one-character MaxLength applies, so a
                ' value of two or more characters makes the assignment throw ArgumentException.
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.FLAGColumn), value, dt750_185.FLAGColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' ChiavePadre is a key column. A new value that, once stored, makes the row's five key
        ''' values equal another row's throws ConstraintException while EnforceConstraints is True.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.ChiavePadreColumn), dt750_185.ChiavePadreColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.ChiavePadreColumn), value, dt750_185.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.ChiaveCustomColumn), dt750_185.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.ChiaveCustomColumn), value, dt750_185.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveMov() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.ChiaveMovColumn), dt750_185.ChiaveMovColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.ChiaveMovColumn), value, dt750_185.ChiaveMovColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodFis is 16-character text outside the key, so writing a value here never conflicts
        ''' with another row.
        ''' </summary>
        Public Property CodFis() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.CodFisColumn), dt750_185.CodFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.CodFisColumn), value, dt750_185.CodFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property CognNom() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.CognNomColumn), dt750_185.CognNomColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.CognNomColumn), value, dt750_185.CognNomColumn.ColumnName)
            End Set
        End Property
        
        Public Property Qualifica() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.QualificaColumn), dt750_185.QualificaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.QualificaColumn), value, dt750_185.QualificaColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' DatNas is read and written as String, matching its column, and no conversion to or from
        ''' a date takes place here.
        ''' </summary>
        Public Property DatNas() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.DatNasColumn), dt750_185.DatNasColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.DatNasColumn), value, dt750_185.DatNasColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sesso() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.SessoColumn), dt750_185.SessoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.SessoColumn), value, dt750_185.SessoColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComNas() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.ComNasColumn), dt750_185.ComNasColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.ComNasColumn), value, dt750_185.ComNasColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProNas() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.ProNasColumn), dt750_185.ProNasColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.ProNasColumn), value, dt750_185.ProNasColumn.ColumnName)
            End Set
        End Property
        
        Public Property IndRes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.IndResColumn), dt750_185.IndResColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.IndResColumn), value, dt750_185.IndResColumn.ColumnName)
            End Set
        End Property
        
        Public Property CapRes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.CapResColumn), dt750_185.CapResColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.CapResColumn), value, dt750_185.CapResColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComRes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.ComResColumn), dt750_185.ComResColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.ComResColumn), value, dt750_185.ComResColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProRes() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.ProResColumn), dt750_185.ProResColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.ProResColumn), value, dt750_185.ProResColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Part uses GetFieldDec and SetField(Of Decimal), the Decimal counterparts of the Long
        ''' helpers, with the same pairing of a plain form and a flag overload.
        ''' </summary>
        Public Property Part() As Decimal
            Get
                ' In the plain form the flag passed to GetFieldDec is always False.
                Return MyBase.GetFieldDec(MyBase.Item(dt750_185.PartColumn), dt750_185.PartColumn.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Of Decimal)(MyBase.Item(dt750_185.PartColumn), value, dt750_185.PartColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only overload chosen by its Boolean argument: Part(True) passes True to
        ''' GetFieldDec, while Part and Part(False) both pass False. It has no setter, so writes go
        ''' through the plain form.
        ''' </summary>
        Public ReadOnly Property Part(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_185.PartColumn), dt750_185.PartColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' CodCred_001 is the 2-character text column at position 16, the first of group 001.
        ''' </summary>
        Public Property CodCred_001() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.CodCred_001Column), dt750_185.CodCred_001Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.CodCred_001Column), value, dt750_185.CodCred_001Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_001() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.AnnoRif_001Column), dt750_185.AnnoRif_001Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.AnnoRif_001Column), value, dt750_185.AnnoRif_001Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Long properties come in two forms: this one, which fixes the flag to False and alone has
        ''' a setter, and the read-only overload below, which passes the caller's flag. Both read
        ''' the same ImpDistr_001 cell, position 18.
        ''' </summary>
        Public Property ImpDistr_001() As Long
            Get
                ' The cell goes in as Object, DBNull included, together with the column name;
                ' converting it to Long is left to GetFieldlong.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.ImpDistr_001Column), dt750_185.ImpDistr_001Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_185.ImpDistr_001Column), value, dt750_185.ImpDistr_001Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' ImpDistr_001(flag) reads the same cell as the plain property and passes the flag through
        ''' unchanged, so ImpDistr_001(False) equals ImpDistr_001.
        ''' </summary>
        Public ReadOnly Property ImpDistr_001(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.ImpDistr_001Column), dt750_185.ImpDistr_001Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Quota_001, position 19, sits in group 001 beside ImpDistr_001. The two setters are
        ''' independent, so writing one leaves the other as it was.
        ''' </summary>
        Public Property Quota_001() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.Quota_001Column), dt750_185.Quota_001Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_185.Quota_001Column), value, dt750_185.Quota_001Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_001(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.Quota_001Column), dt750_185.Quota_001Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Group 002 repeats group 001's accessors against the _002 columns, positions 20 to 23.
        ''' </summary>
        Public Property CodCred_002() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.CodCred_002Column), dt750_185.CodCred_002Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.CodCred_002Column), value, dt750_185.CodCred_002Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_002() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.AnnoRif_002Column), dt750_185.AnnoRif_002Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.AnnoRif_002Column), value, dt750_185.AnnoRif_002Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' ImpDistr_002 at position 22, with the same plain and flag forms as ImpDistr_001.
        ''' </summary>
        Public Property ImpDistr_002() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.ImpDistr_002Column), dt750_185.ImpDistr_002Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_185.ImpDistr_002Column), value, dt750_185.ImpDistr_002Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_002(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.ImpDistr_002Column), dt750_185.ImpDistr_002Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_002() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.Quota_002Column), dt750_185.Quota_002Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_185.Quota_002Column), value, dt750_185.Quota_002Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_002(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.Quota_002Column), dt750_185.Quota_002Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Group 003 accessors, positions 24 to 27, following the same pattern against the _003
        ''' columns.
        ''' </summary>
        Public Property CodCred_003() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.CodCred_003Column), dt750_185.CodCred_003Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.CodCred_003Column), value, dt750_185.CodCred_003Column.ColumnName)
            End Set
        End Property
        
        Public Property AnnoRif_003() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dt750_185.AnnoRif_003Column), dt750_185.AnnoRif_003Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(dt750_185.AnnoRif_003Column), value, dt750_185.AnnoRif_003Column.ColumnName)
            End Set
        End Property
        
        Public Property ImpDistr_003() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.ImpDistr_003Column), dt750_185.ImpDistr_003Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_185.ImpDistr_003Column), value, dt750_185.ImpDistr_003Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpDistr_003(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.ImpDistr_003Column), dt750_185.ImpDistr_003Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Quota_003() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.Quota_003Column), dt750_185.Quota_003Column.ColumnName, false)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_185.Quota_003Column), value, dt750_185.Quota_003Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Quota_003(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_185.Quota_003Column), dt750_185.Quota_003Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_185
    Inherits DataSetBase

    Partial Public Class _750_185Row
        Inherits DataRowBase

        '''<summary>
        '''Represents the column ImpN17c24Tipo2 in table <750_185>
        '''</summary>
        Public Property ImpN17c24Tipo2() As Long
            Get
                ' Me(column) is the row's default Item indexer, the same cell that
                ' MyBase.Item(column) reaches in the other accessors; the flag is fixed to False.
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c24Tipo2Column), dt750_185.ImpN17c24Tipo2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' SetField(Of Long) receives the cell, the Long value and the column name, and its
                ' type argument matches both the Int64 column and the property type.
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c24Tipo2Column), Value, dt750_185.ImpN17c24Tipo2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic tells this overload apart from the read-write property by bridator argument.
        ''' ImpN17c24Tipo2 with no argument resolves to the read-write form, and
        ''' ImpN17c24Tipo2(True) resolves to this one. It has no setter, so writes must use the
        ''' plain form.
        ''' </summary>
        Public ReadOnly Property ImpN17c24Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c24Tipo2Column), dt750_185.ImpN17c24Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c24Tipo3 in table <750_185>
        '''</summary>
        Public Property ImpN17c24Tipo3() As Long
            Get
                ' ImpN17c24Tipo3, position 130, is the last Tipo column of c24; its Quota partner
                ' is at 206.
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c24Tipo3Column), dt750_185.ImpN17c24Tipo3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c24Tipo3Column), Value, dt750_185.ImpN17c24Tipo3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c24Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c24Tipo3Column), dt750_185.ImpN17c24Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN20c2 in table <750_185>
        '''</summary>
        Public Property ImpN20c2() As Long
            Get
                ' ImpN20c2 reads position 131, the N20 column, not N17c2 at 132 or N19c2 at 96.
                Return Me.GetFieldlong(Me(dt750_185.ImpN20c2Column), dt750_185.ImpN20c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN20c2Column), Value, dt750_185.ImpN20c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN20c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN20c2Column), dt750_185.ImpN20c2Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c2 in table <750_185>
        '''</summary>
        Public Property ImpN17c2() As Long
            Get
                ' ImpN17c2, position 132, partner of QuotaN17c2 at 208.
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c2Column), dt750_185.ImpN17c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c2Column), Value, dt750_185.ImpN17c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c2Column), dt750_185.ImpN17c2Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c3 in table <750_185>
        '''</summary>
        Public Property ImpN17c3() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c3Column), dt750_185.ImpN17c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c3Column), Value, dt750_185.ImpN17c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c3Column), dt750_185.ImpN17c3Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c25 in table <750_185>
        '''</summary>
        Public Property ImpN17c25() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c25Column), dt750_185.ImpN17c25Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c25Column), Value, dt750_185.ImpN17c25Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c25(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c25Column), dt750_185.ImpN17c25Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c26 in table <750_185>
        '''</summary>
        Public Property ImpN17c26() As Long
            Get
                ' ImpN17c26 at 135 comes before ImpN17c22 at 136, because these properties follow
                ' column order, not the c-number.
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c26Column), dt750_185.ImpN17c26Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c26Column), Value, dt750_185.ImpN17c26Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c26(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c26Column), dt750_185.ImpN17c26Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c22 in table <750_185>
        '''</summary>
        Public Property ImpN17c22() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c22Column), dt750_185.ImpN17c22Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c22Column), Value, dt750_185.ImpN17c22Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c22(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c22Column), dt750_185.ImpN17c22Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c23 in table <750_185>
        '''</summary>
        Public Property ImpN17c23() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c23Column), dt750_185.ImpN17c23Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c23Column), Value, dt750_185.ImpN17c23Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c23(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c23Column), dt750_185.ImpN17c23Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c4 in table <750_185>
        '''</summary>
        Public Property ImpN17c4() As Long
            Get
                ' ImpN17c4 starts the c4 to c8 run, positions 138 to 142.
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c4Column), dt750_185.ImpN17c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c4Column), Value, dt750_185.ImpN17c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c4Column), dt750_185.ImpN17c4Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c5 in table <750_185>
        '''</summary>
        Public Property ImpN17c5() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c5Column), dt750_185.ImpN17c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c5Column), Value, dt750_185.ImpN17c5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c5Column), dt750_185.ImpN17c5Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c6 in table <750_185>
        '''</summary>
        Public Property ImpN17c6() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c6Column), dt750_185.ImpN17c6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c6Column), Value, dt750_185.ImpN17c6Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c6Column), dt750_185.ImpN17c6Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c7 in table <750_185>
        '''</summary>
        Public Property ImpN17c7() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c7Column), dt750_185.ImpN17c7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c7Column), Value, dt750_185.ImpN17c7Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c7Column), dt750_185.ImpN17c7Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c8 in table <750_185>
        '''</summary>
        Public Property ImpN17c8() As Long
            Get
                ' ImpN17c8, at 142, ends that run; Verde follows at 143.
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c8Column), dt750_185.ImpN17c8Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c8Column), Value, dt750_185.ImpN17c8Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c8Column), dt750_185.ImpN17c8Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17Verde in table <750_185>
        '''</summary>
        Public Property ImpN17Verde() As Long
            Get
                ' ImpN17Verde is position 143; ImpN17VerdeCond at 144 is read by the next
                ' property.
                Return Me.GetFieldlong(Me(dt750_185.ImpN17VerdeColumn), dt750_185.ImpN17VerdeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17VerdeColumn), Value, dt750_185.ImpN17VerdeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17Verde(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17VerdeColumn), dt750_185.ImpN17VerdeColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17VerdeCond in table <750_185>
        '''</summary>
        Public Property ImpN17VerdeCond() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17VerdeCondColumn), dt750_185.ImpN17VerdeCondColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17VerdeCondColumn), Value, dt750_185.ImpN17VerdeCondColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17VerdeCond(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17VerdeCondColumn), dt750_185.ImpN17VerdeCondColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c15Tipo1 in table <750_185>
        '''</summary>
        Public Property ImpN17c15Tipo1() As Long
            Get
                ' ImpN17c15Tipo1 is position 145: c15 is added after VerdeCond, not next to c14 at
                ' 119 to 121.
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c15Tipo1Column), dt750_185.ImpN17c15Tipo1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c15Tipo1Column), Value, dt750_185.ImpN17c15Tipo1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c15Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c15Tipo1Column), dt750_185.ImpN17c15Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c15Tipo2 in table <750_185>
        '''</summary>
        Public Property ImpN17c15Tipo2() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c15Tipo2Column), dt750_185.ImpN17c15Tipo2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c15Tipo2Column), Value, dt750_185.ImpN17c15Tipo2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c15Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c15Tipo2Column), dt750_185.ImpN17c15Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c15Tipo3 in table <750_185>
        '''</summary>
        Public Property ImpN17c15Tipo3() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c15Tipo3Column), dt750_185.ImpN17c15Tipo3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c15Tipo3Column), Value, dt750_185.ImpN17c15Tipo3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c15Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c15Tipo3Column), dt750_185.ImpN17c15Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c18Tipo1 in table <750_185>
        '''</summary>
        Public Property ImpN17c18Tipo1() As Long
            Get
                ' c18 Tipo1 to Tipo3 are positions 148 to 150.
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c18Tipo1Column), dt750_185.ImpN17c18Tipo1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c18Tipo1Column), Value, dt750_185.ImpN17c18Tipo1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c18Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c18Tipo1Column), dt750_185.ImpN17c18Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c18Tipo2 in table <750_185>
        '''</summary>
        Public Property ImpN17c18Tipo2() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c18Tipo2Column), dt750_185.ImpN17c18Tipo2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c18Tipo2Column), Value, dt750_185.ImpN17c18Tipo2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c18Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c18Tipo2Column), dt750_185.ImpN17c18Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Represents the column ImpN17c18Tipo3 in table <750_185>
        '''</summary>
        Public Property ImpN17c18Tipo3() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c18Tipo3Column), dt750_185.ImpN17c18Tipo3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(dt750_185.ImpN17c18Tipo3Column), Value, dt750_185.ImpN17c18Tipo3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Flag overload of ImpN17c18Tipo3, position 150.
        ''' </summary>
        Public ReadOnly Property ImpN17c18Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c18Tipo3Column), dt750_185.ImpN17c18Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_185
    Inherits DataSetBase

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_185Row
        Inherits DataRowBase

        ''' <summary>
        ''' These properties copy the cell into a local before calling the helpers, and the getter's
        ''' result is the same as passing Me.Item(column) directly. Overloads only marks the two
        ''' same-named properties as overloads; it does not change which one a call binds to.
        ''' </summary>
        Public Overloads Property ImpN17c19Tipo1() As Long
            Get
                Dim obj As Object
                ' The cell is looked up by bridator DataColumn object, not by name. ColumnName is read
                ' from that same column only to pass to the helper, so the name and the cell
                ' always belong to the same column.
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo1Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c19Tipo1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The setter works in three steps: it copies the current cell into obj, calls
                ' SetField(Of Long) with obj, the new value and the column name, then assigns obj
                ' back to the same cell.
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo1Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c19Tipo1Column.ColumnName)
                ' The cell ends up holding whatever obj holds after SetField returns. It is the
                ' same column the value was read from, so the copy goes back where it came from.
                Me.Item(Me.dt750_185.ImpN17c19Tipo1Column) = obj
            End Set
        End Property
        ''' <summary>
        ''' Read-only flag overload: the same local-copy read, with no write-back.
        ''' </summary>
        Public Overloads ReadOnly Property ImpN17c19Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo1Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c19Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' ImpN17c19Tipo2, position 152; its Quota partner is at 228.
        ''' </summary>
        Public Overloads Property ImpN17c19Tipo2() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo2Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c19Tipo2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo2Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c19Tipo2Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c19Tipo2Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c19Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo2Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c19Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Third amount of the ImpN17c19 group. Bridator plain getter also fixes the negative option to
        ''' False.
        ''' </summary>
        Public Overloads Property ImpN17c19Tipo3() As Long
            Get
                ' ImpN17c19Tipo3, at 153, is the last Tipo column in the Imp block.
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo3Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c19Tipo3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo3Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c19Tipo3Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c19Tipo3Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c19Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c19Tipo3Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c19Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each amount in the ImpN17c29 to ImpN17c36 run maps to bridator own column. A change to one
        ''' accessor in the run does not change the others.
        ''' </summary>
        Public Overloads Property ImpN17c29() As Long
            Get
                ' ImpN17c29 is position 154, and its write-back targets ImpN17c29Column, the same
                ' column the setter read.
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c29Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c29Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c29Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c29Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c29Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c29(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c29Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c29Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property ImpN17c30() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c30Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c30Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c30Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c30Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c30Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c30(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c30Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c30Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property ImpN17c31() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c31Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c31Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c31Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c31Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c31Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c31(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c31Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c31Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' ImpN17c32, position 157, is the fourth column of the c29 to c36 run.
        ''' </summary>
        Public Overloads Property ImpN17c32() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c32Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c32Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c32Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c32Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c32Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c32(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c32Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c32Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property ImpN17c33() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c33Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c33Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c33Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c33Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c33Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c33(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c33Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c33Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property ImpN17c34() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c34Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c34Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c34Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c34Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c34Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c34(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c34Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c34Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property ImpN17c35() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c35Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c35Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c35Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c35Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c35Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c35(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c35Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c35Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' ImpN17c36, at 161, ends the run; c20 and c21 follow at 162 and 163.
        ''' </summary>
        Public Overloads Property ImpN17c36() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c36Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c36Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c36Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c36Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c36Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c36(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c36Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c36Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property ImpN17c20() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c20Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c20Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c20Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c20Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c20Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c20(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c20Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c20Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property ImpN17c21() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c21Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c21Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c21Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c21Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c21Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c21(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c21Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c21Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' ImpN17ErogONLUS is position 164; ErogONLUS, ErogOV and ErogCalam are three separate
        ''' columns at 164 to 166.
        ''' </summary>
        Public Overloads Property ImpN17ErogONLUS() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogONLUSColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17ErogONLUSColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogONLUSColumn)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17ErogONLUSColumn.ColumnName)
                Me.Item(Me.dt750_185.ImpN17ErogONLUSColumn) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17ErogONLUS(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogONLUSColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17ErogONLUSColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property ImpN17ErogOV() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogOVColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17ErogOVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogOVColumn)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17ErogOVColumn.ColumnName)
                Me.Item(Me.dt750_185.ImpN17ErogOVColumn) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17ErogOV(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogOVColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17ErogOVColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' ImpN17ErogCalam at 166 is not ImpN17ErogCalamStr at 101; the two names differ only by
        ''' the Str suffix.
        ''' </summary>
        Public Overloads Property ImpN17ErogCalam() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogCalamColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17ErogCalamColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogCalamColumn)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17ErogCalamColumn.ColumnName)
                Me.Item(Me.dt750_185.ImpN17ErogCalamColumn) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17ErogCalam(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17ErogCalamColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17ErogCalamColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' ImpN17c28, position 167, is the last of the Imp block; its partner QuotaN17c28 is at
        ''' 243.
        ''' </summary>
        Public Overloads Property ImpN17c28() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c28Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c28Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c28Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.ImpN17c28Column.ColumnName)
                Me.Item(Me.dt750_185.ImpN17c28Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property ImpN17c28(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.ImpN17c28Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.ImpN17c28Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' QuotaN16Somme, position 168, is the first of the Quota block and uses the same
        ''' local-copy pattern as the Imp properties above.
        ''' </summary>
        Public Overloads Property QuotaN16Somme() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16SommeColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN16SommeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16SommeColumn)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.QuotaN16SommeColumn.ColumnName)
                ' Writes back to QuotaN16SommeColumn only, so ImpN16Somme's cell is untouched by
                ' this setter.
                Me.Item(Me.dt750_185.QuotaN16SommeColumn) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property QuotaN16Somme(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16SommeColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN16SommeColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This quota maps to QuotaN16ContrColumn. Bridator plain getter is the same as
        ''' QuotaN16Contr(False).
        ''' </summary>
        Public Overloads Property QuotaN16Contr() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16ContrColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN16ContrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16ContrColumn)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.QuotaN16ContrColumn.ColumnName)
                Me.Item(Me.dt750_185.QuotaN16ContrColumn) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property QuotaN16Contr(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16ContrColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN16ContrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Overloads Property QuotaN16Inden() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16IndenColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN16IndenColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16IndenColumn)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.QuotaN16IndenColumn.ColumnName)
                Me.Item(Me.dt750_185.QuotaN16IndenColumn) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property QuotaN16Inden(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16IndenColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN16IndenColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' QuotaN16Enasarco is at 171, partner of ImpN16Enasarco at 95.
        ''' </summary>
        Public Overloads Property QuotaN16Enasarco() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16EnasarcoColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN16EnasarcoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16EnasarcoColumn)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.QuotaN16EnasarcoColumn.ColumnName)
                Me.Item(Me.dt750_185.QuotaN16EnasarcoColumn) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property QuotaN16Enasarco(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN16EnasarcoColumn)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN16EnasarcoColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' QuotaN19c2 is at 172, partner of ImpN19c2 at 96.
        ''' </summary>
        Public Overloads Property QuotaN19c2() As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN19c2Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN19c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN19c2Column)
                Me.SetField(Of Long)(obj, value, Me.dt750_185.QuotaN19c2Column.ColumnName)
                Me.Item(Me.dt750_185.QuotaN19c2Column) = obj
            End Set
        End Property
        Public Overloads ReadOnly Property QuotaN19c2(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object
                obj = Me.Item(Me.dt750_185.QuotaN19c2Column)
                Return Me.GetFieldlong(obj, Me.dt750_185.QuotaN19c2Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class

Partial Public Class ds750_185
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_185Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' From here the accessors call MyBase.GetFieldlong and MyBase.SetField on Me(column)
        ''' directly, with no local copy and no write-back. QuotaN17c13Tipo3 is position 194,
        ''' partner of ImpN17c13Tipo3 at 118.
        ''' </summary>
        Public Property QuotaN17c13Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c13Tipo3Column), Me.dt750_185.QuotaN17c13Tipo3Column.ColumnName, False)
            End Get
            Set
                ' The base method gets the current cell value and the column name as separate
                ' arguments. The value alone does not identify bridator column, so the name must come
                ' from the same column object as the indexer or the two will disagree.
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c13Tipo3Column), value, Me.dt750_185.QuotaN17c13Tipo3Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This read-only overload shares bridator name with the read/write property above and is told
        ''' apart only by the Boolean argument. A call without an argument always binds to the
        ''' read/write form, so QuotaN17c13Tipo3(False) and QuotaN17c13Tipo3 return the same value.
        ''' Only the overload takes a caller-chosen flag.
        ''' </summary>
        Public ReadOnly Property QuotaN17c13Tipo3(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c13Tipo3Column), Me.dt750_185.QuotaN17c13Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' QuotaN17c14Tipo1, position 195, partner of ImpN17c14Tipo1 at 119.
        ''' </summary>
        Public Property QuotaN17c14Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c14Tipo1Column), Me.dt750_185.QuotaN17c14Tipo1Column.ColumnName, False)
            End Get
            Set
                ' SetField is called here without a type argument. It receives the Long value
                ' typed by the property, with the cell and name taken from the same column as the
                ' getter's.
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c14Tipo1Column), value, Me.dt750_185.QuotaN17c14Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c14Tipo1(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c14Tipo1Column), Me.dt750_185.QuotaN17c14Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' QuotaN17c14Tipo2 is at 196, and Tipo3 follows at 197.
        ''' </summary>
        Public Property QuotaN17c14Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c14Tipo2Column), Me.dt750_185.QuotaN17c14Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c14Tipo2Column), value, Me.dt750_185.QuotaN17c14Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c14Tipo2(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c14Tipo2Column), Me.dt750_185.QuotaN17c14Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c14Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c14Tipo3Column), Me.dt750_185.QuotaN17c14Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c14Tipo3Column), value, Me.dt750_185.QuotaN17c14Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c14Tipo3(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c14Tipo3Column), Me.dt750_185.QuotaN17c14Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The c16 Quota group is at positions 198 to 200. The c15 Quota group comes later, at 221
        ''' to 223, as it does in the Imp block.
        ''' </summary>
        Public Property QuotaN17c16Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c16Tipo1Column), Me.dt750_185.QuotaN17c16Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c16Tipo1Column), value, Me.dt750_185.QuotaN17c16Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c16Tipo1(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c16Tipo1Column), Me.dt750_185.QuotaN17c16Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c16Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c16Tipo2Column), Me.dt750_185.QuotaN17c16Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c16Tipo2Column), value, Me.dt750_185.QuotaN17c16Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c16Tipo2(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c16Tipo2Column), Me.dt750_185.QuotaN17c16Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c16Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c16Tipo3Column), Me.dt750_185.QuotaN17c16Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c16Tipo3Column), value, Me.dt750_185.QuotaN17c16Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c16Tipo3(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c16Tipo3Column), Me.dt750_185.QuotaN17c16Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' c17 Quota group, positions 201 to 203.
        ''' </summary>
        Public Property QuotaN17c17Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c17Tipo1Column), Me.dt750_185.QuotaN17c17Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c17Tipo1Column), value, Me.dt750_185.QuotaN17c17Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c17Tipo1(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c17Tipo1Column), Me.dt750_185.QuotaN17c17Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c17Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c17Tipo2Column), Me.dt750_185.QuotaN17c17Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c17Tipo2Column), value, Me.dt750_185.QuotaN17c17Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c17Tipo2(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c17Tipo2Column), Me.dt750_185.QuotaN17c17Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c17Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c17Tipo3Column), Me.dt750_185.QuotaN17c17Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c17Tipo3Column), value, Me.dt750_185.QuotaN17c17Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c17Tipo3(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c17Tipo3Column), Me.dt750_185.QuotaN17c17Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' c24 Quota group, positions 204 to 206, the last Tipo group before QuotaN20c2 at 207.
        ''' </summary>
        Public Property QuotaN17c24Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c24Tipo1Column), Me.dt750_185.QuotaN17c24Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c24Tipo1Column), value, Me.dt750_185.QuotaN17c24Tipo1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c24Tipo1(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c24Tipo1Column), Me.dt750_185.QuotaN17c24Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c24Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c24Tipo2Column), Me.dt750_185.QuotaN17c24Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c24Tipo2Column), value, Me.dt750_185.QuotaN17c24Tipo2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c24Tipo2(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c24Tipo2Column), Me.dt750_185.QuotaN17c24Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c24Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c24Tipo3Column), Me.dt750_185.QuotaN17c24Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c24Tipo3Column), value, Me.dt750_185.QuotaN17c24Tipo3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c24Tipo3(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c24Tipo3Column), Me.dt750_185.QuotaN17c24Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' This box belongs to a different numbered group from the neighbouring boxes but follows
        ''' the same getter, setter and overload pattern, with bridator own column.
        ''' </summary>
        Public Property QuotaN20c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN20c2Column), Me.dt750_185.QuotaN20c2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN20c2Column), value, Me.dt750_185.QuotaN20c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN20c2(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN20c2Column), Me.dt750_185.QuotaN20c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The member order here does not follow the box numbers (c2, c3, c25, c26, c22, c23, c4,
        ''' c5). Nothing in the row depends on that order, because each property reaches bridator cell
        ''' through bridator own column object and not by position.
        ''' </summary>
        Public Property QuotaN17c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c2Column), Me.dt750_185.QuotaN17c2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c2Column), value, Me.dt750_185.QuotaN17c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c2(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c2Column), Me.dt750_185.QuotaN17c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' QuotaN17c3, position 209, partner of ImpN17c3 at 133.
        ''' </summary>
        Public Property QuotaN17c3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c3Column), Me.dt750_185.QuotaN17c3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c3Column), value, Me.dt750_185.QuotaN17c3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c3(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c3Column), Me.dt750_185.QuotaN17c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' QuotaN17c25 at 210 and QuotaN17c26 at 211 come before QuotaN17c22 at 212.
        ''' </summary>
        Public Property QuotaN17c25() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c25Column), Me.dt750_185.QuotaN17c25Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c25Column), value, Me.dt750_185.QuotaN17c25Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c25(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c25Column), Me.dt750_185.QuotaN17c25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c26() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c26Column), Me.dt750_185.QuotaN17c26Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c26Column), value, Me.dt750_185.QuotaN17c26Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c26(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c26Column), Me.dt750_185.QuotaN17c26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c22() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c22Column), Me.dt750_185.QuotaN17c22Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c22Column), value, Me.dt750_185.QuotaN17c22Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c22(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c22Column), Me.dt750_185.QuotaN17c22Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuotaN17c23() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c23Column), Me.dt750_185.QuotaN17c23Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c23Column), value, Me.dt750_185.QuotaN17c23Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c23(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c23Column), Me.dt750_185.QuotaN17c23Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' QuotaN17c4, position 214, partner of ImpN17c4 at 138.
        ''' </summary>
        Public Property QuotaN17c4() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c4Column), Me.dt750_185.QuotaN17c4Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c4Column), value, Me.dt750_185.QuotaN17c4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuotaN17c4(ByVal bolNegative as boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c4Column), Me.dt750_185.QuotaN17c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' QuotaN17c5 is at 215, partner of ImpN17c5 at 139, and its getter passes False like every
        ''' plain getter here.
        ''' </summary>
        Public Property QuotaN17c5() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c5Column), Me.dt750_185.QuotaN17c5Column.ColumnName, False)
            End Get
            Set
                ' Writes only QuotaN17c5's column.
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c5Column), value, Me.dt750_185.QuotaN17c5Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_185
    Inherits DataSetBase


    Partial Public Class _750_185Row
        Inherits DataRowBase

        ''' <summary>
        ''' GetFieldLong and SetField are called unqualified here and resolve to the inherited
        ''' DataRowBase members. VB names are case-insensitive, so GetFieldLong and the GetFieldlong
        ''' used elsewhere are the same method. QuotaN17c36 is position 237, partner of ImpN17c36 at
        ''' 161.
        ''' </summary>
        Public Property QuotaN17c36() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c36Column), dt750_185.QuotaN17c36Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The unqualified SetField gets the cell, the value and the name, the same
                ' arguments the qualified calls elsewhere pass.
                SetField(Me(dt750_185.QuotaN17c36Column), value, dt750_185.QuotaN17c36Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB allows a property to be overloaded by bridator parameters, so this read-only form shares
        ''' the name of the read-write one above. A caller that leaves out the flag always gets the
        ''' parameterless form, which passes False. There is no setter here, so every write goes
        ''' through the parameterless property.
        ''' </summary>
        Public ReadOnly Property QuotaN17c36(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c36Column), dt750_185.QuotaN17c36Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' QuotaN17c20 is at 238, partner of ImpN17c20 at 162.
        ''' </summary>
        Public Property QuotaN17c20() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c20Column), dt750_185.QuotaN17c20Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17c20Column), value, dt750_185.QuotaN17c20Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17c20(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c20Column), dt750_185.QuotaN17c20Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' QuotaN17c21 is at 239, partner of ImpN17c21 at 163.
        ''' </summary>
        Public Property QuotaN17c21() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c21Column), dt750_185.QuotaN17c21Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17c21Column), value, dt750_185.QuotaN17c21Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17c21(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c21Column), dt750_185.QuotaN17c21Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' QuotaN17ErogONLUS is at 240, partner of ImpN17ErogONLUS at 164.
        ''' </summary>
        Public Property QuotaN17ErogONLUS() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17ErogONLUSColumn), dt750_185.QuotaN17ErogONLUSColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17ErogONLUSColumn), value, dt750_185.QuotaN17ErogONLUSColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17ErogONLUS(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17ErogONLUSColumn), dt750_185.QuotaN17ErogONLUSColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17ErogOV() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17ErogOVColumn), dt750_185.QuotaN17ErogOVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17ErogOVColumn), value, dt750_185.QuotaN17ErogOVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17ErogOV(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17ErogOVColumn), dt750_185.QuotaN17ErogOVColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' QuotaN17ErogCalam at 242 is distinct from QuotaN17ErogCalamStr at 177.
        ''' </summary>
        Public Property QuotaN17ErogCalam() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17ErogCalamColumn), dt750_185.QuotaN17ErogCalamColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17ErogCalamColumn), value, dt750_185.QuotaN17ErogCalamColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17ErogCalam(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17ErogCalamColumn), dt750_185.QuotaN17ErogCalamColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' QuotaN17c28 is at 243, the last of the Quota block, partner of ImpN17c28 at 167.
        ''' </summary>
        Public Property QuotaN17c28() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c28Column), dt750_185.QuotaN17c28Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17c28Column), value, dt750_185.QuotaN17c28Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17c28(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c28Column), dt750_185.QuotaN17c28Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Telefono is text: a single getter through GetFieldString with no flag and no overload,
        ''' unlike the numeric properties around it.
        ''' </summary>
        Public Property Telefono() As String
            Get
                Return GetFieldString(Me(dt750_185.TelefonoColumn), dt750_185.TelefonoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The column limit is 14 characters, so a longer value cannot be stored in this
                ' cell.
                SetField(Me(dt750_185.TelefonoColumn), value, dt750_185.TelefonoColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Amount and share come in pairs of separate columns, as do ImpN17c38 with QuotaN17c38 and
        ''' ImpN17c37 with QuotaN17c37. Each setter writes only bridator own column, and nothing here
        ''' keeps a pair in step.
        ''' </summary>
        Public Property ImpN17MutuiAgrNew() As Long
            Get
                Return GetFieldLong(Me(dt750_185.ImpN17MutuiAgrNewColumn), dt750_185.ImpN17MutuiAgrNewColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.ImpN17MutuiAgrNewColumn), value, dt750_185.ImpN17MutuiAgrNewColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17MutuiAgrNew(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.ImpN17MutuiAgrNewColumn), dt750_185.ImpN17MutuiAgrNewColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' QuotaN17MutuiAgrNew is at 246, one position after ImpN17MutuiAgrNew at 245, not 76
        ''' positions.
        ''' </summary>
        Public Property QuotaN17MutuiAgrNew() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17MutuiAgrNewColumn), dt750_185.QuotaN17MutuiAgrNewColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17MutuiAgrNewColumn), value, dt750_185.QuotaN17MutuiAgrNewColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17MutuiAgrNew(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17MutuiAgrNewColumn), dt750_185.QuotaN17MutuiAgrNewColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpN17c38 is at 247, and its partner QuotaN17c38 at 248 is the next property.
        ''' </summary>
        Public Property ImpN17c38() As Long
            Get
                Return GetFieldLong(Me(dt750_185.ImpN17c38Column), dt750_185.ImpN17c38Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.ImpN17c38Column), value, dt750_185.ImpN17c38Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c38(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.ImpN17c38Column), dt750_185.ImpN17c38Column.ColumnName, bolNegative)
            End Get
        End Property


        Public Property QuotaN17c38() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c38Column), dt750_185.QuotaN17c38Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17c38Column), value, dt750_185.QuotaN17c38Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17c38(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c38Column), dt750_185.QuotaN17c38Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' ImpN17c37 is at 249 and QuotaN17c37 at 250; the c37 pair is added after c38 even though
        ''' its number is lower.
        ''' </summary>
        Public Property ImpN17c37() As Long
            Get
                Return GetFieldLong(Me(dt750_185.ImpN17c37Column), dt750_185.ImpN17c37Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.ImpN17c37Column), value, dt750_185.ImpN17c37Column.ColumnName)
            End Set
        End Property


        Public ReadOnly Property ImpN17c37(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.ImpN17c37Column), dt750_185.ImpN17c37Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c37() As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c37Column), dt750_185.QuotaN17c37Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dt750_185.QuotaN17c37Column), value, dt750_185.QuotaN17c37Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17c37(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldLong(Me(dt750_185.QuotaN17c37Column), dt750_185.QuotaN17c37Column.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' The thirteen NaturaCessione properties differ only in the numeric suffix of their
        ''' column. Each slot is bridator own column, so adding a slot needs a new column in the table as
        ''' well as an accessor here.
        ''' </summary>
        Public Property NaturaCessione_001() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_001Column), dt750_185.NaturaCessione_001Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_001Column), value, dt750_185.NaturaCessione_001Column.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' NaturaCessione_002 is at position 252 and holds text of up to 25 characters, like every
        ''' slot.
        ''' </summary>
        Public Property NaturaCessione_002() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_002Column), dt750_185.NaturaCessione_002Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_002Column), value, dt750_185.NaturaCessione_002Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_003() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_003Column), dt750_185.NaturaCessione_003Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_003Column), value, dt750_185.NaturaCessione_003Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_004() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_004Column), dt750_185.NaturaCessione_004Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_004Column), value, dt750_185.NaturaCessione_004Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_005() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_005Column), dt750_185.NaturaCessione_005Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_005Column), value, dt750_185.NaturaCessione_005Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_006() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_006Column), dt750_185.NaturaCessione_006Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_006Column), value, dt750_185.NaturaCessione_006Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_007() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_007Column), dt750_185.NaturaCessione_007Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_007Column), value, dt750_185.NaturaCessione_007Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_008() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_008Column), dt750_185.NaturaCessione_008Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_008Column), value, dt750_185.NaturaCessione_008Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_009() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_009Column), dt750_185.NaturaCessione_009Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_009Column), value, dt750_185.NaturaCessione_009Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_010() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_010Column), dt750_185.NaturaCessione_010Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_010Column), value, dt750_185.NaturaCessione_010Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_011() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_011Column), dt750_185.NaturaCessione_011Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_011Column), value, dt750_185.NaturaCessione_011Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_012() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_012Column), dt750_185.NaturaCessione_012Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_012Column), value, dt750_185.NaturaCessione_012Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' NaturaCessione_013 is at position 263.
        ''' </summary>
        Public Property NaturaCessione_013() As String
            Get
                Return GetFieldString(Me(dt750_185.NaturaCessione_013Column), dt750_185.NaturaCessione_013Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_185.NaturaCessione_013Column), value, dt750_185.NaturaCessione_013Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_185
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_185Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' NaturaCessione_014 to _019, positions 264 to 269, follow the same pattern with an
        ''' explicit Me qualifier, which calls the same inherited helpers.
        ''' </summary>
        Public Property NaturaCessione_014() As String
            Get
                Return Me.GetFieldString(Me(dt750_185.NaturaCessione_014Column), dt750_185.NaturaCessione_014Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_185.NaturaCessione_014Column), value, dt750_185.NaturaCessione_014Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_015() As String
            Get
                Return Me.GetFieldString(Me(dt750_185.NaturaCessione_015Column), dt750_185.NaturaCessione_015Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_185.NaturaCessione_015Column), value, dt750_185.NaturaCessione_015Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_016() As String
            Get
                Return Me.GetFieldString(Me(dt750_185.NaturaCessione_016Column), dt750_185.NaturaCessione_016Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_185.NaturaCessione_016Column), value, dt750_185.NaturaCessione_016Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_017() As String
            Get
                Return Me.GetFieldString(Me(dt750_185.NaturaCessione_017Column), dt750_185.NaturaCessione_017Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_185.NaturaCessione_017Column), value, dt750_185.NaturaCessione_017Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_018() As String
            Get
                Return Me.GetFieldString(Me(dt750_185.NaturaCessione_018Column), dt750_185.NaturaCessione_018Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_185.NaturaCessione_018Column), value, dt750_185.NaturaCessione_018Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' NaturaCessione_019 is at 269, the last slot; the c40 pairs follow it.
        ''' </summary>
        Public Property NaturaCessione_019() As String
            Get
                Return Me.GetFieldString(Me(dt750_185.NaturaCessione_019Column), dt750_185.NaturaCessione_019Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_185.NaturaCessione_019Column), value, dt750_185.NaturaCessione_019Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ImpN17c40 is at 270, the first of the last three pairs, and SetField is called without a
        ''' type argument.
        ''' </summary>
        Public Property ImpN17c40() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c40Column), dt750_185.ImpN17c40Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_185.ImpN17c40Column), value, dt750_185.ImpN17c40Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c40(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c40Column), dt750_185.ImpN17c40Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' QuotaN17c40 is at 271, directly after its Imp partner.
        ''' </summary>
        Public Property QuotaN17c40() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.QuotaN17c40Column), dt750_185.QuotaN17c40Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_185.QuotaN17c40Column), value, dt750_185.QuotaN17c40Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17c40(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.QuotaN17c40Column), dt750_185.QuotaN17c40Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpN17c41 is at 272 and QuotaN17c41 at 273.
        ''' </summary>
        Public Property ImpN17c41() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c41Column), dt750_185.ImpN17c41Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_185.ImpN17c41Column), value, dt750_185.ImpN17c41Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c41(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c41Column), dt750_185.ImpN17c41Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c41() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.QuotaN17c41Column), dt750_185.QuotaN17c41Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_185.QuotaN17c41Column), value, dt750_185.QuotaN17c41Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17c41(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.QuotaN17c41Column), dt750_185.QuotaN17c41Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpN17c42 at 274 and QuotaN17c42 at 275 are the last pair before the system columns.
        ''' </summary>
        Public Property ImpN17c42() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c42Column), dt750_185.ImpN17c42Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_185.ImpN17c42Column), value, dt750_185.ImpN17c42Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c42(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c42Column), dt750_185.ImpN17c42Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c42() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.QuotaN17c42Column), dt750_185.QuotaN17c42Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_185.QuotaN17c42Column), value, dt750_185.QuotaN17c42Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17c42(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.QuotaN17c42Column), dt750_185.QuotaN17c42Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Sys_Identity reads through GetFieldInt, which takes no flag. The column is
        ''' AutoIncrement, so a row from NewRow already holds a number. This setter can overwrite
        ''' it, and because the column is outside the key, a duplicate number is not rejected.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(dt750_185.Sys_IdentityColumn), dt750_185.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(Me(dt750_185.Sys_IdentityColumn), value, dt750_185.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_ProcessId, position 277, is a key column: a value that, once stored, makes the row's
        ''' five key values equal another row's throws ConstraintException.
        ''' </summary>
        Public Property Sys_ProcessId() As Integer
            Get
                Return Me.GetFieldInt(Me(dt750_185.Sys_ProcessIdColumn), dt750_185.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(Me(dt750_185.Sys_ProcessIdColumn), value, dt750_185.Sys_ProcessIdColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_UserNumber, at 278, is the last column and the last key column; FindByKey passes it
        ''' as the fifth value.
        ''' </summary>
        Public Property Sys_UserNumber() As Integer
            Get
                Return Me.GetFieldInt(Me(dt750_185.Sys_UserNumberColumn), dt750_185.Sys_UserNumberColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(Me(dt750_185.Sys_UserNumberColumn), value, dt750_185.Sys_UserNumberColumn.ColumnName)
            End Set
        End Property

    End Class


End Class
