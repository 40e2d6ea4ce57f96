' Defines a typed DataSet with one table named 750_463, plus its typed table and typed row
' classes. ds750_463 creates or rebuilds that table and keeps a cached reference to it. The table
' class creates fourteen columns, a five-column primary key and one accessor per column. The row
' class reads and writes each column through DataRowBase helpers, passing the column name along.
' Whenever the table or its columns come from somewhere else (deserialization, Clone), InitVars
' must run afterwards so the cached fields point at the objects actually held in the collections.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.IO
Imports System.ComponentModel
Imports Bridator.Framework.Base.Serv_DefBase

<Serializable(), _
 DebuggerStepThrough()> _
 Public Class ds750_463
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

#Region " Variabili private di una tabella/riga "
	''' <summary>
	''' Cached reference to the single table, set either by InitClass or by InitVars. The _750_463
	''' property returns it as is, so it is Nothing when a deserialized schema has no table named
	''' 750_463.
	''' </summary>
	Private dt750_463 As _750_463DataTable
#End Region

#Region " Costruttori e distruttori "
    Public Sub New()
        MyBase.New()
		InitClass()
    End Sub

    ''' <summary>
    ''' Rebuilds the schema from the "XmlSchema" string in the serialization info when one is
    ''' present. Without it, the constructor falls back to the schema built in code by InitClass. In
    ''' both cases GetSerializationData then loads the serialized data into that schema.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If Not strSchema Is Nothing Then
			Dim tmpDs As DataSet = New DataSet()
            tmpDs.ReadXmlSchema(New XmlTextReader(New StringReader(strSchema)))
            If Not tmpDs.Tables("750_463") Is Nothing Then
				' The copy constructor takes only the table name, so the typed table starts with
				' no columns. It is added before the Merge below so that the Merge finds it by
				' name and fills it.
				MyBase.Tables.Add(New _750_463DataTable(tmpDs.Tables("750_463")))
            End If
            DataSetName = tmpDs.DataSetName
            EnforceConstraints = tmpDs.EnforceConstraints
            ' MissingSchemaAction.Add makes the merge add the schema's columns to the empty typed
            ' table, matching tables by name.
            Merge(tmpDs, False, System.Data.MissingSchemaAction.Add)
            ' Must run after the Merge, because only then do the columns exist that the cached
            ' column fields are looked up from.
            InitVars()
        Else
            InitClass()
        End If
        GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()
        ' A missing table gives Nothing, and the column rebinding is then skipped. A table under
        ' that name that is not a _750_463DataTable makes this CType throw InvalidCastException.
        dt750_463 = CType(MyBase.Tables("750_463"), _750_463DataTable)
		If Not dt750_463 Is Nothing Then
			dt750_463.InitVars()
		End If
    End Sub

    ''' <summary>
    ''' Builds the schema in code. The table created here carries its own columns and key, so no
    ''' InitVars call is needed on this path.
    ''' </summary>
    Private Sub InitClass()
        DataSetName = "ds750_463"
        EnforceConstraints = True
        dt750_463 = New _750_463DataTable()
        MyBase.Tables.Add(dt750_463)
    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Scans Tables in order and returns the first table whose runtime type equals objtype exactly;
    ''' a derived type does not match. It returns Nothing when no table matches. The result is
    ''' converted to DataTableBase implicitly, which Option Strict Off allows.
    ''' </summary>
    Public Overloads Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim objTmp As DataTable
        For Each objTmp In Tables
            If Equals(objTmp.GetType(), objtype) Then
                Return objTmp
            End If
        Next objTmp
        Return Nothing
    End Function
#End Region

#Region " Espressione delle proprieta' pubbliche per la tabella "
	Public ReadOnly Property _750_463() As _750_463DataTable
		Get
			Return dt750_463
		End Get
	End Property
#End Region

	''' <summary>
	''' MyBase.Clone copies the schema into a new ds750_463. InitVars then rebinds the clone's
	''' cached field, by name, to the table its own Tables collection holds.
	''' </summary>
	Public Overrides Function Clone() As DataSet
        Dim cln As ds750_463 = CType(MyBase.Clone(), ds750_463)
        cln.InitVars()
        Return cln
    End Function

	''' <summary>
	''' Typed table: it makes NewRow produce _750_463Row objects and exposes each column through a
	''' property that reads a cached DataColumn field.
	''' </summary>
	<DebuggerStepThrough()> _
    Public Class _750_463DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements IEnumerable

