' Defines a typed DataSet over one table, 750_326, with a typed table class and a typed row class
' whose properties map to nineteen columns. When built from code, the table creates its columns
' and a five-column primary key in InitClass. When the DataSet is rebuilt from serialized data or
' cloned, InitVars must run again to point the cached column fields at the columns that are
' actually present. Each row reaches its table through a field cached in the row constructor, and
' every property passes the cell value and column name to DataRowBase helpers.
Imports System.Runtime.Serialization
Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' Typed DataSet holding the single table 750_326. It can be rebuilt from a serialized schema
''' plus data, and it rebinds bridator typed fields after cloning.
''' </summary>
<Serializable(), _
System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_326
	Inherits DataSetBase

	''' <summary>
	''' Cached typed table: set by InitClass when built from code, and by InitVars after
	''' deserialization or cloning. It is Nothing if a deserialized schema had no table named
	''' 750_326.
	''' </summary>
	Private dt750_326 As _750_326DataTable

	Public Sub New()
		InitClass()
	End Sub

	''' <summary>
	''' Deserialization path. A scratch DataSet parses the XmlSchema entry, and the typed table is
	''' added under that name with no columns of its own. Merge with MissingSchemaAction.Add then
	''' copies the schema's columns and constraints into it. InitVars has to come after Merge,
	''' because before that the lookups by column name find nothing.
	''' </summary>
	Protected Sub New(info As SerializationInfo, context As StreamingContext)
		Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))
		If strSchema IsNot Nothing Then
			Dim ds As DataSet = New DataSet()
			ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
			' The typed table is added only when the schema names it; otherwise this DataSet gets
			' only what Merge brings in.
			If ds.Tables("750_326") IsNot Nothing Then
				Me.Tables.Add(New _750_326DataTable(ds.Tables("750_326")))
			End If
			' Name and constraint checking follow the parsed schema rather than the values
			' InitClass would set.
			Me.DataSetName = ds.DataSetName
			Me.EnforceConstraints = ds.EnforceConstraints
			Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
			InitVars()
		Else
			InitClass()
		End If
		' Runs after either branch, so the serialized content in info is read into tables that
		' already exist.
		Me.GetSerializationData(info, context)
	End Sub

	''' <summary>
	''' Rebinds the cached table field and, through the table's own InitVars, every cached column
	''' field. It must run whenever the tables were not created by InitClass.
	''' </summary>
	Friend Sub InitVars()
		dt750_326 = CType(MyBase.Tables("750_326"), _750_326DataTable)
		If dt750_326 IsNot Nothing Then
			dt750_326.InitVars()
		End If
	End Sub

	''' <summary>
	''' EnforceConstraints True makes the table's unique key checked as rows are added or changed.
	''' </summary>
	Private Sub InitClass()
		Me.DataSetName = "ds750_326"
		Me.EnforceConstraints = True
		dt750_326 = New _750_326DataTable()
		Me.Tables.Add(dt750_326)
	End Sub

	''' <summary>
	''' Returning False keeps the Tables collection from being persisted as a property value; the
	''' class builds its own table in InitClass or from the schema.
	''' </summary>
	Protected Overrides Function ShouldSerializeTables() As Boolean
		Return False
	End Function

	Protected Overrides Function ShouldSerializeRelations() As Boolean
		Return False
	End Function

	''' <summary>
	''' Compares exact runtime types, so a subclass of objtype does not match. It returns the first
	''' table whose type matches, or Nothing if none does.
	''' </summary>
	Public Function GetTabellaByType(objtype As System.Type) As DataTableBase
		For Each dt As DataTable In Me.Tables
			If Object.Equals(dt.GetType(), objtype) Then
				Return CType(dt, DataTableBase)
			End If
		Next
		Return Nothing
	End Function

	Public ReadOnly Property _750_326() As _750_326DataTable
		Get
			Return dt750_326
		End Get
	End Property


	''' <summary>
	''' The base clone holds new table and column objects, so InitVars points the clone's cached
	''' fields at its own table rather than at this instance's.
	''' </summary>
	Public Overrides Function Clone() As DataSet
		Dim dsclone As ds750_326 = CType(MyBase.Clone(), ds750_326)
		dsclone.InitVars()
		Return dsclone
	End Function



	<System.Diagnostics.DebuggerStepThrough()> _
	Public Class _750_326DataTable
		Inherits DataTableBase
		Implements System.Collections.IEnumerable

		''' <summary>
		''' Cached column objects. InitClass fills them when the table is built from code, and
		''' InitVars fills them when the columns came from a schema or a clone.
		''' </summary>
		Private dcFLAG As DataColumn
		Private dcDatVar As DataColumn
		Private dcOraVar As DataColumn
		Private dcFlagEdit As DataColumn
		Private dcChiavePadreDic As DataColumn
		Private dcChiavePadreCustom As DataColumn
		Private dcChiaveCustom As DataColumn
		Private dcCalc As DataColumn
		Private dcNumGG As DataColumn
		Private dcConDatVer As DataColumn
		Private dcConMan As DataColumn
		Private dcConerimenti As DataColumn
		Private dcIncDatVer As DataColumn
		Private dcIncMan As DataColumn
		Private dcIncrementi As DataColumn
		Private dcProvenienza As DataColumn
		Private dcSys_NumArc As DataColumn
		Private dcSys_Identity As DataColumn
		Private dcSys_NumDic As DataColumn

		''' <summary>
		''' Builds the full column set and key, then sets the base-class settings. The second
		''' constructor sets the same five values, so a table from either path carries identical
		''' settings.
		''' </summary>
		Friend Sub New()
			MyBase.New("750_326")
			InitClass()
			Me.NomeDatabase = "BNSTUDIO-2024"
			Me.YearForDbUnico = "2024"
			Me.Schema = ""
			Me.OrdineAggiornamento = 0
			Me.ProgramNs = "obbedor"
		End Sub

		''' <summary>
		''' Only the source table's name is used, not its columns. The deserializing constructor
		''' relies on Merge to add the columns and on InitVars to bind them.
		''' </summary>
		Friend Sub New(ByVal table As DataTable)
			MyBase.New(table.TableName)
			Me.NomeDatabase = "BNSTUDIO-2024"
			Me.YearForDbUnico = "2024"
			Me.Schema = ""
			Me.OrdineAggiornamento = 0
			Me.ProgramNs = "obbedor"
		End Sub

		Friend Sub InitVars()
			' The lookup is by name; a column missing from the schema leaves bridator field
			' Nothing, and property access through it then fails.
			dcFLAG = MyBase.Columns("FLAG")
			dcDatVar = MyBase.Columns("DatVar")
			dcOraVar = MyBase.Columns("OraVar")
			dcFlagEdit = MyBase.Columns("FlagEdit")
			dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
			dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
			dcChiaveCustom = MyBase.Columns("ChiaveCustom")
			dcCalc = MyBase.Columns("Calc")
			dcNumGG = MyBase.Columns("NumGG")
			dcConDatVer = MyBase.Columns("ConDatVer")
			dcConMan = MyBase.Columns("ConMan")
			dcConerimenti = MyBase.Columns("Conerimenti")
			dcIncDatVer = MyBase.Columns("IncDatVer")
			dcIncMan = MyBase.Columns("IncMan")
			dcIncrementi = MyBase.Columns("Incrementi")
			dcProvenienza = MyBase.Columns("Provenienza")
			dcSys_NumArc = MyBase.Columns("Sys_NumArc")
			dcSys_Identity = MyBase.Columns("Sys_Identity")
			dcSys_NumDic = MyBase.Columns("Sys_NumDic")
		End Sub

		Private Sub InitClass()
			' String columns get a MaxLength that DataColumn enforces on assignment. For example,
			' storing "AB" in FLAG, whose limit is 1, throws instead of truncating.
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
			' Only these three columns carry the PK extended property. Sys_NumArc and Sys_Identity
			' are also in the key constraint below but have no such flag.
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
			' Numeric columns have no MaxLength; their range is that of the CLR type, here Int16
			' from -32768 to 32767.
			dcCalc = New DataColumn("Calc", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcCalc)
			dcNumGG = New DataColumn("NumGG", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcNumGG)
			dcConDatVer = New DataColumn("ConDatVer", GetType(System.String), Nothing, System.Data.MappingType.Element)
			dcConDatVer.MaxLength = 8
			MyBase.Columns.Add(dcConDatVer)
			dcConMan = New DataColumn("ConMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcConMan)
			dcConerimenti = New DataColumn("Conerimenti", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcConerimenti)
			dcIncDatVer = New DataColumn("IncDatVer", GetType(System.String), Nothing, System.Data.MappingType.Element)
			dcIncDatVer.MaxLength = 8
			MyBase.Columns.Add(dcIncDatVer)
			dcIncMan = New DataColumn("IncMan", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcIncMan)
			dcIncrementi = New DataColumn("Incrementi", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcIncrementi)
			dcProvenienza = New DataColumn("Provenienza", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcProvenienza)
			dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
			dcSys_NumArc.MaxLength = 3
			MyBase.Columns.Add(dcSys_NumArc)
			' Each row created by this table gets the next value: the first is 1, the next 2, and
			' so on. Because this column is in the key, rows that share the other four key values
			' still stay distinct.
			dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
			dcSys_Identity.AllowDBNull = False
			dcSys_Identity.AutoIncrement = True
			dcSys_Identity.AutoIncrementSeed = 1
			dcSys_Identity.AutoIncrementStep = 1
			MyBase.Columns.Add(dcSys_Identity)
			' Sys_NumDic has no default, so a row must have it set before Add_750_326Row, or
			' adding the row throws.
			dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
			dcSys_NumDic.AllowDBNull = False
			MyBase.Columns.Add(dcSys_NumDic)
			' Passing True makes these five columns the table's primary key. That forbids
			' nulls in all five, rejects duplicate combinations, and is what Rows.Find in
			' FindByKey searches. Changing the column list or bridator order breaks FindByKey.
			Me.Constraints.Add(New UniqueConstraint("Uqc750_326", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))
		End Sub

		''' <summary>
		''' Each accessor returns the cached field, so after a schema-based build it reflects
		''' whatever InitVars found, possibly Nothing.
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

		Public ReadOnly Property CalcColumn() As DataColumn
			Get
				Return dcCalc
			End Get
		End Property

		Public ReadOnly Property NumGGColumn() As DataColumn
			Get
				Return dcNumGG
			End Get
		End Property

		Public ReadOnly Property ConDatVerColumn() As DataColumn
			Get
				Return dcConDatVer
			End Get
		End Property

		Public ReadOnly Property ConManColumn() As DataColumn
			Get
				Return dcConMan
			End Get
		End Property

		Public ReadOnly Property ConerimentiColumn() As DataColumn
			Get
				Return dcConerimenti
			End Get
		End Property

		Public ReadOnly Property IncDatVerColumn() As DataColumn
			Get
				Return dcIncDatVer
			End Get
		End Property

		Public ReadOnly Property IncManColumn() As DataColumn
			Get
				Return dcIncMan
			End Get
		End Property

		Public ReadOnly Property IncrementiColumn() As DataColumn
			Get
				Return dcIncrementi
			End Get
		End Property

		Public ReadOnly Property ProvenienzaColumn() As DataColumn
			Get
				Return dcProvenienza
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
		''' Counts every row in the collection, including rows marked Deleted that have not yet been
		''' accepted.
		''' </summary>
		Public ReadOnly Property Count() As Integer
			Get
				Return MyBase.Rows.Count
			End Get
		End Property

		''' <summary>
		''' Casts the row at the given position; an index outside 0 to Count-1 throws.
		''' </summary>
		Public Default ReadOnly Property Item(ByVal index As Integer) As _750_326Row
			Get
				Return CType(MyBase.Rows(index), _750_326Row)
			End Get
		End Property

		Public Overrides Function Clone() As DataTable
			' The clone has bridator own column objects, so the cached column fields are rebound to
			' them here.
			Dim dtclone As _750_326DataTable = CType(MyBase.Clone(), _750_326DataTable)
			dtclone.InitVars()
			Return dtclone
		End Function

		''' <summary>
		''' NewRow goes through NewRowFromBuilder below, so the cast always succeeds. The row is
		''' detached until Add_750_326Row, but Sys_Identity already holds its autoincrement value.
		''' </summary>
		Public Function New_750_326Row() As _750_326Row
			Return CType(MyBase.NewRow(), _750_326Row)
		End Function

		''' <summary>
		''' Rows.Remove takes the row out of the collection rather than leaving it marked Deleted,
		''' so no pending deletion remains for it.
		''' </summary>
		Public Sub Remove_750_326Row(ByVal row As _750_326Row)
			MyBase.Rows.Remove(row)
		End Sub

		''' <summary>
		''' Adding checks the primary key. A duplicate of all five key values throws a
		''' ConstraintException, and so does a Nothing in any key column.
		''' </summary>
		Public Sub Add_750_326Row(ByVal row As _750_326Row)
			MyBase.Rows.Add(row)
		End Sub

		''' <summary>
		''' Lets For Each walk the table directly. Every item is a _750_326Row because of
		''' NewRowFromBuilder.
		''' </summary>
		Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
			Return MyBase.Rows.GetEnumerator()
		End Function

		''' <summary>
		''' DataTable calls this for every new row, including rows loaded by Merge or
		''' deserialization, which is what makes them typed rows.
		''' </summary>
		Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
			Return New _750_326Row(builder)
		End Function

		''' <summary>
		''' Must name the same class that NewRowFromBuilder creates, so that DataTable internals
		''' agree with it on the row type.
		''' </summary>
		Protected Overrides Function GetRowType() As System.Type
			Return GetType(_750_326Row)
		End Function

		''' <summary>
		''' Arguments must follow the key's column order. For example, FindByKey("A1", "B", "C",
		''' "001", 5) returns the row whose five key cells hold those values, or Nothing if none
		''' does.
		''' </summary>
		Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Int32) As _750_326Row
			Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_326Row)
		End Function

	End Class

	''' <summary>
	''' Typed row; each property reads or writes one column through the cached table's column
	''' accessors.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Class _750_326Row
		Inherits DataRowBase

		Private dt750_326 As _750_326DataTable

		Friend Sub New(ByVal rb As DataRowBuilder)
			MyBase.New(rb)
			' The typed table is cached once here. Every property reads bridator column through it,
			' so the row must belong to a _750_326DataTable.
			dt750_326 = CType(Me.Table, _750_326DataTable)
		End Sub

		''' <summary>
		''' Every getter and setter hands the current cell value and the column name to a
		''' DataRowBase helper. The type-specific helper is chosen by the column's CLR type.
		''' </summary>
		Public Property FLAG() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(dt750_326.FLAGColumn), dt750_326.FLAGColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Of String)(MyBase.Item(dt750_326.FLAGColumn), Value, dt750_326.FLAGColumn.ColumnName)
			End Set
		End Property

		Public Property DatVar() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(dt750_326.DatVarColumn), dt750_326.DatVarColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Of String)(MyBase.Item(dt750_326.DatVarColumn), Value, dt750_326.DatVarColumn.ColumnName)
			End Set
		End Property

		Public Property OraVar() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(dt750_326.OraVarColumn), dt750_326.OraVarColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Of String)(MyBase.Item(dt750_326.OraVarColumn), Value, dt750_326.OraVarColumn.ColumnName)
			End Set
		End Property

		Public Property FlagEdit() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(dt750_326.FlagEditColumn), dt750_326.FlagEditColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Of String)(MyBase.Item(dt750_326.FlagEditColumn), Value, dt750_326.FlagEditColumn.ColumnName)
			End Set
		End Property

		Public Property ChiavePadreDic() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(dt750_326.ChiavePadreDicColumn), dt750_326.ChiavePadreDicColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Of String)(MyBase.Item(dt750_326.ChiavePadreDicColumn), Value, dt750_326.ChiavePadreDicColumn.ColumnName)
			End Set
		End Property

		Public Property ChiavePadreCustom() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(dt750_326.ChiavePadreCustomColumn), dt750_326.ChiavePadreCustomColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Of String)(MyBase.Item(dt750_326.ChiavePadreCustomColumn), Value, dt750_326.ChiavePadreCustomColumn.ColumnName)
			End Set
		End Property

		Public Property ChiaveCustom() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(dt750_326.ChiaveCustomColumn), dt750_326.ChiaveCustomColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Of String)(MyBase.Item(dt750_326.ChiaveCustomColumn), Value, dt750_326.ChiaveCustomColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Calc is the only property whose setter checks its input before storing it.
		''' </summary>
		Public Property Calc() As Int16
			Get
				Return MyBase.GetFieldShort(MyBase.Item(dt750_326.CalcColumn), dt750_326.CalcColumn.ColumnName)
			End Get
			Set(ByVal Value As Int16)
				' The value's text must occur inside "0|1". For an Int16 only 0 and 1 pass: 1
				' gives "1", which is found, and the value is stored. 2 gives "2", which is not
				' found, so a message box is shown and the cell keeps its old value without any
				' exception.
				If Not "0|1".Contains(Value.ToString) Then
					MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc della tabella 750_326", Value.ToString))
				Else
					MyBase.SetField(Of Int16)(MyBase.Item(dt750_326.CalcColumn), Value, dt750_326.CalcColumn.ColumnName)
				End If
			End Set
		End Property

		Public Property NumGG() As Int16
			Get
				Return MyBase.GetFieldShort(MyBase.Item(dt750_326.NumGGColumn), dt750_326.NumGGColumn.ColumnName)
			End Get
			Set(ByVal Value As Int16)
				MyBase.SetField(Of Int16)(MyBase.Item(dt750_326.NumGGColumn), Value, dt750_326.NumGGColumn.ColumnName)
			End Set
		End Property

		Public Property ConDatVer() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(dt750_326.ConDatVerColumn), dt750_326.ConDatVerColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Of String)(MyBase.Item(dt750_326.ConDatVerColumn), Value, dt750_326.ConDatVerColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' The parameterless getter passes False as the last flag; the overload below lets the
		''' caller choose it. The same pairing appears on Conerimenti, IncMan and Incrementi.
		''' </summary>
		Public Property ConMan() As Int64
			Get
				Return MyBase.GetFieldlong(MyBase.Item(dt750_326.ConManColumn), dt750_326.ConManColumn.ColumnName, False)
			End Get
			Set(ByVal Value As Int64)
				MyBase.SetField(Of Int64)(MyBase.Item(dt750_326.ConManColumn), Value, dt750_326.ConManColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Read-only overload; it only forwards bolNegative to GetFieldlong and never writes.
		''' </summary>
		Public ReadOnly Property ConMan(ByVal bolNegative As Boolean) As Int64
			Get
				Return MyBase.GetFieldlong(MyBase.Item(dt750_326.ConManColumn), dt750_326.ConManColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property Conerimenti() As Int64
			Get
				Return MyBase.GetFieldlong(MyBase.Item(dt750_326.ConerimentiColumn), dt750_326.ConerimentiColumn.ColumnName, False)
			End Get
			Set(ByVal Value As Int64)
				MyBase.SetField(Of Int64)(MyBase.Item(dt750_326.ConerimentiColumn), Value, dt750_326.ConerimentiColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property Conerimenti(ByVal bolNegative As Boolean) As Int64
			Get
				Return MyBase.GetFieldlong(MyBase.Item(dt750_326.ConerimentiColumn), dt750_326.ConerimentiColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property IncDatVer() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(dt750_326.IncDatVerColumn), dt750_326.IncDatVerColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Of String)(MyBase.Item(dt750_326.IncDatVerColumn), Value, dt750_326.IncDatVerColumn.ColumnName)
			End Set
		End Property

		Public Property IncMan() As Int64
			Get
				Return MyBase.GetFieldlong(MyBase.Item(dt750_326.IncManColumn), dt750_326.IncManColumn.ColumnName, False)
			End Get
			Set(ByVal Value As Int64)
				MyBase.SetField(Of Int64)(MyBase.Item(dt750_326.IncManColumn), Value, dt750_326.IncManColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property IncMan(ByVal bolNegative As Boolean) As Int64
			Get
				Return MyBase.GetFieldlong(MyBase.Item(dt750_326.IncManColumn), dt750_326.IncManColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property Incrementi() As Int64
			Get
				Return MyBase.GetFieldlong(MyBase.Item(dt750_326.IncrementiColumn), dt750_326.IncrementiColumn.ColumnName, False)
			End Get
			Set(ByVal Value As Int64)
				MyBase.SetField(Of Int64)(MyBase.Item(dt750_326.IncrementiColumn), Value, dt750_326.IncrementiColumn.ColumnName)
			End Set
		End Property

		Public ReadOnly Property Incrementi(ByVal bolNegative As Boolean) As Int64
			Get
				Return MyBase.GetFieldlong(MyBase.Item(dt750_326.IncrementiColumn), dt750_326.IncrementiColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property Provenienza() As Int16
			Get
				Return MyBase.GetFieldShort(MyBase.Item(dt750_326.ProvenienzaColumn), dt750_326.ProvenienzaColumn.ColumnName)
			End Get
			Set(ByVal Value As Int16)
				MyBase.SetField(Of Int16)(MyBase.Item(dt750_326.ProvenienzaColumn), Value, dt750_326.ProvenienzaColumn.ColumnName)
			End Set
		End Property

		Public Property Sys_NumArc() As String
			Get
				Return MyBase.GetFieldString(MyBase.Item(dt750_326.Sys_NumArcColumn), dt750_326.Sys_NumArcColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				MyBase.SetField(Of String)(MyBase.Item(dt750_326.Sys_NumArcColumn), Value, dt750_326.Sys_NumArcColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Sys_Identity is part of the key, so setting it to a value already used with the same
		''' other four key values throws once the row is in the table.
		''' </summary>
		Public Property Sys_Identity() As Int32
			Get
				Return MyBase.GetFieldInt(MyBase.Item(dt750_326.Sys_IdentityColumn), dt750_326.Sys_IdentityColumn.ColumnName)
			End Get
			Set(ByVal Value As Int32)
				MyBase.SetField(Of Int32)(MyBase.Item(dt750_326.Sys_IdentityColumn), Value, dt750_326.Sys_IdentityColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Sys_NumDic cannot hold null, so its setter is the way to give a new row the value it
		''' needs before adding.
		''' </summary>
		Public Property Sys_NumDic() As Int32
			Get
				Return MyBase.GetFieldInt(MyBase.Item(dt750_326.Sys_NumDicColumn), dt750_326.Sys_NumDicColumn.ColumnName)
			End Get
			Set(ByVal Value As Int32)
				MyBase.SetField(Of Int32)(MyBase.Item(dt750_326.Sys_NumDicColumn), Value, dt750_326.Sys_NumDicColumn.ColumnName)
			End Set
		End Property

	End Class

End Class
