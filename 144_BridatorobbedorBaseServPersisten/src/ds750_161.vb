' Defines a typed DataSet with one table named "750_161", whose rows hold several Int64 amounts,
' short string flags, two Int16 switches, three string key parts and the standard Sys_ columns.
' The outer set builds its table when created new, or rebuilds it from a serialized schema. The
' nested table class creates its columns and keeps each DataColumn in a field. The nested row
' class reads and writes every value through those fields, by way of the table it caches when
' built. Because rows and sets depend on those fields, any path that creates columns by name
' (deserialization, Clone) must call InitVars before a typed property is used.
Imports System
Imports System.Data
Imports System.Runtime.Serialization

Imports Bridator.Framework.Base.Serv_DefBase
Imports Bridator.Framework.Base.Serv_DefBase.DataTableBase
Imports Bridator.Framework.Base.Serv_DefBase.DataRowBase

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Serializable(), DebuggerStepThrough()> _
 Public Class ds750_161
    Inherits DataSetBase

    ''' <summary>
    ''' Backs the _750_161 property. InitClass sets it on a new set, and InitVars sets it after
    ''' deserialization or Clone. It stays Nothing when a deserialized schema had no table of that
    ''' name.
    ''' </summary>
    Private dt750_161 As _750_161DataTable

#Region " Constructors "
    ''' <summary>
    ''' Builds an empty set. After the base constructor, InitClass names the set, turns constraint
    ''' checking on and adds one new table with all its columns and its key.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitClass()
    End Sub

    ''' <summary>
    ''' Deserializing constructor. It first restores the structure from the schema text stored under
    ''' "XmlSchema", then loads the rows into it. The tables must exist before the data is read, or
    ''' the rows would have nowhere to go.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        ' When the stream carries a schema, the typed table is rebuilt from it. Without one, the
        ' set falls back to the same layout a new set gets.
        If Not strSchema Is Nothing Then
            ' A scratch DataSet parses the schema text first, so that its table, its name and its
            ' constraint setting can be read before anything is added to this set.
            Dim ds As New DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' The typed table is created from the schema table's name only, with no columns; the
            ' Merge below supplies them. A schema with no table named 750_161 adds nothing here,
            ' so InitVars later finds no table.
            If Not ds.Tables("750_161") Is Nothing Then Tables.Add(New _750_161DataTable(ds.Tables("750_161")))
            MyBase.DataSetName = ds.DataSetName
            ' The constraint setting comes from the schema rather than from InitClass, so a stream
            ' written with checks off is restored with checks off.
            MyBase.EnforceConstraints = ds.EnforceConstraints
            ' With MissingSchemaAction.Add, the merge copies into this set every column,
            ' constraint and table that the schema has and this set lacks. The scratch set holds
            ' no rows, so only structure moves across.
            MyBase.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars must follow Merge, because only now do the columns exist. Binding earlier
            ' would leave every column field Nothing.
            InitVars()
        Else
            InitClass()
        End If
        ' Runs in both branches, after the tables are in place, and fills them with the serialized
        ' rows.
        GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Rebinds the set's table field by name after the tables were built by something other than
    ''' InitClass. The CType raises InvalidCastException if a table of that name exists but is not
    ''' the typed class.
    ''' </summary>
    Friend Sub InitVars()
        dt750_161 = CType(MyBase.Tables("750_161"), _750_161DataTable)
        ' The table's own InitVars then rebinds its 29 column fields. It is skipped when no table
        ' of that name was found.
        If Not dt750_161 Is Nothing Then dt750_161.InitVars()
    End Sub

    ''' <summary>
    ''' Layout for a new set. The table constructor called here already creates all columns and the
    ''' five-column key, so the set only has to name itself and add the table.
    ''' </summary>
    Private Sub InitClass()
        DataSetName = "ds750_161"
        ' With this on, the table's unique key is checked each time a row is added or a key value
        ' changes.
        EnforceConstraints = True

        dt750_161 = New _750_161DataTable()
        Tables.Add(dt750_161)

    End Sub

    ''' <summary>
    ''' Returning False tells component serializers that consult this method not to persist the
    ''' Tables collection. The table is rebuilt instead by InitClass, or from the schema in the
    ''' deserializing constructor.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same reasoning as for Tables; this set defines no relations of its own.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns the first table in this set whose runtime type is exactly objType, cast to
    ''' DataTableBase.
    ''' </summary>
    Public Function GetTabellaByType(objType As Type) As DataTableBase

        Dim dt As DataTable
        For Each dt In Me.Tables
            ' The match is exact, not by inheritance. Passing GetType(ds750_161._750_161DataTable)
            ' returns the typed table, while passing GetType(DataTable) matches nothing, since the
            ' table's type is the derived class.
            If Object.Equals(dt.GetType, objType) Then Return CType(dt, DataTableBase)
        Next

        ' Reached when no table has that exact type, including when objType is Nothing.
        Return Nothing
    End Function

#End Region

    ''' <summary>
    ''' Returns the field kept by InitClass or InitVars, so after deserialization without a matching
    ''' table it returns Nothing.
    ''' </summary>
    Public ReadOnly Property _750_161() As _750_161DataTable
        Get
            Return dt750_161
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the schema but not the rows, into a new instance of this same class.
    ''' That makes the cast below hold.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_161 = CType(MyBase.Clone, ds750_161)
        ' Points the clone's table field at the clone's own table, so its property does not return
        ' this set's table.
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Typed table. Every row property reads its column through the fields below, so those fields
    ''' must always point at this table's own columns.
    ''' </summary>
    <DebuggerStepThrough()> _
    Public Class _750_161DataTable
        Inherits DataTableBase
        Implements IEnumerable