#Region " Variabili private delle colonne della tabella "
        ''' <summary>
        ''' Column fields are filled by InitClass, or by InitVars when the columns already exist.
        ''' They stay Nothing on a table made by the copy constructor until InitVars runs.
        ''' </summary>
        Private dcFLAG As DataColumn
		Private dcDatVar As DataColumn
		Private dcOraVar As DataColumn
		Private dcFlagEdit As DataColumn
		Private dcChiavePadreDic As DataColumn
		Private dcChiavePadreCustom As DataColumn
		Private dcChiaveCustom As DataColumn
		Private dcReddAttribuito As DataColumn
		Private dcProvenienza As DataColumn
		Private dcProStato As DataColumn
		Private dcProCodFis As DataColumn
		Private dcSys_NumArc As DataColumn
		Private dcSys_Identity As DataColumn
		Private dcSys_NumDic As DataColumn

#End Region

#Region " Costruttori e distruttori "
		''' <summary>
		''' Builds the columns first, then sets the DataTableBase properties with the same values
		''' the copy constructor uses.
		''' </summary>
		Friend Sub New()
            MyBase.New("750_463")
			InitClass()
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
		End Sub

		''' <summary>
		''' Only the table name is taken from the given table. Columns, key and constraints are not
		''' copied, so callers must add the columns and then call InitVars.
		''' </summary>
		Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
		End Sub

		''' <summary>
		''' Looks each column up by name. DataColumnCollection returns Nothing for an unknown name,
		''' so a column missing from a deserialized schema leaves its field Nothing.
		''' </summary>
		Friend Sub InitVars()
			dcFLAG = MyBase.Columns("FLAG")
			dcDatVar = MyBase.Columns("DatVar")
			dcOraVar = MyBase.Columns("OraVar")
			dcFlagEdit = MyBase.Columns("FlagEdit")
			dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
			dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
			dcChiaveCustom = MyBase.Columns("ChiaveCustom")
			dcReddAttribuito = MyBase.Columns("ReddAttribuito")
			dcProvenienza = MyBase.Columns("Provenienza")
			dcProStato = MyBase.Columns("ProStato")
			dcProCodFis = MyBase.Columns("ProCodFis")
			dcSys_NumArc = MyBase.Columns("Sys_NumArc")
			dcSys_Identity = MyBase.Columns("Sys_Identity")
			dcSys_NumDic = MyBase.Columns("Sys_NumDic")
		End Sub

		Private Sub InitClass()
			dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
			' For string columns DataTable enforces MaxLength. Assigning a longer value, for
			' example "AB" to FLAG, throws ArgumentException.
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
			' The "PK" extended property is set only on ChiavePadreDic, ChiavePadreCustom and
			' ChiaveCustom, while the primary key below spans five columns.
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

			' The numeric columns have no MaxLength and accept DBNull until a value is set.
			dcReddAttribuito = New DataColumn("ReddAttribuito", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcReddAttribuito)

			dcProvenienza = New DataColumn("Provenienza", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcProvenienza)

			dcProStato = New DataColumn("ProStato", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
			MyBase.Columns.Add(dcProStato)

			dcProCodFis = New DataColumn("ProCodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
			dcProCodFis.MaxLength = 11
			MyBase.Columns.Add(dcProCodFis)

			dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
			dcSys_NumArc.MaxLength = 3
			MyBase.Columns.Add(dcSys_NumArc)

			' The table numbers Sys_Identity itself: the first row created gets 1, the next 2, and
			' so on. This makes it the distinguishing part of the key when the other four key
			' columns repeat.
			dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
			dcSys_Identity.AllowDBNull = False
			dcSys_Identity.AutoIncrement = True
			dcSys_Identity.AutoIncrementSeed = 1
			dcSys_Identity.AutoIncrementStep = 1
			MyBase.Columns.Add(dcSys_Identity)

			dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
			' Sys_NumDic has no default and rejects DBNull, so a row must have it set before
			' Add_750_463Row or Rows.Add throws.
			dcSys_NumDic.AllowDBNull = False
			MyBase.Columns.Add(dcSys_NumDic)

			' The isPrimaryKey argument True makes these five columns the table's PrimaryKey. This
			' also disallows DBNull in them, and their order fixes the order FindByKey passes
			' values.
			Constraints.Add(New UniqueConstraint("Uqc750_463", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))
		End Sub 'InitClass

#End Region

#Region " Espressione delle proprieta' pubbliche per le colonne della tabella "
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

		Public ReadOnly Property ReddAttribuitoColumn() As DataColumn
			Get
				Return dcReddAttribuito
			End Get
		End Property

		Public ReadOnly Property ProvenienzaColumn() As DataColumn
			Get
				Return dcProvenienza
			End Get
		End Property

		Public ReadOnly Property ProStatoColumn() As DataColumn
			Get
				Return dcProStato
			End Get
		End Property

		Public ReadOnly Property ProCodFisColumn() As DataColumn
			Get
				Return dcProCodFis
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

#End Region

		Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
		End Property

		''' <summary>
		''' Casts the row at the given position. An index outside 0 to Count - 1 throws from the
		''' Rows collection.
		''' </summary>
		Default Public ReadOnly Property Item(ByVal index As Integer) As _750_463Row
            Get
                Return CType(Rows(index), _750_463Row)
            End Get
		End Property

		''' <summary>
		''' Same pattern as the dataset's Clone: the clone's column fields are rebound by name to
		''' the clone's own columns.
		''' </summary>
		Public Overrides Function Clone() As DataTable
            Dim cln As _750_463DataTable = CType(MyBase.Clone(), _750_463DataTable)
            cln.InitVars()
            Return cln
        End Function

		Public Function New_750_463Row() As _750_463Row
            ' The new row is detached until Add_750_463Row is called. Bridator Sys_Identity is assigned
            ' here.
            Return CType(Me.NewRow(), _750_463Row)
		End Function

		''' <summary>
		''' DataRowCollection.Remove drops the row outright rather than marking it Deleted, so the
		''' row does not appear among deleted changes afterwards.
		''' </summary>
		Public Sub Remove_750_463Row(ByVal row As _750_463Row)
            Rows.Remove(row)
		End Sub

		''' <summary>
		''' Adding checks the primary key, MaxLength and non-null rules; a duplicate five-column key
		''' throws ConstraintException.
		''' </summary>
		Public Sub Add_750_463Row(ByVal row As _750_463Row)
            Rows.Add(row)
		End Sub

		Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Rows.GetEnumerator()
        End Function

		''' <summary>
		''' DataTable calls this for every NewRow and for rows loaded by Merge or deserialization,
		''' so every row in this table is a _750_463Row.
		''' </summary>
		Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_463Row(builder)
		End Function

		''' <summary>
		''' Tells DataTable which row type to use when it builds row arrays, matching
		''' NewRowFromBuilder.
		''' </summary>
		Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_463Row)
        End Function

		'*** Metodo ausiliario Standard *** 
		Public Function FindByKey( _
				ByVal ChiavePadreDic As String _
				, _
				ByVal ChiavePadreCustom As String _
				, _
				ByVal ChiaveCustom As String _
				, _
				ByVal Sys_NumArc As String _
				, _
				ByVal Sys_Identity As Int32) As _750_463Row
			' Rows.Find relies on the primary key set in InitClass and takes the values in
			' constraint order. It returns Nothing when no row matches, for example FindByKey("A",
			' "B", "C", "D", 99) on an empty table.
			Return CType(Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_463Row)
		End Function

    End Class

	''' <summary>
	''' Typed row. Each property passes the current cell value and the column name to a DataRowBase
	''' helper, so reading and conversion rules live in those helpers.
	''' </summary>
	<DebuggerStepThrough()> _
	Public Class _750_463Row
		Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

#Region " Variabili private di riga "
		Private dt750_463 As _750_463DataTable
#End Region

		''' <summary>
		''' Rows are built only by NewRowFromBuilder, so Table is always the typed table and this
		''' cast holds.
		''' </summary>
		Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            dt750_463 = CType(Table, _750_463DataTable)
        End Sub

		Public Property FLAG() As String
			Get
				Return GetFieldString(Me(dt750_463.FLAGColumn), dt750_463.FLAGColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				SetField(Of String)(Me(dt750_463.FLAGColumn), Value, dt750_463.FLAGColumn.ColumnName)
			End Set
		End Property

		Public Property DatVar() As String
			Get
				Return GetFieldString(Me(dt750_463.DatVarColumn), dt750_463.DatVarColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				SetField(Of String)(Me(dt750_463.DatVarColumn), Value, dt750_463.DatVarColumn.ColumnName)
			End Set
		End Property

		Public Property OraVar() As String
			Get
				Return GetFieldString(Me(dt750_463.OraVarColumn), dt750_463.OraVarColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				SetField(Of String)(Me(dt750_463.OraVarColumn), Value, dt750_463.OraVarColumn.ColumnName)
			End Set
		End Property

		Public Property FlagEdit() As String
			Get
				Return GetFieldString(Me(dt750_463.FlagEditColumn), dt750_463.FlagEditColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				SetField(Of String)(Me(dt750_463.FlagEditColumn), Value, dt750_463.FlagEditColumn.ColumnName)
			End Set
		End Property

		Public Property ChiavePadreDic() As String
			Get
				Return GetFieldString(Me(dt750_463.ChiavePadreDicColumn), dt750_463.ChiavePadreDicColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				SetField(Of String)(Me(dt750_463.ChiavePadreDicColumn), Value, dt750_463.ChiavePadreDicColumn.ColumnName)
			End Set
		End Property

		Public Property ChiavePadreCustom() As String
			Get
				Return GetFieldString(Me(dt750_463.ChiavePadreCustomColumn), dt750_463.ChiavePadreCustomColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				SetField(Of String)(Me(dt750_463.ChiavePadreCustomColumn), Value, dt750_463.ChiavePadreCustomColumn.ColumnName)
			End Set
		End Property

		Public Property ChiaveCustom() As String
			Get
				Return GetFieldString(Me(dt750_463.ChiaveCustomColumn), dt750_463.ChiaveCustomColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				SetField(Of String)(Me(dt750_463.ChiaveCustomColumn), Value, dt750_463.ChiaveCustomColumn.ColumnName)
			End Set
		End Property

		Public Property ReddAttribuito() As Long
			Get
				' The plain getter always passes False as the last argument. The overload below
				' lets callers pass their own value.
				Return GetFieldlong(Me(dt750_463.ReddAttribuitoColumn), dt750_463.ReddAttribuitoColumn.ColumnName, False)
			End Get
			Set(ByVal Value As Long)
				SetField(Of Long)(Me(dt750_463.ReddAttribuitoColumn), Value, dt750_463.ReddAttribuitoColumn.ColumnName)
			End Set
		End Property

		''' <summary>
		''' Same read as ReddAttribuito, but bolNegative is forwarded to GetFieldlong unchanged.
		''' </summary>
		Public ReadOnly Property ReddAttribuito(ByVal bolNegative As Boolean) As Long
			Get
				Return GetFieldlong(Me(dt750_463.ReddAttribuitoColumn), dt750_463.ReddAttribuitoColumn.ColumnName, bolNegative)
			End Get
		End Property

		Public Property Provenienza() As Int16
			Get
				Return GetFieldShort(Me(dt750_463.ProvenienzaColumn), dt750_463.ProvenienzaColumn.ColumnName)
			End Get
			Set(ByVal Value As Int16)
				' The check is a substring test on the text of the value, but for an Int16 only 0
				' and 1 pass. Any other value shows a message box and returns without raising an
				' error, so the column keeps bridator previous value and the caller is not told.
				If Not "0|1".Contains(Value.ToString) Then
					MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Provenienza della tabella 750_463", Value.ToString))
				Else
					SetField(Of Int16)(Me(dt750_463.ProvenienzaColumn), Value, dt750_463.ProvenienzaColumn.ColumnName)
				End If
			End Set
		End Property

		Public Property ProStato() As Int16
			Get
				Return GetFieldShort(Me(dt750_463.ProStatoColumn), dt750_463.ProStatoColumn.ColumnName)
			End Get
			Set(ByVal Value As Int16)
				' Unlike Provenienza, ProStato accepts any Int16 value without a check.
				SetField(Of Int16)(Me(dt750_463.ProStatoColumn), Value, dt750_463.ProStatoColumn.ColumnName)
			End Set
		End Property

		Public Property ProCodFis() As String
			Get
				Return GetFieldString(Me(dt750_463.ProCodFisColumn), dt750_463.ProCodFisColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				SetField(Of String)(Me(dt750_463.ProCodFisColumn), Value, dt750_463.ProCodFisColumn.ColumnName)
			End Set
		End Property

		Public Property Sys_NumArc() As String
			Get
				Return GetFieldString(Me(dt750_463.Sys_NumArcColumn), dt750_463.Sys_NumArcColumn.ColumnName)
			End Get
			Set(ByVal Value As String)
				SetField(Of String)(Me(dt750_463.Sys_NumArcColumn), Value, dt750_463.Sys_NumArcColumn.ColumnName)
			End Set
		End Property

		Public Property Sys_Identity() As Int32
			Get
				Return GetFieldInt(Me(dt750_463.Sys_IdentityColumn), dt750_463.Sys_IdentityColumn.ColumnName)
			End Get
			Set(ByVal Value As Int32)
				' Sys_Identity is part of the primary key. Changing it on an attached row is
				' checked against the key and throws if it duplicates another row's key.
				SetField(Of Int32)(Me(dt750_463.Sys_IdentityColumn), Value, dt750_463.Sys_IdentityColumn.ColumnName)
			End Set
		End Property

		Public Property Sys_NumDic() As Int32
			Get
				Return GetFieldInt(Me(dt750_463.Sys_NumDicColumn), dt750_463.Sys_NumDicColumn.ColumnName)
			End Get
			Set(ByVal Value As Int32)
				' Setting Sys_NumDic satisfies the non-null rule that Add_750_463Row needs.
				SetField(Of Int32)(Me(dt750_463.Sys_NumDicColumn), Value, dt750_463.Sys_NumDicColumn.ColumnName)
			End Set
		End Property

	End Class

End Class
