' Defines a typed ADO.NET DataSet that holds one table keyed by five string columns, along with
' that table's typed DataTable and DataRow classes. A dataset is built in one of two ways. The
' default constructor creates the table, its columns and its key in code. The serialization
' constructor instead rebuilds the table from a stored XML schema string and merges the saved data
' into it. Either way, InitVars must run after the columns exist so the cached column fields point
' at real columns, and both Clone overrides rerun it for the same reason. Every row the table
' creates is the typed row class, whose properties pass each value through base-class get and set
' helpers.
Option Strict On

Imports System.Xml
Imports System.Runtime.Serialization
Imports Bridator.Framework.Base.Serv_DefBase
''' <summary>
''' This is a typed dataset holding the single table "750_300". Bridator name, table and constraint come
''' from InitClass, or from the stored schema when it is deserialized.
''' </summary>
<Serializable(), _
 DebuggerStepThrough()> _
Public Class ds750_300
	Inherits DataSetBase
	
#Region " Class Member Declarations "
	''' <summary>
	''' Cached typed table, returned by the _750_300 property. It is set by InitClass in the default
	''' constructor, or by InitVars after a schema load or a clone. It stays Nothing if the loaded
	''' schema had no table named 750_300.
	''' </summary>
	Private dt750_300 As _750_300DataTable
#End Region
	''' <summary>
	''' Creates an empty dataset whose table, columns and unique key are all built in code.
	''' </summary>
	Public Sub New()
		MyBase.New()
		InitClass()
	End Sub
	
	''' <summary>
	''' Serialization constructor. Whether an XmlSchema string was stored decides which branch
	''' builds the table. GetSerializationData runs last in both branches, after the table exists,
	''' so the stored data has a typed table to land in.
	''' </summary>
	Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
		MyBase.New(info, context)
		
		Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))
		If (Not (strSchema) Is Nothing) Then
			' The schema is read into a separate plain DataSet first, so its name, constraint
			' setting and table list can be inspected before this instance is changed.
			Dim ds As DataSet = New DataSet
			ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
			' The typed table is added before Merge so the merge fills it instead of creating a
			' plain DataTable with the same name. Bridator constructor copies only the name, and the
			' columns arrive from the schema through MissingSchemaAction.Add.
			If (Not (ds.Tables("750_300")) Is Nothing) Then
				MyBase.Tables.Add(New _750_300DataTable(ds.Tables("750_300")))
			End If
			' The dataset name and EnforceConstraints follow the stored schema here, not the
			' values InitClass would set.
			Me.DataSetName = ds.DataSetName
			Me.EnforceConstraints = ds.EnforceConstraints
			' With MissingSchemaAction.Add, Merge adds the schema's columns to the typed table
			' that was just added under the same name, since that table starts with no columns.
			Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
			' InitVars must come after Merge. Before the merge the typed table has no columns, so
			' every column field would bind to Nothing.
			InitVars()
		Else
			' No schema string was stored, so the table is built in code with its fixed name,
			' columns and key.
			InitClass()
		End If
		GetSerializationData(info, context)
	End Sub
	
	''' <summary>
	''' Rebinds the cached table field from Tables by name, then lets the table rebind its own
	''' column fields. If no table named 750_300 exists, the field stays Nothing and the column step
	''' is skipped.
	''' </summary>
	Friend Sub InitVars()
		dt750_300 = CType(MyBase.Tables("750_300"), _750_300DataTable)
		
		If (Not (dt750_300) Is Nothing) Then
			dt750_300.InitVars()
		End If
	End Sub
	''' <summary>
	''' Builds the table in code; it is used by the default constructor and by the no-schema
	''' deserialization branch. The table is created, stored in the field and then added, so the
	''' field and Tables refer to the same object.
	''' </summary>
	Private Sub InitClass()
		Me.DataSetName = "ds750_300"
		' With EnforceConstraints True, the table's unique key is checked as rows are added or
		' edited, so a duplicate five-part key raises ConstraintException.
		Me.EnforceConstraints = True
		
		dt750_300 = New _750_300DataTable()
		MyBase.Tables.Add(dt750_300)
	End Sub
	
	''' <summary>
	''' Returning False tells DataSet's persistence logic not to write the Tables collection as a
	''' separate property value. The table is recreated instead, by InitClass or from the stored
	''' schema.
	''' </summary>
	Protected Overrides Function ShouldSerializeTables() As Boolean
		Return False
	End Function
	
	''' <summary>
	''' Same for Relations; InitClass adds no relations to this dataset.
	''' </summary>
	Protected Overrides Function ShouldSerializeRelations() As Boolean
		Return False
	End Function
	
	''' <summary>
	''' Linear search over Tables that compares each table's exact runtime type with objtype, so a
	''' base or derived type does not match. For example, GetType(ds750_300._750_300DataTable)
	''' returns the single table, and any other type returns Nothing. objtype should be a
	''' DataTableBase type, since a matching table is cast to it with DirectCast.
	''' </summary>
	Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
		Dim dtb As DataTable
		Dim i As Object
		
		For Each i In Me.Tables
			dtb = DirectCast(i, DataTable)
			If Object.Equals(dtb.GetType(), objtype) Then
				Return DirectCast(dtb, DataTableBase)
			End If
		Next i
		Return Nothing
	End Function
	
	''' <summary>
	''' Typed access to the table. It returns Nothing when a rebuilt schema had no table of that
	''' name.
	''' </summary>
	Public ReadOnly Property _750_300() As _750_300DataTable
		Get
			Return dt750_300
		End Get
	End Property
	
	''' <summary>
	''' The base clone copies the schema but not this class's cached field. InitVars therefore
	''' rebinds the clone's field and column fields to the clone's own table before the clone is
	''' returned.
	''' </summary>
	Public Overrides Function Clone() As DataSet
		Dim cln As ds750_300 = CType(MyBase.Clone, ds750_300)
		
		cln.InitVars()
		Return cln
	End Function
