' Defines a typed data set that holds one table of 31 columns, plus a table class and a row class
' with typed accessors for every column. A new instance builds its schema in code: the data set's
' InitClass creates the table, the table's InitClass creates the columns and a four-column unique
' key, and the row class reads and writes cells through the base-class field helpers. A
' deserialized instance instead rebuilds its schema from an XML schema string, and only then binds
' the cached column fields through InitVars. Clone on both the set and the table calls InitVars
' again, because the copy owns new column objects. Each row caches its owning typed table, so
' every accessor depends on the table's column fields being bound.
Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.xml
Imports System
Imports System.Runtime.Serialization
Imports System.Collections


''' <summary>
''' Typed data set holding the single table "750_169" and bridator row class. DebuggerStepThrough makes
''' the debugger step over this code, so breakpoints inside it are the way to stop here.
''' </summary>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_169
    Inherits DataSetBase
	
	''' <summary>
	''' Cached typed table. InitClass sets it on a new instance, and InitVars sets it after
	''' deserialization or Clone. It stays Nothing when a deserialized schema had no table with this
	''' name, so the _750_169 property then returns Nothing.
	''' </summary>
	Private dt750_169Ez As _750_169DataTable
	
#Region "COSTRUTTORI DEL DATASET"
	
	
    Public Sub New()
		
        MyBase.New()
        ' Builds the table and its columns in code. Without this call the set would be empty and
        ' the _750_169 property would return Nothing.
        InitClass()

    End Sub
	
	
	''' <summary>
	''' Deserialization constructor. The order matters here. The typed table is added empty, then
	''' Merge supplies bridator columns from the schema, and only after that can InitVars bind the column
	''' fields. Calling InitVars earlier would leave every field Nothing.
	''' </summary>
	Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
		
        ' The parameterless base constructor runs here, so nothing comes from info until the
        ' schema steps below and GetSerializationData.
        MyBase.New()
		
		' SerializationInfo.GetValue throws a SerializationException when the "XmlSchema" entry is
		' missing, so the Else branch runs only when that entry is stored as Nothing.
		Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
		
		If Not strSchema Is Nothing Then
			Dim dsTmp As DataSet = New DataSet
			' Reads only tables, columns and constraints into the temporary set; no rows are
			' loaded.
			dsTmp.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))

			If Not dsTmp.Tables("750_169") Is Nothing Then
				' The typed table built here takes only the name from the schema table. It has no
				' columns until the Merge below adds them.
				Me.Tables.Add(New _750_169DataTable(dsTmp.Tables("750_169")))
			End If

			' The name and the constraint setting come from the schema, not the InitClass
			' defaults, so the rebuilt set matches the serialized one.
			Me.DataSetName = dsTmp.DataSetName
			Me.EnforceConstraints = dsTmp.EnforceConstraints
			' Since dsTmp has no rows, this merges schema only. MissingSchemaAction.Add adds the
			' columns to the existing typed table, and it also adds any other schema table as a
			' plain DataTable.
			Me.Merge(dsTmp, False, System.Data.MissingSchemaAction.Add)
			' Must come after Merge. Before it, the columns looked up by name do not exist yet.
			Me.InitVars()
		Else
			' With no schema string, the set falls back to the same in-code schema that a new
			' instance gets.
			Me.InitClass()
		End If
		
        ' This is called in both branches, after the table and bridator columns exist.
        GetSerializationData(info, context)
		
    End Sub       
	
#End Region
	