#Region " Columns "
        ''' <summary>
        ''' Each field holds one DataColumn of this table. InitClass sets them while creating the
        ''' columns, and InitVars re-reads them by name, so a column renamed in one place must be
        ''' renamed in the other.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcCalc_RT As DataColumn
        Private dcT61DiCui As DataColumn
        Private dcT61VediIstr As DataColumn
        Private dcT61 As DataColumn
        Private dcT62_RivPart As DataColumn
        Private dcT62DiCui As DataColumn
        Private dcT62 As DataColumn
        Private dcT63Minusv As DataColumn
        Private dcT63 As DataColumn
        Private dcCalc_T64 As DataColumn
        Private dcT64_1 As DataColumn
        Private dcT64_2 As DataColumn
        Private dcT64_3 As DataColumn
        Private dcT64_4 As DataColumn
        Private dcT64 As DataColumn
        Private dcT65 As DataColumn
        Private dcT66 As DataColumn
        Private dcT67 As DataColumn
        Private dcT69 As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

#End Region

#Region " Construcors "
        ''' <summary>
        ''' Creates the table with bridator full column layout, then sets the database settings the base
        ''' class works with. InitClass runs first, so the columns exist before the settings are
        ''' applied.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_161")
            InitClass()
            MyBase.NomeDatabase = "TELROTRO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Used by the deserializing set constructor. It copies only the table name, so the table
        ''' starts with no columns; they arrive through the set's Merge, and InitVars binds them
        ''' afterwards. The five settings match the parameterless constructor and must be changed in
        ''' both together.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            MyBase.NomeDatabase = "TELROTRO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Looks each column up by name in the table's current Columns. A name not found leaves its
        ''' field Nothing. Called after Clone and after deserialization, when the columns were
        ''' created by the framework rather than by InitClass.
        ''' </summary>
        Friend Sub InitVars()
            dcFLAG = MyBase.Columns("FLAG")
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
            dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcCalc_RT = MyBase.Columns("Calc_RT")
            dcT61DiCui = MyBase.Columns("T61DiCui")
            dcT61VediIstr = MyBase.Columns("T61VediIstr")
            dcT61 = MyBase.Columns("T61")
            dcT62_RivPart = MyBase.Columns("T62_RivPart")
            dcT62DiCui = MyBase.Columns("T62DiCui")
            dcT62 = MyBase.Columns("T62")
            dcT63Minusv = MyBase.Columns("T63Minusv")
            dcT63 = MyBase.Columns("T63")
            dcCalc_T64 = MyBase.Columns("Calc_T64")
            dcT64_1 = MyBase.Columns("T64_1")
            dcT64_2 = MyBase.Columns("T64_2")
            dcT64_3 = MyBase.Columns("T64_3")
            dcT64_4 = MyBase.Columns("T64_4")
            dcT64 = MyBase.Columns("T64")
            dcT65 = MyBase.Columns("T65")
            dcT66 = MyBase.Columns("T66")
            dcT67 = MyBase.Columns("T67")
            dcT69 = MyBase.Columns("T69")
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

        ''' <summary>
        ''' Creates the 29 columns in a fixed order, keeps each in its field, then adds the
        ''' five-column unique key. The column order here is the order in which Columns and
        ''' ItemArray present the values.
        ''' </summary>
        Private Sub InitClass()
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' On a string column, a value longer than MaxLength is rejected with an
            ' ArgumentException when it is set. FLAG holds at most one character, so setting "AB"
            ' fails.
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)

            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DatVar accepts up to six characters and OraVar up to four. A seven-character DatVar
            ' value is refused by the column.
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
            ' The "PK" entry is a marker stored in the column's ExtendedProperties for code that
            ' reads it. Sys_NumArc and Sys_Identity, which are also in the key below, do not carry
            ' it.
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

            ' Int16 column. The row's Calc_RT setter limits it to 0 or 1; the column itself
            ' accepts any Int16.
            dcCalc_RT = New DataColumn("Calc_RT", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalc_RT)

            ' The Int64 amount columns get no MaxLength, because that limit applies only to string
            ' columns.
            dcT61DiCui = New DataColumn("T61DiCui", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT61DiCui)

            dcT61VediIstr = New DataColumn("T61VediIstr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcT61VediIstr.MaxLength = 1
            MyBase.Columns.Add(dcT61VediIstr)

            dcT61 = New DataColumn("T61", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT61)

            dcT62_RivPart = New DataColumn("T62_RivPart", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcT62_RivPart.MaxLength = 1
            MyBase.Columns.Add(dcT62_RivPart)

            dcT62DiCui = New DataColumn("T62DiCui", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT62DiCui)

            dcT62 = New DataColumn("T62", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT62)

            dcT63Minusv = New DataColumn("T63Minusv", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT63Minusv)

            dcT63 = New DataColumn("T63", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT63)

            dcCalc_T64 = New DataColumn("Calc_T64", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalc_T64)

            dcT64_1 = New DataColumn("T64_1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT64_1)

            dcT64_2 = New DataColumn("T64_2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT64_2)

            dcT64_3 = New DataColumn("T64_3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT64_3)

            dcT64_4 = New DataColumn("T64_4", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT64_4)

            dcT64 = New DataColumn("T64", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT64)

            dcT65 = New DataColumn("T65", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT65)

            dcT66 = New DataColumn("T66", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT66)

            dcT67 = New DataColumn("T67", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT67)

            dcT69 = New DataColumn("T69", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcT69)

            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)

            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_Identity must have a value, and it is filled automatically. NewRow takes the
            ' next number when it creates a row: 1 for the first row, then 2, 3 and so on. A row
            ' created and never added still uses up its number.
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1


            ' Added before the key is built, because the UniqueConstraint below needs the column
            ' to belong to this table already.
            MyBase.Columns.Add(dcSys_Identity)

            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Non-nullable with no default, so a row must have Sys_NumDic set before Rows.Add.
            ' Otherwise the add fails with a NoNullAllowedException.
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)

            ' The last argument makes this constraint the table's primary key. The five columns
            ' then become non-nullable, and Rows.Find in FindByKey relies on this key. The column
            ' order here is the order FindByKey passes bridator values in, so keep the two in step.
            ' With EnforceConstraints on, adding a second row with the same five values raises a
            ' ConstraintException.
            Constraints.Add(New UniqueConstraint("Uqc750_161", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))

        End Sub

        ''' <summary>
        ''' Each column property returns the field bound by InitClass or InitVars. Row properties
        ''' call these on every read and write, rather than keeping their own column references.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return dcFLAG
            End Get
        End Property

        ''' <summary>
        '''data dell'ultima variazione o creazione- [Colonna facoltativa]Esempio(data compilazione).F
        ''' </summary>
        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return dcDatVar
            End Get
        End Property

        ''' <summary>
        '''ora dell'ultima variazione o creazione.F
        ''' </summary>
        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return dcOraVar
            End Get
        End Property

        ''' <summary>
        '''riservato.F
        ''' </summary>
        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return dcFlagEdit
            End Get
        End Property

        ''' <summary>
        ''' The three Chiave columns, together with Sys_NumArc and Sys_Identity, make up the table's
        ''' key, in the order FindByKey expects.
        ''' </summary>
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

        ''' <summary>
        '''Default = 0Range = 0 a 1
        ''' </summary>
        Public ReadOnly Property Calc_RTColumn() As DataColumn
            Get
                Return dcCalc_RT
            End Get
        End Property

        ''' <summary>
        '''Se diversa da 0 si ha un rianno di reliquati pari a riga 61 per stampare anno di provenienza.
        ''' </summary>
        Public ReadOnly Property T61DiCuiColumn() As DataColumn
            Get
                Return dcT61DiCui
            End Get
        End Property

        Public ReadOnly Property T61VediIstrColumn() As DataColumn
            Get
                Return dcT61VediIstr
            End Get
        End Property

        ''' <summary>
        '''valore
        ''' </summary>
        Public ReadOnly Property T61Column() As DataColumn
            Get
                Return dcT61
            End Get
        End Property

        ''' <summary>
        ''' Descrizione: 'Se '+',si ha un rianno di residui passivi per G.A.depurati di anni precedenti maggiori all'esercizio in corso di chiusura;se '-' : si ha un aggiunta (anni precedenti attivi) al R.A. dell'esercizio in chiusura. 
        ''' </summary>
        Public ReadOnly Property T62_RivPartColumn() As DataColumn
            Get
                Return dcT62_RivPart
            End Get
        End Property

        Public ReadOnly Property T62DiCuiColumn() As DataColumn
            Get
                Return dcT62DiCui
            End Get
        End Property

        Public ReadOnly Property T62Column() As DataColumn
            Get
                Return dcT62
            End Get
        End Property

        Public ReadOnly Property T63MinusvColumn() As DataColumn
            Get
                Return dcT63Minusv
            End Get
        End Property

        Public ReadOnly Property T63Column() As DataColumn
            Get
                Return dcT63
            End Get
        End Property

        ''' <summary>
        '''Range = 0 a 1
        ''' </summary>
        Public ReadOnly Property Calc_T64Column() As DataColumn
            Get
                Return dcCalc_T64
            End Get
        End Property

        Public ReadOnly Property T64_1Column() As DataColumn
            Get
                Return dcT64_1
            End Get
        End Property

        Public ReadOnly Property T64_2Column() As DataColumn
            Get
                Return dcT64_2
            End Get
        End Property

        Public ReadOnly Property T64_3Column() As DataColumn
            Get
                Return dcT64_3
            End Get
        End Property

        Public ReadOnly Property T64_4Column() As DataColumn
            Get
                Return dcT64_4
            End Get
        End Property

        Public ReadOnly Property T64Column() As DataColumn
            Get
                Return dcT64
            End Get
        End Property

        Public ReadOnly Property T65Column() As DataColumn
            Get
                Return dcT65
            End Get
        End Property

        Public ReadOnly Property T66Column() As DataColumn
            Get
                Return dcT66
            End Get
        End Property

        Public ReadOnly Property T67Column() As DataColumn
            Get
                Return dcT67
            End Get
        End Property

        Public ReadOnly Property T69Column() As DataColumn
            Get
                Return dcT69
            End Get
        End Property