#Region " 750_300DataTable "
	''' <summary>
	''' This is a typed table keyed by five string columns. Bridator row class is _750_300Row, and
	''' lookups by key go through FindByKey.
	''' </summary>
	<DebuggerStepThrough()> _
	Public Class _750_300DataTable
		Inherits DataTableBase
		Implements System.Collections.IEnumerable
		
#Region " Column Member Declarations "
		''' <summary>
		''' Each field caches one column for the row properties and the Column accessors. InitClass
		''' creates them; InitVars looks them up by name after a schema load or a clone.
		''' </summary>
		Private dcFLAG As DataColumn
		Private dcDatVar As DataColumn
		Private dcOraVar As DataColumn
		Private dcFlagEdit As DataColumn
		Private dcChiavePadreDic As DataColumn
		Private dcChiavePadreCustom As DataColumn
		Private dcChiaveCustom As DataColumn
		Private dcChiaveMov As DataColumn
		Private dcCodZFU As DataColumn
		Private dcCodReg As DataColumn
		Private dcValProdNettaEsFru As DataColumn
		Private dcCodAli As DataColumn
		Private dcFlagAli As DataColumn
		Private dcAliquota As DataColumn
		Private dcAmmAgev As DataColumn
		Private dcAgevUtilVersAcc As DataColumn
		Private dcDifferenza As DataColumn
		Private dcCalcolo As DataColumn
		Private dcEccVersSaldoZFU As DataColumn
		Private dcCalcEccVersSaldoZFU As DataColumn
		Private dcAmmAgevOrZFU As DataColumn
		Private dcEccVersSalZFU As DataColumn
		Private dcDiffDichCir As DataColumn
		Private dcDiffVersDichCir As DataColumn
		Private dcSys_NumArc As DataColumn
		Private dcSys_Identity As DataColumn
		Private dcSys_NumDic As DataColumn
