' Defines a typed, serializable DataSet that holds one table, 750_396, with twenty-five columns
' and a six-column primary key, plus a row class that exposes each column as a typed property. A
' new dataset runs InitClass, which creates the typed table, and the table's own InitClass creates
' the columns and stores a reference to each in a field. On deserialization the dataset rebuilds
' the table from a stored XML schema and merges it in, and then InitVars rebinds the dataset field
' and the table's column fields by name. Clone calls InitVars for the same reason. Row properties
' reach their values through those column fields, so the fields must be bound before any row
' property is used.
Imports System
Imports System.Data
Imports System.Xml

Imports Bridator.Framework.Base.Serv_DefBase
Imports Bridator.Framework.Base.Serv_DefBase.DataRowBase

''' <summary>
''' Typed container whose only table is 750_396; DebuggerStepThrough makes the debugger step over
''' its members instead of into them.
''' </summary>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough()> _
	Public Class ds750_396
	Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


	''' <summary>
	''' Points at the typed table held in Tables. It is set by InitClass or InitVars, and stays
	''' Nothing when a deserialized schema has no table named 750_396.
	''' </summary>
	Private dt750_396 As ds750_396._750_396DataTable

	''' <summary>
	''' Builds the full schema from scratch: dataset name, constraint enforcement, table, columns
	''' and key.
	''' </summary>
	Public Sub New()
		InitClass()
	End Sub 'New


	''' <summary>
	''' Serialization constructor. It rebuilds the structure from the schema string saved under
	''' "XmlSchema" rather than calling InitClass, so the column layout comes from the stream.
	''' </summary>
	Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
		Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
		If Not ((strSchema Is Nothing)) Then
			Dim ds As DataSet = New DataSet()
			' ReadXmlSchema loads only structure into the scratch dataset; no rows are read here.
			ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
			' When the schema lacks this table nothing typed is added, and the _750_396 property
			' later returns Nothing.
			If Not (ds.Tables("750_396") Is Nothing) Then
				' Wraps the deserialized table in the typed class. The wrapping constructor
				' does not build columns, so the table gets bridator columns from the Merge below.
				Tables.Add(New _750_396DataTable(ds.Tables("750_396")))
			End If
			' Copy the name and the constraint flag from the scratch dataset so the rebuilt
			' instance behaves as the one that was saved.
			Me.DataSetName = ds.DataSetName
			Me.EnforceConstraints = ds.EnforceConstraints
			' Because the typed table is already in Tables under the same name, Merge matches it
			' by name and adds the schema's columns and constraints to it instead of adding a
			' second table. The False argument means incoming values do not preserve local
			' changes.
			Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
			' Without this call the typed table field and bridator column fields stay Nothing, and
			' every typed accessor would fail.
			InitVars()
		Else
			' A Nothing schema falls back to the default structure, so the typed fields are bound
			' by InitClass.
			InitClass()
		End If
		MyBase.GetSerializationData(info, context)
	End Sub


#Region "TipoTabella"
	''' <summary>
	''' Rebinds the typed field after the Tables collection was filled by something other than
	''' InitClass, such as deserialization or cloning.
	''' </summary>
	Friend Sub InitVars()
		' CType throws if a table named 750_396 exists but is a plain DataTable. It yields Nothing
		' when no such table exists, and the null check below then skips the column binding.
		Me.dt750_396 = CType(Me.Tables("750_396"),_750_396DataTable)
		If Not (Me.dt750_396 Is Nothing) Then
			Me.dt750_396.InitVars()
		End If
	End Sub 'InitVars


	''' <summary>
	''' The field is assigned before Tables.Add, so the table this instance exposes and the one in
	''' the collection are the same object.
	''' </summary>
	Private Sub InitClass()
		Me.DataSetName = "ds750_396"
		Me.EnforceConstraints = True
		Me.dt750_396 = New _750_396DataTable()
		Me.Tables.Add(dt750_396)
	End Sub 'InitClass


	''' <summary>
	''' Returning False tells property serialization not to persist the Tables collection; the
	''' structure is recreated by InitClass or from the stored schema instead.
	''' </summary>
	Protected Overrides Function ShouldSerializeTables() As Boolean
		Return False
	End Function


	''' <summary>
	''' Same as above for Relations; this dataset defines no relations.
	''' </summary>
	Protected Overrides Function ShouldSerializeRelations() As Boolean
		Return False
	End Function



	''' <summary>
	''' Scans Tables in order and returns the first table whose runtime type is exactly Objtype. For
	''' example, GetType(_750_396DataTable) finds the typed table, while GetType(DataTable) matches
	''' only a plain DataTable. If nothing matches, the result is Nothing.
	''' </summary>
	Public Function GetTabellaByType(Objtype As Type) As DataTableBase
		Dim Tabella As DataTable

		For Each Tabella In Me.Tables
			' Equals on Type compares exact types, so a table of a subclass of Objtype does not
			' match.
			If Tabella.[GetType].Equals(Objtype) Then Return Tabella
		Next
		Return Nothing
	End Function


	''' <summary>
	''' Returns the cached typed table without looking it up in Tables, so the value is only as
	''' current as the last InitClass or InitVars.
	''' </summary>
	Public ReadOnly Property _750_396() As _750_396DataTable
		Get
			Return Me.dt750_396
		End Get
	End Property

	''' <summary>
	''' The base Clone copies the structure without rows. InitVars then points the copy's typed
	''' field at the copy's own table rather than leaving it unset.
	''' </summary>
	Public Overrides Function Clone() As DataSet
		Dim folder As ds750_396 = CType(MyBase.Clone,ds750_396)
		folder.InitVars()
		Return folder
	End Function 'Clone			