#End Region

#Region " Columns def. standard "
        ''' <summary>
        ''' colonna Sys_NumArc conterrà il numero dell'archivio per il quale deve essere inviato
        ''' </summary>
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return dcSys_NumArc
            End Get
        End Property

        ''' <summary>
        ''' colonna Sys_Identity conterrà il codice univoco della riga che verrà utilizzato da eventuali tabelle figlie
        ''' </summary>
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property

        ''' <summary>
        ''' colonna Sys_NumDic definisce la versione dell'istruzione..Servirà per forzare gli utilizzatori che hanno acquisito precedentemente una determinata versione dell'istruzione ad utilizzare quella pià aggiornata
        ''' </summary>
        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return dcSys_NumDic
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Same as Rows.Count, so rows marked Deleted but not yet accepted are still counted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Index is zero-based over Rows. An index out of range raises IndexOutOfRangeException.
        ''' The cast holds because NewRowFromBuilder makes every row of this table a _750_161Row.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_161Row
            Get
                Return CType(Me.Rows(index), _750_161Row)
            End Get
        End Property

        ''' <summary>
        ''' The base Clone copies structure without rows, into an instance of this class. InitVars
        ''' then points the clone's column fields at the clone's own columns, so its rows do not
        ''' read through this table's columns.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_161DataTable = CType(MyBase.Clone, _750_161DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The new row is detached and already has bridator Sys_Identity. It is neither counted nor
        ''' found until it is added.
        ''' </summary>
        Public Function New_750_161Row() As _750_161Row
            ' NewRow calls NewRowFromBuilder below, which is why the cast to _750_161Row holds.
            ' Sys_Identity is already numbered at this point.
            Return CType(Me.NewRow, _750_161Row)
        End Function

        Public Sub Remove_750_161Row(ByVal row As _750_161Row)
            ' Rows.Remove takes the row out at once instead of marking it Deleted, so no pending
            ' deletion is left among the table's changes.
            Rows.Remove(row)
        End Sub

        Public Sub Add_750_161Row(ByVal row As _750_161Row)
            ' The three Chiave strings, Sys_NumArc and Sys_NumDic must all hold values first.
            ' Otherwise Rows.Add raises NoNullAllowedException, since the key and Sys_NumDic
            ' forbid nulls.
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Lets For Each run directly over the table. Items come back typed as Object but are
        ''' _750_161Row instances, and rows marked Deleted are included.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The table calls this for every row it creates, through NewRow, loading or merging, so
        ''' all rows of this table are _750_161Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_161Row(builder)
        End Function

        ''' <summary>
        ''' Tells the table which row class to use when it builds typed row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_161Row)
        End Function

        ''' <summary>
        ''' Shadows any FindByKey of the base class for callers typed as this table. It returns
        ''' Nothing when no row has these five values.
        ''' </summary>
        Public Shadows Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_161Row
            ' Rows.Find matches the array against the primary key position by position, so the
            ' order must follow the constraint: ChiavePadreDic, ChiavePadreCustom, ChiaveCustom,
            ' Sys_NumArc, Sys_Identity. For example, FindByKey("A001", "X01", "Y01", "001", 3)
            ' looks for the row with those three strings, archive "001" and identity 3.
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_161Row)
        End Function

    End Class