#Region "METODI DEL DATASET"
	
	
    ''' <summary>
    ''' Rebinds the typed table field and then each of its column fields by name. Clone and the
    ''' deserialization constructor call it after the table objects have been replaced or filled.
    ''' </summary>
    Friend Sub InitVars()
	
        ' Tables indexed by name returns Nothing for an absent table, and CType of Nothing stays
        ' Nothing. A plain DataTable under this name would make the cast throw, but in the
        ' deserialization path the typed table is added before Merge, so the name resolves to it.
        Me.dt750_169Ez = CType(Me.Tables("750_169"), _750_169DataTable)
		
        ' The guard covers a deserialized schema that lacked the table, leaving the set without a
        ' typed table instead of failing.
        If Not Me.dt750_169Ez Is Nothing Then
            Me.dt750_169Ez.InitVars()
        End If
		
    End Sub
	
	
    Private Sub InitClass()

        Me.DataSetName = "ds750_169"
        ' With constraints on, Rows.Add checks the unique key built in the table's InitClass.
        Me.EnforceConstraints = True
        Me.dt750_169Ez = New _750_169DataTable()
        ' Adding the table gives it this set as its DataSet, and that set is how GetTabellaByType
        ' and the Tables lookup in InitVars find it.
        Me.Tables.Add(Me.dt750_169Ez)
		
    End Sub
	
	
    ''' <summary>
    ''' Returning False keeps the Tables collection from being persisted as a property value,
    ''' because every constructor recreates the typed table itself.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean

		Return False

    End Function
	
	
    ''' <summary>
    ''' The same applies to Relations. This data set adds no relations of bridator own.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
		
		Return False

    End Function
	
	
	''' <summary>
	''' Returns the first table whose runtime type equals objtype, or Nothing when none matches.
	''' Pass a type derived from DataTableBase, since the match is cast to that type.
	''' </summary>
	Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
		For Each dt As DataTable In Me.Tables
			' The types are compared exactly. A table whose class derives from objtype does not
			' match, and with only _750_169DataTable present the lookup succeeds only for
			' GetType(_750_169DataTable).
			If Object.Equals(dt.GetType, objtype) Then
				Return CType(dt, DataTableBase)
			End If
		Next
		Return Nothing
	End Function	
	
#End Region
	
#Region "CLASSI PASSO-PASSO, COLONNE E RIGHE DEL DATASET FISICO"
	
	
	''' <summary>
	''' Returns the cached typed table. After deserializing a schema without this table it returns
	''' Nothing, so callers that need the table must check for that.
	''' </summary>
	Public ReadOnly Property _750_169() As _750_169DataTable
		Get
			Return Me.dt750_169Ez
		End Get
	End Property	
	

	''' <summary>
	''' The copy has its own table and column objects, so InitVars rebinds the copy's fields to
	''' them. Without that, the copy's typed accessors would not point at its own columns.
	''' </summary>
	Public Overrides Function Clone() As DataSet

		Dim cln As ds750_169 = CType(MyBase.Clone, ds750_169)
		cln.InitVars()
		Return cln

	End Function
	
    ''' <summary>
    ''' Typed table with 31 columns. The parameterless constructor builds them in code. The
    ''' constructor taking a DataTable leaves them to a later Merge followed by InitVars.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_169DataTable
        Inherits DataTableBase
        Implements IEnumerable
		
        ''' <summary>
        ''' One field for each column, set by InitClass or by InitVars. The row accessors read them
        ''' through the public Column properties, so a field left Nothing breaks the matching row
        ''' property.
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
        ''' Runs InitClass first and then sets the base-class configuration. The constructor taking
        ''' a DataTable sets the same values, so a change to one must go into the other.
        ''' </summary>
        Friend Sub New()

            ' The table name given to the base must equal the name that the data set's InitVars
            ' and its deserialization constructor look up.
            MyBase.New("750_169")
            Me.InitClass()

            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""

            Me.OrdineAggiornamento = 0

            Me.ProgramNs = "obbedor"

        End Sub
		
        ''' <summary>
        ''' Only the name of the source table is used. Its columns, rows and constraints are not
        ''' copied, so this instance stays without columns until its data set merges a schema into
        ''' it and calls InitVars.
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
        ''' Binds each column field by name. DataColumnCollection returns Nothing for an unknown
        ''' name, so a schema without one of these columns leaves that field Nothing, and the
        ''' matching row accessor fails only when it is used.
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
            Me.dcSimulazione = MyBase.Columns("Simulazione")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            Me.dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")
			
        End Sub
		
        ''' <summary>
        ''' Adds the columns in a fixed order, and that order sets their ordinals. For example, FLAG
        ''' is ordinal 0, KeyDic is 4 and Sys_UserNumber is 30, which is the order an ItemArray
        ''' uses.
        ''' </summary>
        Private Sub InitClass()

            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DataColumn enforces MaxLength for strings. Assigning a two-character value to this
            ' column throws an ArgumentException instead of truncating it.
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
			
            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
			
            Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
			
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
			
            Me.dcKeyDic = New DataColumn("KeyDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyDic.MaxLength = 4
            ' The "PK" extended property marks the four Key columns for code that reads
            ' ExtendedProperties. Only KeyDic of these four is part of the unique constraint built
            ' below.
            Me.dcKeyDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcKeyDic)
			
            Me.dcKeyRagSoc = New DataColumn("KeyRagSoc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyRagSoc.MaxLength = 40
            Me.dcKeyRagSoc.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcKeyRagSoc)
			
            Me.dcKeyCodFis = New DataColumn("KeyCodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyCodFis.MaxLength = 17
            Me.dcKeyCodFis.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcKeyCodFis)
			
            Me.dcKeyCodAnag = New DataColumn("KeyCodAnag", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyCodAnag.MaxLength = 12
            Me.dcKeyCodAnag.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcKeyCodAnag)
			
            Me.dcCompilata = New DataColumn("Compilata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompilata.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompilata)
			
            Me.dcCompilata_IRAP = New DataColumn("Compilata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCompilata_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcCompilata_IRAP)
			
            Me.dcChiusa = New DataColumn("Chiusa", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiusa.MaxLength = 1
            MyBase.Columns.Add(Me.dcChiusa)
			
            Me.dcStampata = New DataColumn("Stampata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcStampata.MaxLength = 1
            MyBase.Columns.Add(Me.dcStampata)
			
            Me.dcStampata_IRAP = New DataColumn("Stampata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcStampata_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcStampata_IRAP)
			
            Me.dcScaricata = New DataColumn("Scaricata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcScaricata.MaxLength = 1
            MyBase.Columns.Add(Me.dcScaricata)
			
            Me.dcScaricata_IRAP = New DataColumn("Scaricata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcScaricata_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcScaricata_IRAP)
			
            Me.dcInviata = New DataColumn("Inviata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcInviata.MaxLength = 1
            MyBase.Columns.Add(Me.dcInviata)
			
            Me.dcInviata_IRAP = New DataColumn("Inviata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcInviata_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcInviata_IRAP)
			
            Me.dcAccolta = New DataColumn("Accolta", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAccolta.MaxLength = 1
            MyBase.Columns.Add(Me.dcAccolta)
			
            Me.dcAccolta_IRAP = New DataColumn("Accolta_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcAccolta_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcAccolta_IRAP)
			
            Me.dcScartata = New DataColumn("Scartata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcScartata.MaxLength = 1
            MyBase.Columns.Add(Me.dcScartata)
			
            Me.dcScartata_IRAP = New DataColumn("Scartata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcScartata_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcScartata_IRAP)
			
            ' Int16 columns have no MaxLength. Values must fit -32768 to 32767, or the conversion
            ' into the cell fails.
            Me.dcTipoDich = New DataColumn("TipoDich", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoDich)
			
            Me.dcTipoDich_IRAP = New DataColumn("TipoDich_IRAP", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcTipoDich_IRAP)
			
            Me.dcControllata = New DataColumn("Controllata", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcControllata.MaxLength = 1
            MyBase.Columns.Add(Me.dcControllata)
			
            Me.dcControllata_IRAP = New DataColumn("Controllata_IRAP", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcControllata_IRAP.MaxLength = 1
            MyBase.Columns.Add(Me.dcControllata_IRAP)
			
            Me.dcStatoMessaggiRedd = New DataColumn("StatoMessaggiRedd", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcStatoMessaggiRedd)
			
            Me.dcStatoMessaggiIrap = New DataColumn("StatoMessaggiIrap", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcStatoMessaggiIrap)
			
            Me.dcSimulazione = New DataColumn("Simulazione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSimulazione.MaxLength = 1
            MyBase.Columns.Add(Me.dcSimulazione)
			
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_Identity can never be null. With seed 1 and step 1, the first new row of an
            ' empty table gets 1, the next gets 2, and so on.
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
			
            Me.dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSys_ProcessId)
			
            Me.dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSys_UserNumber)
			
            ' The final True makes this constraint the table's primary key over KeyDic,
            ' Sys_Identity, Sys_ProcessId and Sys_UserNumber, in that order, and FindByKey relies
            ' on it. For example, two rows with KeyDic "A" and Sys_Identity 1 and 2 can coexist,
            ' but adding a second row equal on all four columns throws a ConstraintException.
            Me.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_169", New System.Data.DataColumn() {Me.dcKeyDic, Me.dcSys_Identity, Me.dcSys_ProcessId, Me.dcSys_UserNumber}, True))
			
        End Sub
		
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
        ''' Rows.Count includes rows marked Deleted until changes are accepted, so this count can be
        ''' larger than the number of live rows.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
		
		
        ''' <summary>
        ''' Indexes Rows by position, starting at 0. An index outside 0 to Count - 1 throws, and the
        ''' cast works because NewRowFromBuilder makes every row of this table a _750_169Row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_169Row
            Get
                Return CType(Me.Rows(index), _750_169Row)
            End Get
        End Property
		
		
        ''' <summary>
        ''' Like the data set's Clone, this rebinds the copy's column fields to the copy's own
        ''' columns. Without it, the copy's Column properties would not return its own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
		
            Dim cln As _750_169DataTable = CType(MyBase.Clone, _750_169DataTable)
            cln.InitVars()
            Return cln

        End Function
		
		
        ''' <summary>
        ''' The new row is detached, with default and autoincrement values, and it must go through
        ''' Add_750_169Row before it belongs to the table.
        ''' </summary>
        Public Function New_750_169Row() As _750_169Row
            Return CType(NewRow(), _750_169Row)
        End Function
		
		
        ''' <summary>
        ''' Rows.Remove deletes the row and accepts that deletion at once, so the row no longer
        ''' exists in the table and no deletion remains recorded for a later update.
        ''' </summary>
        Public Sub Remove_750_169Row(ByVal row As _750_169Row)
            Me.Rows.Remove(row)
        End Sub
		
		
        ''' <summary>
        ''' Rows.Add checks the four-column unique key. A duplicate throws a ConstraintException,
        ''' and a row that already belongs to a table throws.
        ''' </summary>
        Public Sub Add_750_169Row(ByVal row As _750_169Row)
            Me.Rows.Add(row)
        End Sub
		
		
        ''' <summary>
        ''' Enumerates the rows as DataRow objects, including rows marked Deleted. Callers cast each
        ''' item to _750_169Row to use the typed properties.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
		

        ''' <summary>
        ''' Every row the table creates, through NewRow or through loading and merging, is built
        ''' here, and this is why casts to _750_169Row succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow

            Return New _750_169Row(builder)

        End Function
		
		
        ''' <summary>
        ''' Reports the typed row class, so row arrays built by the table use it.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_169Row)
        End Function
		
		
        ''' <summary>
        ''' Arguments must follow the primary key order: KeyDic, Sys_Identity, Sys_ProcessId,
        ''' Sys_UserNumber. Rows.Find returns Nothing when no row matches, so the result is Nothing
        ''' and not an exception.
        ''' </summary>
        Public Function FindByKey(ByVal KeyDic As String, ByVal Sys_Identity As Int32, ByVal Sys_ProcessId As Int32, ByVal Sys_UserNumber As Int32) As _750_169Row

            Return CType(Me.Rows.Find(New Object() {KeyDic, Sys_Identity, Sys_ProcessId, Sys_UserNumber}), _750_169Row)

        End Function
		
    End Class
	
	
    ''' <summary>
    ''' Typed row with one property for each column. Each getter hands the current cell value and
    ''' the column name to a base-class reader chosen by type: GetFieldString, GetFieldShort or
    ''' GetFieldInt. Each setter hands the current cell value, the new value and the column name to
    ''' SetField.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_169Row
        Inherits DataRowBase
		
        ''' <summary>
        ''' The owning table, cast once in the constructor, is what every accessor uses to reach its
        ''' column.
        ''' </summary>
        Private dt750_169Ez As _750_169DataTable
		
        ''' <summary>
        ''' The owning table is cached so each accessor reaches bridator columns without a cast. A row
        ''' created by a table of another type fails this cast.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
		
            MyBase.New(rb)
            Me.dt750_169Ez = CType(Me.Table, _750_169DataTable)
			
        End Sub
		
		
        ''' <summary>
        ''' Each accessor reaches its column through the cached table's Column property, so it needs
        ''' that table's InitVars or InitClass to have bound the field first.
        ''' </summary>
        Public Property FLAG() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.FLAGColumn), Me.dt750_169Ez.FLAGColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                ' Passing MyBase.Item(column) straight into the call matters. If SetField's first
                ' parameter is ByRef, Visual Basic writes the result back into the cell through
                ' Item, and a local variable in its place would not write it back.
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.FLAGColumn), Value, Me.dt750_169Ez.FLAGColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property DatVar() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.DatVarColumn), Me.dt750_169Ez.DatVarColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.DatVarColumn), Value, Me.dt750_169Ez.DatVarColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property OraVar() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.OraVarColumn), Me.dt750_169Ez.OraVarColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.OraVarColumn), Value, Me.dt750_169Ez.OraVarColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property FlagEdit() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.FlagEditColumn), Me.dt750_169Ez.FlagEditColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.FlagEditColumn), Value, Me.dt750_169Ez.FlagEditColumn.ColumnName)
            End Set
			
        End Property
		
        ''' <summary>
        ''' KeyDic belongs to the four-column unique key. Changing it on a row already in the table
        ''' can collide with another row that has the same Sys_Identity, Sys_ProcessId and
        ''' Sys_UserNumber.
        ''' </summary>
        Public Property KeyDic() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.KeyDicColumn), Me.dt750_169Ez.KeyDicColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.KeyDicColumn), Value, Me.dt750_169Ez.KeyDicColumn.ColumnName)
            End Set
			
        End Property
		
        ''' <summary>
        ''' Although this column is marked "PK", it is outside the unique constraint, so two rows
        ''' may hold the same value here.
        ''' </summary>
        Public Property KeyRagSoc() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.KeyRagSocColumn), Me.dt750_169Ez.KeyRagSocColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.KeyRagSocColumn), Value, Me.dt750_169Ez.KeyRagSocColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property KeyCodFis() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.KeyCodFisColumn), Me.dt750_169Ez.KeyCodFisColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.KeyCodFisColumn), Value, Me.dt750_169Ez.KeyCodFisColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property KeyCodAnag() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.KeyCodAnagColumn), Me.dt750_169Ez.KeyCodAnagColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.KeyCodAnagColumn), Value, Me.dt750_169Ez.KeyCodAnagColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property Compilata() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.CompilataColumn), Me.dt750_169Ez.CompilataColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.CompilataColumn), Value, Me.dt750_169Ez.CompilataColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property Compilata_IRAP() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.Compilata_IRAPColumn), Me.dt750_169Ez.Compilata_IRAPColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.Compilata_IRAPColumn), Value, Me.dt750_169Ez.Compilata_IRAPColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property Chiusa() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.ChiusaColumn), Me.dt750_169Ez.ChiusaColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.ChiusaColumn), Value, Me.dt750_169Ez.ChiusaColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property Stampata() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.StampataColumn), Me.dt750_169Ez.StampataColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.StampataColumn), Value, Me.dt750_169Ez.StampataColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property Stampata_IRAP() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.Stampata_IRAPColumn), Me.dt750_169Ez.Stampata_IRAPColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.Stampata_IRAPColumn), Value, Me.dt750_169Ez.Stampata_IRAPColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property Scaricata() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.ScaricataColumn), Me.dt750_169Ez.ScaricataColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.ScaricataColumn), Value, Me.dt750_169Ez.ScaricataColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property Scaricata_IRAP() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.Scaricata_IRAPColumn), Me.dt750_169Ez.Scaricata_IRAPColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.Scaricata_IRAPColumn), Value, Me.dt750_169Ez.Scaricata_IRAPColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property Inviata() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.InviataColumn), Me.dt750_169Ez.InviataColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.InviataColumn), Value, Me.dt750_169Ez.InviataColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property Inviata_IRAP() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.Inviata_IRAPColumn), Me.dt750_169Ez.Inviata_IRAPColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.Inviata_IRAPColumn), Value, Me.dt750_169Ez.Inviata_IRAPColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property Accolta() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.AccoltaColumn), Me.dt750_169Ez.AccoltaColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.AccoltaColumn), Value, Me.dt750_169Ez.AccoltaColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property Accolta_IRAP() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.Accolta_IRAPColumn), Me.dt750_169Ez.Accolta_IRAPColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.Accolta_IRAPColumn), Value, Me.dt750_169Ez.Accolta_IRAPColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property Scartata() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.ScartataColumn), Me.dt750_169Ez.ScartataColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.ScartataColumn), Value, Me.dt750_169Ez.ScartataColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property Scartata_IRAP() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.Scartata_IRAPColumn), Me.dt750_169Ez.Scartata_IRAPColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.Scartata_IRAPColumn), Value, Me.dt750_169Ez.Scartata_IRAPColumn.ColumnName)
            End Set
			
        End Property
		
        ''' <summary>
        ''' Read through GetFieldShort, to match the Int16 column type given in InitClass. The
        ''' setter needs a value inside the Int16 range.
        ''' </summary>
        Public Property TipoDich() As Int16
			
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_169Ez.TipoDichColumn), Me.dt750_169Ez.TipoDichColumn.ColumnName)
            End Get
			
            Set(ByVal Value As Int16)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.TipoDichColumn), Value, Me.dt750_169Ez.TipoDichColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property TipoDich_IRAP() As Int16
			
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_169Ez.TipoDich_IRAPColumn), Me.dt750_169Ez.TipoDich_IRAPColumn.ColumnName)
            End Get
			
            Set(ByVal Value As Int16)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.TipoDich_IRAPColumn), Value, Me.dt750_169Ez.TipoDich_IRAPColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property Controllata() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.ControllataColumn), Me.dt750_169Ez.ControllataColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.ControllataColumn), Value, Me.dt750_169Ez.ControllataColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property Controllata_IRAP() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.Controllata_IRAPColumn), Me.dt750_169Ez.Controllata_IRAPColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.Controllata_IRAPColumn), Value, Me.dt750_169Ez.Controllata_IRAPColumn.ColumnName)
            End Set
			
        End Property
		
        ''' <summary>
        ''' This and the next property are the other Int16 columns, and they follow the same
        ''' GetFieldShort pattern as TipoDich.
        ''' </summary>
        Public Property StatoMessaggiRedd() As Int16
			
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_169Ez.StatoMessaggiReddColumn), Me.dt750_169Ez.StatoMessaggiReddColumn.ColumnName)
            End Get
			
            Set(ByVal Value As Int16)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.StatoMessaggiReddColumn), Value, Me.dt750_169Ez.StatoMessaggiReddColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property StatoMessaggiIrap() As Int16
			
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_169Ez.StatoMessaggiIrapColumn), Me.dt750_169Ez.StatoMessaggiIrapColumn.ColumnName)
            End Get
			
            Set(ByVal Value As Int16)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.StatoMessaggiIrapColumn), Value, Me.dt750_169Ez.StatoMessaggiIrapColumn.ColumnName)
            End Set
			
        End Property
		
        Public Property Simulazione() As String
			
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_169Ez.SimulazioneColumn), Me.dt750_169Ez.SimulazioneColumn.ColumnName)
            End Get
			
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.SimulazioneColumn), Value, Me.dt750_169Ez.SimulazioneColumn.ColumnName)
            End Set
			
        End Property
		
        ''' <summary>
        ''' The column fills itself on new rows from the autoincrement. Setting it by hand to a
        ''' value already used with the same KeyDic, process and user values breaks the unique key.
        ''' </summary>
        Public Property Sys_Identity() As Int32
			
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_169Ez.Sys_IdentityColumn), Me.dt750_169Ez.Sys_IdentityColumn.ColumnName)
            End Get
			
            Set(ByVal Value As Int32)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.Sys_IdentityColumn), Value, Me.dt750_169Ez.Sys_IdentityColumn.ColumnName)
            End Set
			
        End Property
		
        ''' <summary>
        ''' Part of the unique key together with KeyDic, Sys_Identity and Sys_UserNumber, and read
        ''' through GetFieldInt because the column is Int32.
        ''' </summary>
        Public Property Sys_ProcessId() As Int32
			
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_169Ez.Sys_ProcessIdColumn), Me.dt750_169Ez.Sys_ProcessIdColumn.ColumnName)
            End Get
			
            Set(ByVal Value As Int32)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.Sys_ProcessIdColumn), Value, Me.dt750_169Ez.Sys_ProcessIdColumn.ColumnName)
            End Set
			
        End Property
		
        ''' <summary>
        ''' The last column by ordinal, and the last part of the key order that FindByKey expects.
        ''' </summary>
        Public Property Sys_UserNumber() As Int32
			
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_169Ez.Sys_UserNumberColumn), Me.dt750_169Ez.Sys_UserNumberColumn.ColumnName)
            End Get
			
            Set(ByVal Value As Int32)
                MyBase.SetField(MyBase.Item(Me.dt750_169Ez.Sys_UserNumberColumn), Value, Me.dt750_169Ez.Sys_UserNumberColumn.ColumnName)
            End Set
			
        End Property
		
    End Class
	
#End Region

End Class