#End Region


#Region "DichiarazioneTipi-DS750_396"
#Region "DichiarazioneTipi-750_396"
	''' <summary>
	''' Typed table for 750_396. Implementing IEnumerable lets For Each run directly over the table
	''' and yield its rows.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Class _750_396DataTable
		Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
		Implements IEnumerable

		''' <summary>
		''' Column fields below are filled either by InitClass, which creates the columns, or by
		''' InitVars, which looks them up by name; each typed accessor and row property goes through
		''' them.
		''' </summary>
		Private dcFLAG As DataColumn
		Private dcDatVar As DataColumn
		Private dcOraVar As DataColumn
		Private dcFlagEdit As DataColumn
		Private dcChiavePadreDic As DataColumn
		Private dcChiavePadreCustom As DataColumn
		Private dcChiavePadreMov As DataColumn
		Private dcChiaveCustom As DataColumn
		Private dcChiaveMov As DataColumn
		Private dcCalcolo As DataColumn
		Private dcDenomDip As DataColumn
		Private dcDatPart As DataColumn
		Private dcDatArr As DataColumn
		Private dcNumGG As DataColumn
		Private dcEstremiDoc As DataColumn
		Private dcCodComDest As DataColumn
		Private dcComDest As DataColumn
		Private dcProDest As DataColumn
		Private dcCapDest As DataColumn
		Private dcIndDest As DataColumn
		Private dcTipo As DataColumn
		Private dcProvenienza As DataColumn
		Private dcSys_NumArc As DataColumn
		Private dcSys_Identity As DataColumn
		Private dcSys_NumDic As DataColumn

		''' <summary>
		''' Builds the columns first through InitClass, then sets the five base-class settings. The
		''' wrapping constructor below sets the same five values, so a change to one should be made
		''' in both.
		''' </summary>
		Friend Sub New()
			MyBase.New("750_396")
			InitClass()
			Me.NomeDatabase = "BNSTUDIO-2024"
			Me.YearForDbUnico = "2024"
			Me.Schema = ""
			Me.OrdineAggiornamento = 0
			Me.ProgramNs = "obbedor"
		End Sub 'New


		''' <summary>
		''' Takes only the table name from the given table; its columns, rows and constraints are
		''' not copied here.
		''' </summary>
		Friend Sub New(ByVal table As DataTable)
			MyBase.New(table.TableName)
			Me.NomeDatabase = "BNSTUDIO-2024"
			Me.YearForDbUnico = "2024"
			Me.Schema = ""
			Me.OrdineAggiornamento = 0
			Me.ProgramNs = "obbedor"
		End Sub 'New


		''' <summary>
		''' Binds each field to a column by name. A column the loaded schema lacks leaves bridator
		''' field Nothing, and the matching row property then fails.
		''' </summary>
		Friend Sub InitVars()
			Me.dcFLAG = MyBase.Columns("FLAG")
			Me.dcDatVar = MyBase.Columns("DatVar")
			Me.dcOraVar = MyBase.Columns("OraVar")
			Me.dcFlagEdit = MyBase.Columns("FlagEdit")
			Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
			Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
			Me.dcChiavePadreMov = MyBase.Columns("ChiavePadreMov")
			Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
			Me.dcChiaveMov = MyBase.Columns("ChiaveMov")
			Me.dcCalcolo = MyBase.Columns("Calcolo")
			Me.dcDenomDip = MyBase.Columns("DenomDip")
			Me.dcDatPart = MyBase.Columns("DatPart")
			Me.dcDatArr = MyBase.Columns("DatArr")
			Me.dcNumGG = MyBase.Columns("NumGG")
			Me.dcEstremiDoc = MyBase.Columns("EstremiDoc")
			Me.dcCodComDest = MyBase.Columns("CodComDest")
			Me.dcComDest = MyBase.Columns("ComDest")
			Me.dcProDest = MyBase.Columns("ProDest")
			Me.dcCapDest = MyBase.Columns("CapDest")
			Me.dcIndDest = MyBase.Columns("IndDest")
			Me.dcTipo = MyBase.Columns("Tipo")
			Me.dcProvenienza = MyBase.Columns("Provenienza")
			Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
			Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
			Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
		End Sub 'InitVars


		''' <summary>
		''' The order of Columns.Add fixes column ordinals: FLAG is 0 and Sys_NumDic is 24. Each
		''' MaxLength makes the column reject longer strings; for example, a 7-character value in
		''' DatVar (MaxLength 6) is refused.
		''' </summary>
		Private Sub InitClass()
			Me.dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcFLAG.MaxLength = 1
			MyBase.Columns.Add(dcFLAG)
			Me.dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcDatVar.MaxLength = 6
			MyBase.Columns.Add(dcDatVar)
			Me.dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcOraVar.MaxLength = 4
			MyBase.Columns.Add(dcOraVar)
			Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcFlagEdit.MaxLength = 1
			MyBase.Columns.Add(dcFlagEdit)
			Me.dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcChiavePadreDic.MaxLength = 4
			' The "PK" entry is an extended property, which is metadata only; ADO.NET does not
			' enforce anything from it. The key is enforced only by the constraint at the end of
			' this method.
			Me.dcChiavePadreDic.ExtendedProperties.Add ("PK", true)
			MyBase.Columns.Add(dcChiavePadreDic)
			Me.dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcChiavePadreCustom.MaxLength = 3
			Me.dcChiavePadreCustom.ExtendedProperties.Add ("PK", true)
			MyBase.Columns.Add(dcChiavePadreCustom)
			Me.dcChiavePadreMov = New DataColumn("ChiavePadreMov", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcChiavePadreMov.MaxLength = 4
			Me.dcChiavePadreMov.ExtendedProperties.Add ("PK", true)
			MyBase.Columns.Add(dcChiavePadreMov)
			Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcChiaveCustom.MaxLength = 3
			Me.dcChiaveCustom.ExtendedProperties.Add ("PK", true)
			MyBase.Columns.Add(dcChiaveCustom)
			Me.dcChiaveMov = New DataColumn("ChiaveMov", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcChiaveMov.MaxLength = 4
			Me.dcChiaveMov.ExtendedProperties.Add ("PK", true)
			MyBase.Columns.Add(dcChiaveMov)
			' Int16 columns carry no MaxLength, since that setting applies only to string columns.
			Me.dcCalcolo = New DataColumn("Calcolo", GetType(Int16), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcCalcolo)
			Me.dcDenomDip = New DataColumn("DenomDip", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcDenomDip.MaxLength = 60
			' DenomDip is tagged "PK" but is not one of the six constraint columns, so it takes no
			' part in uniqueness or in FindByKey.
			Me.dcDenomDip.ExtendedProperties.Add ("PK", true)
			MyBase.Columns.Add(dcDenomDip)
			Me.dcDatPart = New DataColumn("DatPart", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcDatPart.MaxLength = 8
			MyBase.Columns.Add(dcDatPart)
			Me.dcDatArr = New DataColumn("DatArr", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcDatArr.MaxLength = 8
			MyBase.Columns.Add(dcDatArr)
			Me.dcNumGG = New DataColumn("NumGG", GetType(Int16), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcNumGG)
			Me.dcEstremiDoc = New DataColumn("EstremiDoc", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcEstremiDoc.MaxLength = 10
			MyBase.Columns.Add(dcEstremiDoc)
			Me.dcCodComDest = New DataColumn("CodComDest", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcCodComDest.MaxLength = 4
			MyBase.Columns.Add(dcCodComDest)
			Me.dcComDest = New DataColumn("ComDest", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcComDest.MaxLength = 28
			MyBase.Columns.Add(dcComDest)
			Me.dcProDest = New DataColumn("ProDest", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcProDest.MaxLength = 2
			MyBase.Columns.Add(dcProDest)
			Me.dcCapDest = New DataColumn("CapDest", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcCapDest.MaxLength = 5
			MyBase.Columns.Add(dcCapDest)
			Me.dcIndDest = New DataColumn("IndDest", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcIndDest.MaxLength = 30
			MyBase.Columns.Add(dcIndDest)
			Me.dcTipo = New DataColumn("Tipo", GetType(Int16), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcTipo)
			Me.dcProvenienza = New DataColumn("Provenienza", GetType(Int16), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcProvenienza)
			Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
			Me.dcSys_NumArc.MaxLength = 3
			MyBase.Columns.Add(dcSys_NumArc)
			' Auto-increment with seed 1 and step 1 gives the first new row 1, the next 2, and so
			' on; AllowDBNull False means the column can never hold DBNull.
			Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
			Me.dcSys_Identity.AllowDBNull = False
			Me.dcSys_Identity.AutoIncrement = True
			Me.dcSys_Identity.AutoIncrementSeed = 1
			Me.dcSys_Identity.AutoIncrementStep = 1
			MyBase.Columns.Add(dcSys_Identity)
			' Sys_NumDic has no default value and does not allow nulls, so it must be set before
			' the row is added while constraints are enforced.
			Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
			Me.dcSys_NumDic.AllowDBNull = False
			MyBase.Columns.Add(dcSys_NumDic)
			' Passing True makes this constraint the table's primary key on the six columns, in
			' this order. Adding a second row with the same six values raises a
			' ConstraintException while constraints are enforced, and Rows.Find in FindByKey
			' depends on this key.
			Me.Constraints.Add(New UniqueConstraint("Uqc750_396", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiavePadreMov, dcChiaveCustom, dcChiaveMov, dcSys_NumArc}, True))
		End Sub 'InitClass


		''' <summary>
		''' The column accessors below return the stored fields and yield Nothing until InitClass or
		''' InitVars has bound them.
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


		Public ReadOnly Property ChiavePadreDicColumn() As DataColumn
			Get
				Return Me.dcChiavePadreDic
			End Get
		End Property


		Public ReadOnly Property ChiavePadreCustomColumn() As DataColumn
			Get
				Return Me.dcChiavePadreCustom
			End Get
		End Property


		Public ReadOnly Property ChiavePadreMovColumn() As DataColumn
			Get
				Return Me.dcChiavePadreMov
			End Get
		End Property


		Public ReadOnly Property ChiaveCustomColumn() As DataColumn
			Get
				Return Me.dcChiaveCustom
			End Get
		End Property


		Public ReadOnly Property ChiaveMovColumn() As DataColumn
			Get
				Return Me.dcChiaveMov
			End Get
		End Property


		Public ReadOnly Property CalcoloColumn() As DataColumn
			Get
				Return Me.dcCalcolo
			End Get
		End Property


		Public ReadOnly Property DenomDipColumn() As DataColumn
			Get
				Return Me.dcDenomDip
			End Get
		End Property


		Public ReadOnly Property DatPartColumn() As DataColumn
			Get
				Return Me.dcDatPart
			End Get
		End Property


		Public ReadOnly Property DatArrColumn() As DataColumn
			Get
				Return Me.dcDatArr
			End Get
		End Property


		Public ReadOnly Property NumGGColumn() As DataColumn
			Get
				Return Me.dcNumGG
			End Get
		End Property


		Public ReadOnly Property EstremiDocColumn() As DataColumn
			Get
				Return Me.dcEstremiDoc
			End Get
		End Property


		Public ReadOnly Property CodComDestColumn() As DataColumn
			Get
				Return Me.dcCodComDest
			End Get
		End Property


		Public ReadOnly Property ComDestColumn() As DataColumn
			Get
				Return Me.dcComDest
			End Get
		End Property


		Public ReadOnly Property ProDestColumn() As DataColumn
			Get
				Return Me.dcProDest
			End Get
		End Property


		Public ReadOnly Property CapDestColumn() As DataColumn
			Get
				Return Me.dcCapDest
			End Get
		End Property


		Public ReadOnly Property IndDestColumn() As DataColumn
			Get
				Return Me.dcIndDest
			End Get
		End Property


		Public ReadOnly Property TipoColumn() As DataColumn
			Get
				Return Me.dcTipo
			End Get
		End Property


		Public ReadOnly Property ProvenienzaColumn() As DataColumn
			Get
				Return Me.dcProvenienza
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
		''' Rows.Count includes rows marked Deleted until changes are accepted, so this may count
		''' rows whose fields can no longer be read.
		''' </summary>
		Public ReadOnly Property Count() As Integer
			Get
				Return MyBase.Rows.Count
			End Get
		End Property

		''' <summary>
		''' Index runs from 0 to Count - 1, and an index outside that range throws. The cast holds
		''' because every row of this table is built by NewRowFromBuilder.
		''' </summary>
		Default Public ReadOnly Property Item(ByVal index As Integer) As _750_396Row
			Get
				Return CType(MyBase.Rows(index),_750_396Row)
			End Get
		End Property


		''' <summary>
		''' The base Clone copies columns and constraints but no rows.
		''' </summary>
		Public Overrides Function Clone() As DataTable
			Dim cln As _750_396DataTable = CType(MyBase.Clone,_750_396DataTable)
			' Rebinds the column fields to the clone's columns, so accessors on the copy read
			' bridator own columns.
			cln.InitVars()
			Return cln
		End Function


		''' <summary>
		''' Every NewRow call on this table comes through here, so each row it creates is a
		''' _750_396Row.
		''' </summary>
		Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
			Return New _750_396Row(builder)
		End Function


		''' <summary>
		''' Tells the base DataTable which row class this table uses, matching NewRowFromBuilder.
		''' </summary>
		Protected Overrides Function GetRowType() As System.Type
			Return GetType(_750_396Row)
		End Function


		''' <summary>
		''' The new row is detached until Add_750_396Row is called. Sys_Identity already receives
		''' its next auto-increment value at this point, so a row created and then discarded still
		''' uses up a number.
		''' </summary>
		Public Function New_750_396Row() As _750_396Row
			Return CType(Me.NewRow(),_750_396Row)
		End Function


		''' <summary>
		''' Rows.Remove takes the row out of the table completely rather than marking it Deleted, so
		''' no pending delete is left for a later update to see.
		''' </summary>
		Public Sub Remove_750_396Row(ByVal row As _750_396Row)
			Rows.Remove(row)
		End Sub 'Remove_750_396Row


		''' <summary>
		''' Adding checks MaxLength, non-null columns and the primary key. It throws if Sys_NumDic
		''' is unset or if the six key values duplicate an existing row.
		''' </summary>
		Public Sub Add_750_396Row(ByVal row As _750_396Row)
			Rows.Add(row)
		End Sub 'Add_750_396Row


		''' <summary>
		''' Enumerates the underlying Rows, so Deleted rows not yet accepted are included.
		''' </summary>
		Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
			Return Rows.GetEnumerator
		End Function 'GetEnumerator


		''' <summary>
		''' The values must be given in the constraint's column order: ChiavePadreDic,
		''' ChiavePadreCustom, ChiavePadreMov, ChiaveCustom, ChiaveMov, Sys_NumArc. Rows.Find
		''' returns Nothing when no row matches and relies on the primary key set in InitClass.
		''' </summary>
		Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiavePadreMov As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_NumArc as String) as _750_396Row
			Return CType(Rows.Find(New Object(){ChiavePadreDic, ChiavePadreCustom, ChiavePadreMov, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_396Row)
		End Function 'FindByKey		
	End Class '_750_396DataTable


	''' <summary>
	''' Typed row for 750_396. Each property reads or writes its column through the cached table's
	''' column field and passes the column name to the base helpers.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Class _750_396Row
		Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

		''' <summary>
		''' Cached owning table; every property uses it to reach its DataColumn instead of looking
		''' the column up by name.
		''' </summary>
		Private dt750_396 As _750_396DataTable

		''' <summary>
		''' The row caches bridator typed table. NewRowFromBuilder guarantees that the table is
		''' _750_396DataTable, so this cast holds for rows it creates.
		''' </summary>
		Friend Sub New(ByVal rb As DataRowBuilder)
			MyBase.New(rb)
			Me.dt750_396 = CType(Me.Table,_750_396DataTable)
		End Sub 'New


		''' <summary>
		''' Me(column) reads the current version of the value, so reading any property of a Deleted
		''' row throws before the base helper is reached.
		''' </summary>
		Public Property FLAG() As String
			Get
				Return GetFieldString(Me(dt750_396.FLAGColumn), dt750_396.FLAGColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.FLAGColumn), value, dt750_396.FLAGColumn.ColumnName)
			End Set
		End Property

		Public Property DatVar() As String
			Get
				Return GetFieldString(Me(dt750_396.DatVarColumn), dt750_396.DatVarColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.DatVarColumn), value, dt750_396.DatVarColumn.ColumnName)
			End Set
		End Property

		Public Property OraVar() As String
			Get
				Return GetFieldString(Me(dt750_396.OraVarColumn), dt750_396.OraVarColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.OraVarColumn), value, dt750_396.OraVarColumn.ColumnName)
			End Set
		End Property

		Public Property FlagEdit() As String
			Get
				Return GetFieldString(Me(dt750_396.FlagEditColumn), dt750_396.FlagEditColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.FlagEditColumn), value, dt750_396.FlagEditColumn.ColumnName)
			End Set
		End Property

		Public Property ChiavePadreDic() As String
			Get
				Return GetFieldString(Me(dt750_396.ChiavePadreDicColumn), dt750_396.ChiavePadreDicColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.ChiavePadreDicColumn), value, dt750_396.ChiavePadreDicColumn.ColumnName)
			End Set
		End Property

		Public Property ChiavePadreCustom() As String
			Get
				Return GetFieldString(Me(dt750_396.ChiavePadreCustomColumn), dt750_396.ChiavePadreCustomColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.ChiavePadreCustomColumn), value, dt750_396.ChiavePadreCustomColumn.ColumnName)
			End Set
		End Property

		Public Property ChiavePadreMov() As String
			Get
				Return GetFieldString(Me(dt750_396.ChiavePadreMovColumn), dt750_396.ChiavePadreMovColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.ChiavePadreMovColumn), value, dt750_396.ChiavePadreMovColumn.ColumnName)
			End Set
		End Property

		Public Property ChiaveCustom() As String
			Get
				Return GetFieldString(Me(dt750_396.ChiaveCustomColumn), dt750_396.ChiaveCustomColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.ChiaveCustomColumn), value, dt750_396.ChiaveCustomColumn.ColumnName)
			End Set
		End Property

		Public Property ChiaveMov() As String
			Get
				Return GetFieldString(Me(dt750_396.ChiaveMovColumn), dt750_396.ChiaveMovColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.ChiaveMovColumn), value, dt750_396.ChiaveMovColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Read through GetFieldShort; unlike the setter, the getter applies no check for 0 or 1.
		''' </summary>
		Public Property Calcolo() As Int16
			Get
				Return GetFieldShort(Me(dt750_396.CalcoloColumn), dt750_396.CalcoloColumn.ColumnName)
			End Get
			Set
				' Only 0 and 1 pass this test, because no other Int16 prints as a substring of
				' "0|1". A rejected value shows a message box and returns without throwing, so
				' the field keeps bridator previous value and the caller gets no signal that the
				' assignment failed.
				If Not ("0|1".Contains(value.ToString())) then
					MsgBox(string.format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_396", value.ToString()))
				Else
					SetField(Me(dt750_396.CalcoloColumn), value, dt750_396.CalcoloColumn.ColumnName)
				End If
			End Set
		End Property

		Public Property DenomDip() As String
			Get
				Return GetFieldString(Me(dt750_396.DenomDipColumn), dt750_396.DenomDipColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.DenomDipColumn), value, dt750_396.DenomDipColumn.ColumnName)
			End Set
		End Property

		Public Property DatPart() As String
			Get
				Return GetFieldString(Me(dt750_396.DatPartColumn), dt750_396.DatPartColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.DatPartColumn), value, dt750_396.DatPartColumn.ColumnName)
			End Set
		End Property

		Public Property DatArr() As String
			Get
				Return GetFieldString(Me(dt750_396.DatArrColumn), dt750_396.DatArrColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.DatArrColumn), value, dt750_396.DatArrColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' NumGG has no allowed-value check, unlike Calcolo and Tipo, so any Int16 is passed on to
		''' SetField.
		''' </summary>
		Public Property NumGG() As Int16
			Get
				Return GetFieldShort(Me(dt750_396.NumGGColumn), dt750_396.NumGGColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.NumGGColumn), value, dt750_396.NumGGColumn.ColumnName)
			End Set
		End Property

		Public Property EstremiDoc() As String
			Get
				Return GetFieldString(Me(dt750_396.EstremiDocColumn), dt750_396.EstremiDocColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.EstremiDocColumn), value, dt750_396.EstremiDocColumn.ColumnName)
			End Set
		End Property

		Public Property CodComDest() As String
			Get
				Return GetFieldString(Me(dt750_396.CodComDestColumn), dt750_396.CodComDestColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.CodComDestColumn), value, dt750_396.CodComDestColumn.ColumnName)
			End Set
		End Property

		Public Property ComDest() As String
			Get
				Return GetFieldString(Me(dt750_396.ComDestColumn), dt750_396.ComDestColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.ComDestColumn), value, dt750_396.ComDestColumn.ColumnName)
			End Set
		End Property

		Public Property ProDest() As String
			Get
				Return GetFieldString(Me(dt750_396.ProDestColumn), dt750_396.ProDestColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.ProDestColumn), value, dt750_396.ProDestColumn.ColumnName)
			End Set
		End Property

		Public Property CapDest() As String
			Get
				Return GetFieldString(Me(dt750_396.CapDestColumn), dt750_396.CapDestColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.CapDestColumn), value, dt750_396.CapDestColumn.ColumnName)
			End Set
		End Property

		Public Property IndDest() As String
			Get
				Return GetFieldString(Me(dt750_396.IndDestColumn), dt750_396.IndDestColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.IndDestColumn), value, dt750_396.IndDestColumn.ColumnName)
			End Set
		End Property

		Public Property Tipo() As Int16
			Get
				Return GetFieldShort(Me(dt750_396.TipoColumn), dt750_396.TipoColumn.ColumnName)
			End Get
			Set
				' Only 0, 1 and 2 pass this substring test. A rejected value shows a message
				' box and returns without throwing, so the field keeps bridator previous value and
				' the caller gets no signal that the assignment failed.
				If Not ("0|1|2".Contains(value.ToString())) then
					MsgBox(string.format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Tipo della tabella 750_396", value.ToString()))
				Else
					SetField(Me(dt750_396.TipoColumn), value, dt750_396.TipoColumn.ColumnName)
				End If
			End Set
		End Property

		''' <summary>
		''' Provenienza is an Int16 with no allowed-value check; any value is passed to SetField.
		''' </summary>
		Public Property Provenienza() As Int16
			Get
				Return GetFieldShort(Me(dt750_396.ProvenienzaColumn), dt750_396.ProvenienzaColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.ProvenienzaColumn), value, dt750_396.ProvenienzaColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Sys_NumArc is the sixth primary-key column, so changing it on an added row can collide
		''' with another row's key.
		''' </summary>
		Public Property Sys_NumArc() As String
			Get
				Return GetFieldString(Me(dt750_396.Sys_NumArcColumn), dt750_396.Sys_NumArcColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.Sys_NumArcColumn), value, dt750_396.Sys_NumArcColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' The setter can overwrite the value the auto-increment assigned, and the column itself
		''' does not stop duplicates here because Sys_Identity is not part of the primary key.
		''' </summary>
		Public Property Sys_Identity() As Integer
			Get
				Return GetFieldInt(Me(dt750_396.Sys_IdentityColumn), dt750_396.Sys_IdentityColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.Sys_IdentityColumn), value, dt750_396.Sys_IdentityColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Sys_NumDic must hold a value before the row is added, because its column refuses DBNull.
		''' </summary>
		Public Property Sys_NumDic() As Integer
			Get
				Return GetFieldInt(Me(dt750_396.Sys_NumDicColumn), dt750_396.Sys_NumDicColumn.ColumnName)
			End Get
			Set
				SetField(Me(dt750_396.Sys_NumDicColumn), value, dt750_396.Sys_NumDicColumn.ColumnName)
			End Set
		End Property
		
	End Class	
#End Region
#End Region

End Class 'ds750_396