#End Region
		''' <summary>
		''' Builds the table with its columns and key in code. The name passed to the base must stay
		''' 750_300, because the dataset finds and casts the table by that exact name.
		''' </summary>
		Friend Sub New()
			MyBase.New("750_300")
			InitClass()
            ' Both constructors assign the same five settings, so a table rebuilt from a stored
            ' schema carries the same values as one built in code.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0


            Me.ProgramNs = "obbedor"
        End Sub

		''' <summary>
		''' No columns are created here. The column fields stay Nothing until columns are merged in
		''' and InitVars runs, as the dataset's serialization constructor does.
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
		''' This binds the fields to existing columns by name. A name absent from Columns leaves bridator
		''' field Nothing, and the matching row property then throws when used.
		''' </summary>
		Friend Sub InitVars()
			dcFLAG = MyBase.Columns("FLAG")
			dcDatVar = MyBase.Columns("DatVar")
			dcOraVar = MyBase.Columns("OraVar")
			dcFlagEdit = MyBase.Columns("FlagEdit")
			dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
			dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
			dcChiaveCustom = MyBase.Columns("ChiaveCustom")
			dcChiaveMov = MyBase.Columns("ChiaveMov")
			dcCodZFU = MyBase.Columns("CodZFU")
			dcCodReg = MyBase.Columns("CodReg")
			dcValProdNettaEsFru = MyBase.Columns("ValProdNettaEsFru")
			dcCodAli = MyBase.Columns("CodAli")
			dcFlagAli = MyBase.Columns("FlagAli")
			dcAliquota = MyBase.Columns("Aliquota")
			dcAmmAgev = MyBase.Columns("AmmAgev")
			dcAgevUtilVersAcc = MyBase.Columns("AgevUtilVersAcc")
			dcDifferenza = MyBase.Columns("Differenza")
			dcCalcolo = MyBase.Columns("Calcolo")
			dcEccVersSaldoZFU = MyBase.Columns("EccVersSaldoZFU")
			dcCalcEccVersSaldoZFU = MyBase.Columns("CalcEccVersSaldoZFU")
			dcAmmAgevOrZFU = MyBase.Columns("AmmAgevOrZFU")
			dcEccVersSalZFU = MyBase.Columns("EccVersSalZFU")
			dcDiffDichCir = MyBase.Columns("DiffDichCir")
			dcDiffVersDichCir = MyBase.Columns("DiffVersDichCir")
			dcSys_NumArc = MyBase.Columns("Sys_NumArc")
			dcSys_Identity = MyBase.Columns("Sys_Identity")
			dcSys_NumDic = MyBase.Columns("Sys_NumDic")
		End Sub
		
		''' <summary>
		''' Creates all 27 columns and then the unique key, which must come last because it refers
		''' to column objects already added. A string column with a MaxLength rejects longer values
		''' with ArgumentException. For example, DatVar allows 6 characters, so a 7-character string
		''' is refused.
		''' </summary>
		Private Sub InitClass()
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
			' The PK extended property is only a marker stored on the column for other code to
			' read. The key the table actually enforces is the constraint added at the end of this
			' method.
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
			
			dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
			dcChiaveMov.MaxLength = 4
			dcChiaveMov.ExtendedProperties.Add("PK", True)
			MyBase.Columns.Add(dcChiaveMov)
			
			dcCodZFU = New DataColumn("CodZFU", GetType(System.String), Nothing, System.Data.MappingType.Element)
			dcCodZFU.MaxLength = 2
			MyBase.Columns.Add(dcCodZFU)
			
			dcCodReg = New DataColumn("CodReg", GetType(System.String), Nothing, System.Data.MappingType.Element)
			dcCodReg.MaxLength = 2
			MyBase.Columns.Add(dcCodReg)
			
			' No column here has a DefaultValue, so apart from the auto-increment column a new row
			' holds DBNull in each column until it is set.
			dcValProdNettaEsFru = New DataColumn("ValProdNettaEsFru", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcValProdNettaEsFru)
			
			dcCodAli = New DataColumn("CodAli", GetType(System.String), Nothing, System.Data.MappingType.Element)
			dcCodAli.MaxLength = 6
			MyBase.Columns.Add(dcCodAli)
			
			dcFlagAli = New DataColumn("FlagAli", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcFlagAli)
			
			dcAliquota = New DataColumn("Aliquota", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcAliquota)
			
			dcAmmAgev = New DataColumn("AmmAgev", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcAmmAgev)
			
			dcAgevUtilVersAcc = New DataColumn("AgevUtilVersAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcAgevUtilVersAcc)
			
			dcDifferenza = New DataColumn("Differenza", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcDifferenza)
			
			' Calcolo is an Int16 column, but the row setter only stores 0 or 1.
			dcCalcolo = New DataColumn("Calcolo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcCalcolo)
			
			dcEccVersSaldoZFU = New DataColumn("EccVersSaldoZFU", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcEccVersSaldoZFU)
			
			dcCalcEccVersSaldoZFU = New DataColumn("CalcEccVersSaldoZFU", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcCalcEccVersSaldoZFU)
			
			dcAmmAgevOrZFU = New DataColumn("AmmAgevOrZFU", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcAmmAgevOrZFU)
			
			dcEccVersSalZFU = New DataColumn("EccVersSalZFU", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcEccVersSalZFU)
			
			dcDiffDichCir = New DataColumn("DiffDichCir", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcDiffDichCir)
			
			dcDiffVersDichCir = New DataColumn("DiffVersDichCir", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcDiffVersDichCir)
			
			' Fifth part of the unique key, although it carries no PK extended property.
			dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
			dcSys_NumArc.MaxLength = 3
			MyBase.Columns.Add(dcSys_NumArc)
			
			' Counts up from 1 in steps of 1, so the first new row in this table gets 1, the
			' second 2, and so on. The column is not part of the key, so its values are not
			' checked for uniqueness.
			dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
			dcSys_Identity.AllowDBNull = false
			dcSys_Identity.AutoIncrement = true
			dcSys_Identity.AutoIncrementSeed = 1
			dcSys_Identity.AutoIncrementStep = 1
			MyBase.Columns.Add(dcSys_Identity)
			
			' The column does not allow DBNull and has no default or auto-increment. Sys_NumDic
			' must therefore be set before the row is added, or adding it throws
			' NoNullAllowedException.
			dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
			dcSys_NumDic.AllowDBNull = false
			MyBase.Columns.Add(dcSys_NumDic)
			
			' Passing True makes this constraint the primary key, which Rows.Find in FindByKey
			' needs. ADO.NET also marks primary key columns as not allowing DBNull, so all five
			' must be filled before a row is added. Two rows with the same five values break the
			' constraint.
			Me.Constraints.Add(New UniqueConstraint("Uqc750_300", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcChiaveMov, dcSys_NumArc}, true))
		End Sub
		
		''' <summary>
		''' The Column accessors return the cached fields as they are. Each one is Nothing if
		''' InitVars found no column with that name.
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
		
		Public ReadOnly Property ChiaveMovColumn() As DataColumn
			Get
				Return dcChiaveMov
			End Get
		End Property
		
		Public ReadOnly Property CodZFUColumn() As DataColumn
			Get
				Return dcCodZFU
			End Get
		End Property
		
		Public ReadOnly Property CodRegColumn() As DataColumn
			Get
				Return dcCodReg
			End Get
		End Property
		
		Public ReadOnly Property ValProdNettaEsFruColumn() As DataColumn
			Get
				Return dcValProdNettaEsFru
			End Get
		End Property
		
		Public ReadOnly Property CodAliColumn() As DataColumn
			Get
				Return dcCodAli
			End Get
		End Property
		
		Public ReadOnly Property FlagAliColumn() As DataColumn
			Get
				Return dcFlagAli
			End Get
		End Property
		
		Public ReadOnly Property AliquotaColumn() As DataColumn
			Get
				Return dcAliquota
			End Get
		End Property
		
		Public ReadOnly Property AmmAgevColumn() As DataColumn
			Get
				Return dcAmmAgev
			End Get
		End Property
		
		Public ReadOnly Property AgevUtilVersAccColumn() As DataColumn
			Get
				Return dcAgevUtilVersAcc
			End Get
		End Property
		
		Public ReadOnly Property DifferenzaColumn() As DataColumn
			Get
				Return dcDifferenza
			End Get
		End Property
		
		Public ReadOnly Property CalcoloColumn() As DataColumn
			Get
				Return dcCalcolo
			End Get
		End Property
		
		Public ReadOnly Property EccVersSaldoZFUColumn() As DataColumn
			Get
				Return dcEccVersSaldoZFU
			End Get
		End Property
		
		Public ReadOnly Property CalcEccVersSaldoZFUColumn() As DataColumn
			Get
				Return dcCalcEccVersSaldoZFU
			End Get
		End Property
		
		Public ReadOnly Property AmmAgevOrZFUColumn() As DataColumn
			Get
				Return dcAmmAgevOrZFU
			End Get
		End Property
		
		Public ReadOnly Property EccVersSalZFUColumn() As DataColumn
			Get
				Return dcEccVersSalZFU
			End Get
		End Property
		
		Public ReadOnly Property DiffDichCirColumn() As DataColumn
			Get
				Return dcDiffDichCir
			End Get
		End Property
		
		Public ReadOnly Property DiffVersDichCirColumn() As DataColumn
			Get
				Return dcDiffVersDichCir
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
		''' Counts every entry in Rows, including rows marked Deleted but not yet accepted.
		''' </summary>
		Public ReadOnly Property Count() As Integer
			Get
				Return Me.Rows.Count
			End Get
		End Property
		
		''' <summary>
		''' Zero-based; an index outside 0 to Count-1 throws IndexOutOfRangeException. The cast
		''' holds because the table creates its rows through NewRowFromBuilder.
		''' </summary>
		Public Default ReadOnly Property Item(ByVal index As Integer) As _750_300Row
			Get
				Return CType(Me.Rows(index), _750_300Row)
			End Get
		End Property
		
		''' <summary>
		''' The base clone copies the columns but not the cached fields, so InitVars rebinds them by
		''' name to the clone's own columns.
		''' </summary>
		Public Overrides Function Clone() As DataTable
			Dim cln As _750_300DataTable = CType(MyBase.Clone(), _750_300DataTable)
			
			cln.InitVars()
			Return cln
		End Function

		''' <summary>
		''' Returns a detached typed row with the next Sys_Identity value already assigned. The row
		''' joins the table only when Add_750_300Row is called.
		''' </summary>
		Public Function New_750_300Row() As _750_300Row
			Return CType(Me.NewRow(),_750_300Row)
		End Function
		
		''' <summary>
		''' Rows.Remove takes the row out entirely rather than marking it Deleted, so no pending
		''' delete is left in the table's changes.
		''' </summary>
		Public Sub Remove_750_300Row(ByVal row As _750_300Row)
			Me.Rows.Remove(row)
		End Sub
		
		''' <summary>
		''' Adding checks the unique key and the columns that reject DBNull. A duplicate key or an
		''' unset Sys_NumDic throws, and the row stays detached.
		''' </summary>
		Public Sub Add_750_300Row(ByVal row As _750_300Row)
			Me.Rows.Add(row)
		End Sub
		
		''' <summary>
		''' Enumerates the Rows collection, so items come back as Object and include rows marked
		''' Deleted.
		''' </summary>
		Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
			Return Me.Rows.GetEnumerator
		End Function
		
		''' <summary>
		''' Every row the table creates, whether from NewRow or while loading data, is built here as
		''' the typed row class.
		''' </summary>
		Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
			Return New _750_300Row(builder)
		End Function
		
		''' <summary>
		''' Pairs with NewRowFromBuilder, so the table reports the typed row class as its row type.
		''' </summary>
		Protected Overrides Function GetRowType() As System.Type
			Return GetType(_750_300Row)
		End Function
		
		''' <summary>
		''' Looks up by primary key. The argument order must match the constraint's column order:
		''' ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc. Returns Nothing
		''' when no row matches.
		''' </summary>
		Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_NumArc As String) As _750_300Row
			Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}),_750_300Row)
		End Function
		
	End Class
	
#End Region
#Region " 750_300Row "
	''' <summary>
	''' This is a typed row. Every property reads or writes bridator column through the DataRowBase
	''' helpers, and every getter also writes the raw value back into the row.
	''' </summary>
	<DebuggerStepThrough()> _
	Public Class _750_300Row
		Inherits DataRowBase
		
#Region " Column Member Variables "
		''' <summary>
		''' The owning table, cached once so each property can reach its column field without
		''' casting Me.Table again.
		''' </summary>
		Private dt750_300 As _750_300DataTable
#End Region
		
		''' <summary>
		''' Reached only through the table's NewRowFromBuilder, so Me.Table is always the typed
		''' table.
		''' </summary>
		Friend Sub New(ByVal rb As DataRowBuilder)
			MyBase.New(rb)
			
			' The builder has already attached the row to bridator table, so the typed table is cached
			' here for use by every property.
			dt750_300 = CType(Me.Table, _750_300DataTable)
		End Sub
		
		''' <summary>
		''' Every getter reads the stored object, passes it and the column name to a base helper
		''' that produces the typed result, then assigns the object back. Reading Me(column) on a
		''' row marked Deleted throws DeletedRowInaccessibleException, so no property can be read
		''' from a deleted row.
		''' </summary>
		Public Property FLAG() As String
			Get
	            dim rtbVal as Object= Me(dt750_300.FLAGColumn)
				Dim retVal As String = GetFieldString(rtbVal, dt750_300.FLAGColumn.ColumnName)
	            Me(dt750_300.FLAGColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.FLAGColumn)
				' The setter reads the current object first and hands it, with the new value, to
				' SetField; the object that results is assigned back. For a string column, a value
				' longer than MaxLength throws at that assignment.
				SetField(Of String)(rtbVal, Value, dt750_300.FLAGColumn.ColumnName)
	            Me(dt750_300.FLAGColumn) = rtbVal			
			End Set
		End Property
		
		Public Property DatVar() As String
			Get
	            dim rtbVal as Object= Me(dt750_300.DatVarColumn)
				Dim retVal As String = GetFieldString(rtbVal, dt750_300.DatVarColumn.ColumnName)
	            Me(dt750_300.DatVarColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.DatVarColumn)
				SetField(Of String)(rtbVal, Value, dt750_300.DatVarColumn.ColumnName)
	            Me(dt750_300.DatVarColumn) = rtbVal			
			End Set
		End Property
		
		Public Property OraVar() As String
			Get
	            dim rtbVal as Object= Me(dt750_300.OraVarColumn)
				Dim retVal As String = GetFieldString(rtbVal, dt750_300.OraVarColumn.ColumnName)
	            Me(dt750_300.OraVarColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.OraVarColumn)
				SetField(Of String)(rtbVal, Value, dt750_300.OraVarColumn.ColumnName)
	            Me(dt750_300.OraVarColumn) = rtbVal			
			End Set
		End Property
		
		Public Property FlagEdit() As String
			Get
	            dim rtbVal as Object= Me(dt750_300.FlagEditColumn)
				Dim retVal As String = GetFieldString(rtbVal, dt750_300.FlagEditColumn.ColumnName)
	            Me(dt750_300.FlagEditColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.FlagEditColumn)
				SetField(Of String)(rtbVal, Value, dt750_300.FlagEditColumn.ColumnName)
	            Me(dt750_300.FlagEditColumn) = rtbVal			
			End Set
		End Property
		
		''' <summary>
		''' Part of the unique key. Changing it on a row already in the table rechecks the key, and
		''' a clash with another row throws ConstraintException.
		''' </summary>
		Public Property ChiavePadreDic() As String
			Get
	            dim rtbVal as Object= Me(dt750_300.ChiavePadreDicColumn)
				Dim retVal As String = GetFieldString(rtbVal, dt750_300.ChiavePadreDicColumn.ColumnName)
	            Me(dt750_300.ChiavePadreDicColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.ChiavePadreDicColumn)
				SetField(Of String)(rtbVal, Value, dt750_300.ChiavePadreDicColumn.ColumnName)
	            Me(dt750_300.ChiavePadreDicColumn) = rtbVal			
			End Set
		End Property
		
		Public Property ChiavePadreCustom() As String
			Get
	            dim rtbVal as Object= Me(dt750_300.ChiavePadreCustomColumn)
				Dim retVal As String = GetFieldString(rtbVal, dt750_300.ChiavePadreCustomColumn.ColumnName)
	            Me(dt750_300.ChiavePadreCustomColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.ChiavePadreCustomColumn)
				SetField(Of String)(rtbVal, Value, dt750_300.ChiavePadreCustomColumn.ColumnName)
	            Me(dt750_300.ChiavePadreCustomColumn) = rtbVal			
			End Set
		End Property
		
		Public Property ChiaveCustom() As String
			Get
	            dim rtbVal as Object= Me(dt750_300.ChiaveCustomColumn)
				Dim retVal As String = GetFieldString(rtbVal, dt750_300.ChiaveCustomColumn.ColumnName)
	            Me(dt750_300.ChiaveCustomColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.ChiaveCustomColumn)
				SetField(Of String)(rtbVal, Value, dt750_300.ChiaveCustomColumn.ColumnName)
	            Me(dt750_300.ChiaveCustomColumn) = rtbVal			
			End Set
		End Property
		
		Public Property ChiaveMov() As String
			Get
	            dim rtbVal as Object= Me(dt750_300.ChiaveMovColumn)
				Dim retVal As String = GetFieldString(rtbVal, dt750_300.ChiaveMovColumn.ColumnName)
	            Me(dt750_300.ChiaveMovColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.ChiaveMovColumn)
				SetField(Of String)(rtbVal, Value, dt750_300.ChiaveMovColumn.ColumnName)
	            Me(dt750_300.ChiaveMovColumn) = rtbVal			
			End Set
		End Property
		
		Public Property CodZFU() As String
			Get
	            dim rtbVal as Object= Me(dt750_300.CodZFUColumn)
				Dim retVal As String = GetFieldString(rtbVal, dt750_300.CodZFUColumn.ColumnName)
	            Me(dt750_300.CodZFUColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.CodZFUColumn)
				SetField(Of String)(rtbVal, Value, dt750_300.CodZFUColumn.ColumnName)
	            Me(dt750_300.CodZFUColumn) = rtbVal			
			End Set
		End Property
		
		Public Property CodReg() As String
			Get
	            dim rtbVal as Object= Me(dt750_300.CodRegColumn)
				Dim retVal As String = GetFieldString(rtbVal, dt750_300.CodRegColumn.ColumnName)
	            Me(dt750_300.CodRegColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.CodRegColumn)
				SetField(Of String)(rtbVal, Value, dt750_300.CodRegColumn.ColumnName)
	            Me(dt750_300.CodRegColumn) = rtbVal			
			End Set
		End Property
		
		''' <summary>
		''' Long and Decimal getters pass False as the last helper argument. The read-only overload
		''' below lets the caller supply that flag instead.
		''' </summary>
		Public Property ValProdNettaEsFru() As Long
			Get
	            dim rtbVal as Object= Me(dt750_300.ValProdNettaEsFruColumn)
				Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.ValProdNettaEsFruColumn.ColumnName,false)
	            Me(dt750_300.ValProdNettaEsFruColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.ValProdNettaEsFruColumn)
				SetField(Of Long)(rtbVal, Value, dt750_300.ValProdNettaEsFruColumn.ColumnName)
	            Me(dt750_300.ValProdNettaEsFruColumn) = rtbVal			
			End Set
		End Property

        ''' <summary>
        ''' Same read and write-back as the getter above, but the caller's flag is passed unchanged
        ''' to GetFieldLong.
        ''' </summary>
        Public ReadOnly Property ValProdNettaEsFru(bolNegative As Boolean) As Long
            Get
                dim rtbVal as Object= Me(dt750_300.ValProdNettaEsFruColumn)
                Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.ValProdNettaEsFruColumn.ColumnName,bolNegative)
                Me(dt750_300.ValProdNettaEsFruColumn) = rtbVal
                Return retVal
            End Get
        End Property
		
		Public Property CodAli() As String
			Get
	            dim rtbVal as Object= Me(dt750_300.CodAliColumn)
				Dim retVal As String = GetFieldString(rtbVal, dt750_300.CodAliColumn.ColumnName)
	            Me(dt750_300.CodAliColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.CodAliColumn)
				SetField(Of String)(rtbVal, Value, dt750_300.CodAliColumn.ColumnName)
	            Me(dt750_300.CodAliColumn) = rtbVal			
			End Set
		End Property
		
		''' <summary>
		''' Short properties go through GetFieldShort, which takes no flag, so none of them has a
		''' flag overload.
		''' </summary>
		Public Property FlagAli() As Short
			Get
	            dim rtbVal as Object= Me(dt750_300.FlagAliColumn)
				Dim retVal As Short = GetFieldShort(rtbVal, dt750_300.FlagAliColumn.ColumnName)
	            Me(dt750_300.FlagAliColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.FlagAliColumn)
				SetField(Of Short)(rtbVal, Value, dt750_300.FlagAliColumn.ColumnName)
	            Me(dt750_300.FlagAliColumn) = rtbVal			
			End Set
		End Property
		
		''' <summary>
		''' Decimal column, read through GetFieldDec with the same False flag as the Long getters.
		''' </summary>
		Public Property Aliquota() As Decimal
			Get
	            dim rtbVal as Object= Me(dt750_300.AliquotaColumn)
				Dim retVal As Decimal = GetFieldDec(rtbVal, dt750_300.AliquotaColumn.ColumnName,false)
	            Me(dt750_300.AliquotaColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.AliquotaColumn)
				SetField(Of Decimal)(rtbVal, Value, dt750_300.AliquotaColumn.ColumnName)
	            Me(dt750_300.AliquotaColumn) = rtbVal			
			End Set
		End Property

        ''' <summary>
        ''' Flag overload for the Decimal column; it follows the same pattern as the Long overloads.
        ''' </summary>
        Public ReadOnly Property Aliquota(bolNegative As Boolean) As Decimal
            Get
                dim rtbVal as Object= Me(dt750_300.AliquotaColumn)
                Dim retVal As Decimal = GetFieldDec(rtbVal, dt750_300.AliquotaColumn.ColumnName,bolNegative)
                Me(dt750_300.AliquotaColumn) = rtbVal
                Return retVal
            End Get
        End Property

		Public Property AmmAgev() As Long
			Get
	            dim rtbVal as Object= Me(dt750_300.AmmAgevColumn)
				Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.AmmAgevColumn.ColumnName,false)
	            Me(dt750_300.AmmAgevColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.AmmAgevColumn)
				SetField(Of Long)(rtbVal, Value, dt750_300.AmmAgevColumn.ColumnName)
	            Me(dt750_300.AmmAgevColumn) = rtbVal			
			End Set
		End Property

        Public ReadOnly Property AmmAgev(bolNegative As Boolean) As Long
            Get
                dim rtbVal as Object= Me(dt750_300.AmmAgevColumn)
                Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.AmmAgevColumn.ColumnName,bolNegative)
                Me(dt750_300.AmmAgevColumn) = rtbVal
                Return retVal
            End Get
        End Property

		Public Property AgevUtilVersAcc() As Long
			Get
	            dim rtbVal as Object= Me(dt750_300.AgevUtilVersAccColumn)
				Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.AgevUtilVersAccColumn.ColumnName,false)
	            Me(dt750_300.AgevUtilVersAccColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.AgevUtilVersAccColumn)
				SetField(Of Long)(rtbVal, Value, dt750_300.AgevUtilVersAccColumn.ColumnName)
	            Me(dt750_300.AgevUtilVersAccColumn) = rtbVal			
			End Set
		End Property

        Public ReadOnly Property AgevUtilVersAcc(bolNegative As Boolean) As Long
            Get
                dim rtbVal as Object= Me(dt750_300.AgevUtilVersAccColumn)
                Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.AgevUtilVersAccColumn.ColumnName,bolNegative)
                Me(dt750_300.AgevUtilVersAccColumn) = rtbVal
                Return retVal
            End Get
        End Property

		Public Property Differenza() As Long
			Get
	            dim rtbVal as Object= Me(dt750_300.DifferenzaColumn)
				Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.DifferenzaColumn.ColumnName,false)
	            Me(dt750_300.DifferenzaColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.DifferenzaColumn)
				SetField(Of Long)(rtbVal, Value, dt750_300.DifferenzaColumn.ColumnName)
	            Me(dt750_300.DifferenzaColumn) = rtbVal			
			End Set
		End Property

        Public ReadOnly Property Differenza(bolNegative As Boolean) As Long
            Get
                dim rtbVal as Object= Me(dt750_300.DifferenzaColumn)
                Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.DifferenzaColumn.ColumnName,bolNegative)
                Me(dt750_300.DifferenzaColumn) = rtbVal
                Return retVal
            End Get
        End Property

		Public Property Calcolo() As Short
			Get
	            dim rtbVal as Object= Me(dt750_300.CalcoloColumn)
				Dim retVal As Short = GetFieldShort(rtbVal, dt750_300.CalcoloColumn.ColumnName)
	            Me(dt750_300.CalcoloColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            ' Value.ToString is tested as a substring of "0|1", which lets only 0 and 1
	            ' through for a Short. For example, 2 gives "2" and 10 gives "10", and neither
	            ' appears in the text. A rejected value shows a message box, leaves the column
	            ' untouched and raises no exception for the caller.
	            If Not( "0|1".Contains( Value.ToString)) Then
					MsgBox(string.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_300",Value.ToString))
				Else
					' Only accepted values reach the usual read, SetField and write-back sequence.
					dim rtbVal as Object= me(dt750_300.CalcoloColumn)
					SetField(Of Short)(rtbVal, Value, dt750_300.CalcoloColumn.ColumnName)
	                Me(dt750_300.CalcoloColumn) = rtbVal			
				End If
			End Set
		End Property
		
		Public Property EccVersSaldoZFU() As Long
			Get
	            dim rtbVal as Object= Me(dt750_300.EccVersSaldoZFUColumn)
				Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.EccVersSaldoZFUColumn.ColumnName,false)
	            Me(dt750_300.EccVersSaldoZFUColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.EccVersSaldoZFUColumn)
				SetField(Of Long)(rtbVal, Value, dt750_300.EccVersSaldoZFUColumn.ColumnName)
	            Me(dt750_300.EccVersSaldoZFUColumn) = rtbVal			
			End Set
		End Property

        Public ReadOnly Property EccVersSaldoZFU(bolNegative As Boolean) As Long
            Get
                dim rtbVal as Object= Me(dt750_300.EccVersSaldoZFUColumn)
                Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.EccVersSaldoZFUColumn.ColumnName,bolNegative)
                Me(dt750_300.EccVersSaldoZFUColumn) = rtbVal
                Return retVal
            End Get
        End Property

		''' <summary>
		''' Unlike Calcolo, this Short setter has no check and stores any value.
		''' </summary>
		Public Property CalcEccVersSaldoZFU() As Short
			Get
	            dim rtbVal as Object= Me(dt750_300.CalcEccVersSaldoZFUColumn)
				Dim retVal As Short = GetFieldShort(rtbVal, dt750_300.CalcEccVersSaldoZFUColumn.ColumnName)
	            Me(dt750_300.CalcEccVersSaldoZFUColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.CalcEccVersSaldoZFUColumn)
				SetField(Of Short)(rtbVal, Value, dt750_300.CalcEccVersSaldoZFUColumn.ColumnName)
	            Me(dt750_300.CalcEccVersSaldoZFUColumn) = rtbVal			
			End Set
		End Property
		
		Public Property AmmAgevOrZFU() As Long
			Get
	            dim rtbVal as Object= Me(dt750_300.AmmAgevOrZFUColumn)
				Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.AmmAgevOrZFUColumn.ColumnName,false)
	            Me(dt750_300.AmmAgevOrZFUColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.AmmAgevOrZFUColumn)
				SetField(Of Long)(rtbVal, Value, dt750_300.AmmAgevOrZFUColumn.ColumnName)
	            Me(dt750_300.AmmAgevOrZFUColumn) = rtbVal			
			End Set
		End Property

        Public ReadOnly Property AmmAgevOrZFU(bolNegative As Boolean) As Long
            Get
                dim rtbVal as Object= Me(dt750_300.AmmAgevOrZFUColumn)
                Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.AmmAgevOrZFUColumn.ColumnName,bolNegative)
                Me(dt750_300.AmmAgevOrZFUColumn) = rtbVal
                Return retVal
            End Get
        End Property

		Public Property EccVersSalZFU() As Long
			Get
	            dim rtbVal as Object= Me(dt750_300.EccVersSalZFUColumn)
				Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.EccVersSalZFUColumn.ColumnName,false)
	            Me(dt750_300.EccVersSalZFUColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.EccVersSalZFUColumn)
				SetField(Of Long)(rtbVal, Value, dt750_300.EccVersSalZFUColumn.ColumnName)
	            Me(dt750_300.EccVersSalZFUColumn) = rtbVal			
			End Set
		End Property

        Public ReadOnly Property EccVersSalZFU(bolNegative As Boolean) As Long
            Get
                dim rtbVal as Object= Me(dt750_300.EccVersSalZFUColumn)
                Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.EccVersSalZFUColumn.ColumnName,bolNegative)
                Me(dt750_300.EccVersSalZFUColumn) = rtbVal
                Return retVal
            End Get
        End Property

		Public Property DiffDichCir() As Long
			Get
	            dim rtbVal as Object= Me(dt750_300.DiffDichCirColumn)
				Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.DiffDichCirColumn.ColumnName,false)
	            Me(dt750_300.DiffDichCirColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.DiffDichCirColumn)
				SetField(Of Long)(rtbVal, Value, dt750_300.DiffDichCirColumn.ColumnName)
	            Me(dt750_300.DiffDichCirColumn) = rtbVal			
			End Set
		End Property

        Public ReadOnly Property DiffDichCir(bolNegative As Boolean) As Long
            Get
                dim rtbVal as Object= Me(dt750_300.DiffDichCirColumn)
                Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.DiffDichCirColumn.ColumnName,bolNegative)
                Me(dt750_300.DiffDichCirColumn) = rtbVal
                Return retVal
            End Get
        End Property

		Public Property DiffVersDichCir() As Long
			Get
	            dim rtbVal as Object= Me(dt750_300.DiffVersDichCirColumn)
				Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.DiffVersDichCirColumn.ColumnName,false)
	            Me(dt750_300.DiffVersDichCirColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.DiffVersDichCirColumn)
				SetField(Of Long)(rtbVal, Value, dt750_300.DiffVersDichCirColumn.ColumnName)
	            Me(dt750_300.DiffVersDichCirColumn) = rtbVal			
			End Set
		End Property

        Public ReadOnly Property DiffVersDichCir(bolNegative As Boolean) As Long
            Get
                dim rtbVal as Object= Me(dt750_300.DiffVersDichCirColumn)
                Dim retVal As Long = GetFieldLong(rtbVal, dt750_300.DiffVersDichCirColumn.ColumnName,bolNegative)
                Me(dt750_300.DiffVersDichCirColumn) = rtbVal
                Return retVal
            End Get
        End Property

		''' <summary>
		''' Fifth key part. Changing it on a row already in the table rechecks the unique key, as
		''' the other key properties do.
		''' </summary>
		Public Property Sys_NumArc() As String
			Get
	            dim rtbVal as Object= Me(dt750_300.Sys_NumArcColumn)
				Dim retVal As String = GetFieldString(rtbVal, dt750_300.Sys_NumArcColumn.ColumnName)
	            Me(dt750_300.Sys_NumArcColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.Sys_NumArcColumn)
				SetField(Of String)(rtbVal, Value, dt750_300.Sys_NumArcColumn.ColumnName)
	            Me(dt750_300.Sys_NumArcColumn) = rtbVal			
			End Set
		End Property
		
		''' <summary>
		''' The setter can replace the auto-incremented value. Because the column is not in the key,
		''' two rows may end up with the same value.
		''' </summary>
		Public Property Sys_Identity() As Integer
			Get
	            dim rtbVal as Object= Me(dt750_300.Sys_IdentityColumn)
				Dim retVal As Integer = GetFieldInt(rtbVal, dt750_300.Sys_IdentityColumn.ColumnName)
	            Me(dt750_300.Sys_IdentityColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.Sys_IdentityColumn)
				SetField(Of Integer)(rtbVal, Value, dt750_300.Sys_IdentityColumn.ColumnName)
	            Me(dt750_300.Sys_IdentityColumn) = rtbVal			
			End Set
		End Property
		
		''' <summary>
		''' Must be set before the row is added, since the column rejects DBNull and has no default.
		''' </summary>
		Public Property Sys_NumDic() As Integer
			Get
	            dim rtbVal as Object= Me(dt750_300.Sys_NumDicColumn)
				Dim retVal As Integer = GetFieldInt(rtbVal, dt750_300.Sys_NumDicColumn.ColumnName)
	            Me(dt750_300.Sys_NumDicColumn) = rtbVal
	            Return retVal
			End Get
			Set
	            dim rtbVal as Object= me(dt750_300.Sys_NumDicColumn)
				SetField(Of Integer)(rtbVal, Value, dt750_300.Sys_NumDicColumn.ColumnName)
	            Me(dt750_300.Sys_NumDicColumn) = rtbVal			
			End Set
		End Property
		
	End Class
	
#End Region
	
End Class