#Region "Row"


    ''' <summary>
    ''' Typed row. Each property has the same shape: it gets the DataColumn from the cached table,
    ''' reads the raw cell with Me(fld), and passes it with the column name to a base-class helper.
    ''' </summary>
    <DebuggerStepThrough()> Public Class _750_161Row
        Inherits DataRowBase

        ''' <summary>
        ''' The table this row was built for. The properties depend on its column fields being
        ''' bound.
        ''' </summary>
        Private dt750_161 As _750_161DataTable

        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The typed table is cached once, when the row is built, and every property below
            ' reads bridator columns through it.
            dt750_161 = CType(Me.Table, _750_161DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                Dim fld As DataColumn = dt750_161.FLAGColumn
                ' The raw cell and the column name go to the base GetFieldString, which decides
                ' what comes back for an empty cell.
                Return MyBase.GetFieldString(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim fld As DataColumn = dt750_161.FLAGColumn
                ' Writes go through SetField with the column name as well, so the base class can
                ' report which column a value was meant for.
                SetField(Of String)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Dim fld As DataColumn = dt750_161.DatVarColumn
                Return MyBase.GetFieldString(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim fld As DataColumn = dt750_161.DatVarColumn
                SetField(Of String)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Dim fld As DataColumn = dt750_161.OraVarColumn
                Return MyBase.GetFieldString(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim fld As DataColumn = dt750_161.OraVarColumn
                SetField(Of String)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Dim fld As DataColumn = dt750_161.FlagEditColumn
                Return MyBase.GetFieldString(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim fld As DataColumn = dt750_161.FlagEditColumn
                SetField(Of String)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreDic() As String
            Get
                Dim fld As DataColumn = dt750_161.ChiavePadreDicColumn
                Return MyBase.GetFieldString(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim fld As DataColumn = dt750_161.ChiavePadreDicColumn
                SetField(Of String)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Dim fld As DataColumn = dt750_161.ChiavePadreCustomColumn
                Return MyBase.GetFieldString(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim fld As DataColumn = dt750_161.ChiavePadreCustomColumn
                SetField(Of String)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Dim fld As DataColumn = dt750_161.ChiaveCustomColumn
                Return MyBase.GetFieldString(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim fld As DataColumn = dt750_161.ChiaveCustomColumn
                SetField(Of String)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Default = 0Range = 0 a 1
        ''' </summary>
        Public Property Calc_RT() As Int16
            Get
                ' Read back as Int16 by the base GetFieldShort. No range check happens on reading,
                ' so a value loaded from elsewhere comes back as stored.
                Dim fld As DataColumn = dt750_161.Calc_RTColumn
                Return MyBase.GetFieldShort(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Only 0 and 1 pass. The value's text must occur inside "0|1": 0 gives "0" and 1
                ' gives "1", which both match, while 2 gives "2", 10 gives "10" and -1 gives "-1",
                ' none of which occur.
                If Not ("0|1".Contains(Value.ToString)) Then
                    ' A rejected value shows a modal message box naming the value and the column,
                    ' raises no exception, and leaves the stored value as it was.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_RT della tabella 750_161", Value.ToString))
                Else
                    Dim fld As DataColumn = dt750_161.Calc_RTColumn
                    SetField(Of Int16)(Me(fld), Value, fld.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Se diversa da 0 si ha un rianno di reliquati pari a riga 61 per stampare anno di provenienza.
        ''' </summary>
        Public Property T61DiCui() As Int64
            Get
                Dim fld As DataColumn = dt750_161.T61DiCuiColumn
                ' Int64 amounts are read through the base GetFieldlong. The same pattern repeats
                ' for every T column below.
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Dim fld As DataColumn = dt750_161.T61DiCuiColumn
                SetField(Of Int64)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A second, read-only form of the same amount. It passes bolNegative through to
        ''' GetFieldlong, which decides how the flag changes the value returned; the stored value is
        ''' not touched.
        ''' </summary>
        Public ReadOnly Property T61DiCui(ByVal bolNegative As Boolean) As Int64
            Get
                Dim fld As DataColumn = dt750_161.T61DiCuiColumn
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T61VediIstr() As String
            Get
                Dim fld As DataColumn = dt750_161.T61VediIstrColumn
                Return MyBase.GetFieldString(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim fld As DataColumn = dt750_161.T61VediIstrColumn
                SetField(Of String)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' T61, like the other amount properties, has a plain read-write form and a read-only form
        ''' taking bolNegative. The two forms read the same column.
        ''' </summary>
        Public Property T61() As Int64
            Get
                Dim fld As DataColumn = dt750_161.T61Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Dim fld As DataColumn = dt750_161.T61Column
                SetField(Of Int64)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T61(ByVal bolNegative As Boolean) As Int64
            Get
                Dim fld As DataColumn = dt750_161.T61Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Se '+',si ha un rianno di residui passivi per G.A.depurati di anni precedenti maggiori all'esercizio in corso di chiusura;se '-' : si ha un aggiunta (anni precedenti attivi) al R.A. dell'esercizio in chiusura. 
        ''' </summary>
        Public Property T62_RivPart() As String
            Get
                Dim fld As DataColumn = dt750_161.T62_RivPartColumn
                Return MyBase.GetFieldString(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' The setter stores any string. Only the column's MaxLength of one character
                ' limits what is kept.
                Dim fld As DataColumn = dt750_161.T62_RivPartColumn
                SetField(Of String)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public Property T62DiCui() As Int64
            Get
                Dim fld As DataColumn = dt750_161.T62DiCuiColumn
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Dim fld As DataColumn = dt750_161.T62DiCuiColumn
                SetField(Of Int64)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T62DiCui(ByVal bolNegative As Boolean) As Int64
            Get
                Dim fld As DataColumn = dt750_161.T62DiCuiColumn
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T62() As Int64
            Get
                Dim fld As DataColumn = dt750_161.T62Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Dim fld As DataColumn = dt750_161.T62Column
                SetField(Of Int64)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T62(ByVal bolNegative As Boolean) As Int64
            Get
                Dim fld As DataColumn = dt750_161.T62Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T63Minusv() As Int64
            Get
                Dim fld As DataColumn = dt750_161.T63MinusvColumn
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Dim fld As DataColumn = dt750_161.T63MinusvColumn
                SetField(Of Int64)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T63Minusv(ByVal bolNegative As Boolean) As Int64
            Get
                Dim fld As DataColumn = dt750_161.T63MinusvColumn
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T63() As Int64
            Get
                Dim fld As DataColumn = dt750_161.T63Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Dim fld As DataColumn = dt750_161.T63Column
                SetField(Of Int64)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T63(ByVal bolNegative As Boolean) As Int64
            Get
                Dim fld As DataColumn = dt750_161.T63Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Range = 0 a 1
        ''' </summary>
        Public Property Calc_T64() As Int16
            Get
                ' Calc_T64 shares Calc_RT's Int16 type, but its setter below performs no 0-to-1
                ' check. Any Int16 is stored.
                Dim fld As DataColumn = dt750_161.Calc_T64Column
                Return MyBase.GetFieldShort(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Dim fld As DataColumn = dt750_161.Calc_T64Column
                SetField(Of Int16)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The four T64 parts and T64 are separate columns. No property here derives one from the
        ''' others, so each must be set on its own.
        ''' </summary>
        Public Property T64_1() As Int64
            Get
                Dim fld As DataColumn = dt750_161.T64_1Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Dim fld As DataColumn = dt750_161.T64_1Column
                SetField(Of Int64)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T64_1(ByVal bolNegative As Boolean) As Int64
            Get
                Dim fld As DataColumn = dt750_161.T64_1Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T64_2() As Int64
            Get
                Dim fld As DataColumn = dt750_161.T64_2Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Dim fld As DataColumn = dt750_161.T64_2Column
                SetField(Of Int64)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T64_2(ByVal bolNegative As Boolean) As Int64
            Get
                Dim fld As DataColumn = dt750_161.T64_2Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T64_3() As Int64
            Get
                Dim fld As DataColumn = dt750_161.T64_3Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Dim fld As DataColumn = dt750_161.T64_3Column
                SetField(Of Int64)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T64_3(ByVal bolNegative As Boolean) As Int64
            Get
                Dim fld As DataColumn = dt750_161.T64_3Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T64_4() As Int64
            Get
                Dim fld As DataColumn = dt750_161.T64_4Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Dim fld As DataColumn = dt750_161.T64_4Column
                SetField(Of Int64)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T64_4(ByVal bolNegative As Boolean) As Int64
            Get
                Dim fld As DataColumn = dt750_161.T64_4Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T64() As Int64
            Get
                Dim fld As DataColumn = dt750_161.T64Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Dim fld As DataColumn = dt750_161.T64Column
                SetField(Of Int64)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T64(ByVal bolNegative As Boolean) As Int64
            Get
                Dim fld As DataColumn = dt750_161.T64Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T65() As Int64
            Get
                Dim fld As DataColumn = dt750_161.T65Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Dim fld As DataColumn = dt750_161.T65Column
                SetField(Of Int64)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T65(ByVal bolNegative As Boolean) As Int64
            Get
                Dim fld As DataColumn = dt750_161.T65Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T66() As Int64
            Get
                Dim fld As DataColumn = dt750_161.T66Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Dim fld As DataColumn = dt750_161.T66Column
                SetField(Of Int64)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T66(ByVal bolNegative As Boolean) As Int64
            Get
                Dim fld As DataColumn = dt750_161.T66Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T67() As Int64
            Get
                Dim fld As DataColumn = dt750_161.T67Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Dim fld As DataColumn = dt750_161.T67Column
                SetField(Of Int64)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T67(ByVal bolNegative As Boolean) As Int64
            Get
                Dim fld As DataColumn = dt750_161.T67Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T69() As Int64
            Get
                Dim fld As DataColumn = dt750_161.T69Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Dim fld As DataColumn = dt750_161.T69Column
                SetField(Of Int64)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T69(ByVal bolNegative As Boolean) As Int64
            Get
                Dim fld As DataColumn = dt750_161.T69Column
                Return MyBase.GetFieldlong(Me(fld), fld.ColumnName, bolNegative)
            End Get
        End Property

#Region " Valori Standard "
        ''' <summary>
        ''' colonna Sys_NumArc conterrà il numero dell'archivio per il quale deve essere inviato
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Dim fld As DataColumn = dt750_161.Sys_NumArcColumn
                Return MyBase.GetFieldString(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As String)
                Dim fld As DataColumn = dt750_161.Sys_NumArcColumn
                SetField(Of String)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' colonna Sys_Identity conterrà il codice univoco della riga che verrà utilizzato da eventuali tabelle figlie
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                ' Read as a plain Integer through GetFieldInt. A new row already holds the number
                ' given at NewRow.
                Dim fld As DataColumn = dt750_161.Sys_IdentityColumn
                Return MyBase.GetFieldInt(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                ' Setting Sys_Identity replaces the automatic number. Because the column is part
                ' of the key, a value equal to another row's, with the other four key parts also
                ' equal, raises ConstraintException while constraints are enforced.
                Dim fld As DataColumn = dt750_161.Sys_IdentityColumn
                SetField(Of Integer)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' colonna Sys_NumDic definisce la versione dell'istruzione..Servirà per forzare gli utilizzatori che hanno acquisito precedentemente una determinata versione dell'istruzione ad utilizzare quella pià aggiornata
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                Dim fld As DataColumn = dt750_161.Sys_NumDicColumn
                ' Sys_NumDic has no automatic value, so it reads whatever was last set. Setting it
                ' is required before the row can be added.
                Return MyBase.GetFieldInt(Me(fld), fld.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                ' Writes through SetField like the other properties. The column forbids nulls, so
                ' the row needs this value before Rows.Add.
                Dim fld As DataColumn = dt750_161.Sys_NumDicColumn
                SetField(Of Integer)(Me(fld), Value, fld.ColumnName)
            End Set
        End Property


#End Region

    End Class

#End Region

End Class
