' Declares a typed ADO.NET DataSet that holds one table named 750_387, together with its typed
' DataTable and typed DataRow classes. The dataset constructor, or its deserialization
' constructor, creates the table. InitVars on the dataset and then on the table binds the private
' column fields that every typed accessor reads, so those fields must be bound before any row
' property is used. The table has string key columns, 64-bit value columns and three session
' columns, and a five-column primary key that FindByKey searches. Each row property reads the
' stored value, passes it to a helper (GetFieldString, GetFieldlong, GetFieldInt or SetField) and
' writes the result back to the same column.
Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' This is a typed dataset with one table, "750_387". Serialization carries the XML schema and the
''' data, and the protected constructor rebuilds both. DebuggerStepThrough makes the debugger step
''' over all bridator members.
''' </summary>
<Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> Public Class ds750_387
    Inherits DataSetBase

#Region "Tables"
    ''' <summary>
    ''' Holds the dataset's single typed table. InitClass sets it on normal construction, InitVars
    ''' sets it after deserialization or cloning, and the _750_387 property returns it. It is
    ''' Nothing when a deserialized schema held no table named 750_387.
    ''' </summary>
    Private dt750_387 As _750_387DataTable
#End Region ' Tables


#Region " Costructors, Initializers, etc ..."
    ''' <summary>
    ''' Parameterless construction builds the schema in code through InitClass, so a new instance
    ''' already holds the empty table with all its columns and the five-column key.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization constructor. When the stream carries a non-Nothing XmlSchema entry, the
    ''' table and its columns are rebuilt from that schema rather than from InitClass. Otherwise the
    ''' schema defined in code is used.
    ''' </summary>
    Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, _
                                 ByVal context As Runtime.Serialization.StreamingContext)
        MyBase.New()
        ' SerializationInfo.GetValue throws SerializationException when no XmlSchema entry was
        ' written at all. The Nothing test below only covers an entry whose value is Nothing.
        Dim schema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Not (schema Is Nothing) Then
            ' The schema is parsed into a separate plain DataSet first, so it can be checked for
            ' the 750_387 table before anything is added to this instance.
            Dim ds As DataSet = New DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(schema)))
            ' If the schema names no table 750_387, no typed table is added, and the Merge below
            ' adds whatever tables the schema does hold as plain DataTable objects.
            If Not (ds.Tables("750_387") Is Nothing) Then
                ' The typed table is added empty, through the constructor that takes only a name
                ' and skips InitClass. Its columns and key arrive through the Merge below, which
                ' finds this table by its matching name and, with MissingSchemaAction.Add, adds
                ' the schema's columns to it.
                Tables.Add(New _750_387DataTable(ds.Tables("750_387")))
            End If
            ' The dataset name and the constraint setting come from the schema, not from the
            ' defaults that InitClass would set.
            DataSetName = ds.DataSetName
            EnforceConstraints = ds.EnforceConstraints
            ' ds holds schema only and no rows, so this merge transfers structure: columns,
            ' constraints and any tables not already present.
            Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars must come after Merge, because the columns exist only once the merge is
            ' done. Binding earlier would leave every column field Nothing, and every row property
            ' would then fail.
            InitVars()
        Else
            ' With no schema in the stream, this falls back to the table defined in code, exactly
            ' as the public constructor does.
            InitClass()
        End If
        ' Row data is read from info last, once the typed table and bridator columns exist, so the
        ' loaded rows are built as _750_387Row objects.
        MyBase.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Re-binds dt750_387 by looking the table up by name. CType of a missing table gives Nothing,
    ''' and the Nothing test then skips column binding instead of throwing.
    ''' </summary>
    Friend Sub InitVars()
        dt750_387 = CType(Tables("750_387"), _750_387DataTable)
        If Not (dt750_387 Is Nothing) Then dt750_387.InitVars()
    End Sub

    ''' <summary>
    ''' Names the dataset and turns on constraint checking. Once the table is attached, a null or
    ''' duplicate primary key raises an exception when a row is added or changed.
    ''' </summary>
    Private Sub InitClass()
        DataSetName = "ds750_387"
        EnforceConstraints = True

        dt750_387 = New _750_387DataTable()
        ' Adding the table to Tables attaches it to this dataset, so from here the dataset's
        ' EnforceConstraints setting governs the table's key checks.
        Tables.Add(dt750_387)
    End Sub

    ''' <summary>
    ''' Returning False keeps design-time serializers from persisting the Tables collection, because
    ''' every constructor re-creates the table itself.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' There are no relations to persist, and the constructors define none either.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function
#End Region

    ''' <summary>
    ''' Searches the tables one by one for a table whose runtime type equals objtype exactly. A
    ''' subclass of objtype does not match, because Type objects are compared rather than tested for
    ''' assignability. With this dataset, GetType(_750_387DataTable) returns the single table and
    ''' any other type returns Nothing. If the matching table does not derive from DataTableBase,
    ''' the cast throws InvalidCastException.
    ''' </summary>
    Public Overloads Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        Dim objDataTable As DataTable
        For Each objDataTable In Me.Tables
            If Object.Equals(objDataTable.GetType, objtype) Then
                Return CType(objDataTable, DataTableBase)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the cached field rather than looking the table up, so it is Nothing after
    ''' deserializing a schema that lacked the table.
    ''' </summary>
    Public ReadOnly Property _750_387() As _750_387DataTable
        Get
            Return dt750_387
        End Get
    End Property

    ''' <summary>
    ''' Copies structure only, not rows. The copy then runs InitVars, so its dt750_387 field and
    ''' column fields point at the copy's own table rather than staying unset.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim val_ds As ds750_387
        ' The cast holds because the base Clone creates an instance of this object's runtime type.
        val_ds = CType(MyBase.Clone, ds750_387)
        val_ds.InitVars()
        Return val_ds
    End Function

    '*******************************************************************
    '*
    '* Nome: 750_387DataTable
    '*
    '* Descrizione: Classe che rappresenta la table 750_387
    '*
    '*******************************************************************
    <System.Diagnostics.DebuggerStepThrough()> Public Class _750_387DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable


#Region " Columns "
        ''' <summary>
        ''' InitClass fills these fields by creating the columns. InitVars fills them by looking up
        ''' columns that already exist by name. The typed accessors below return the fields
        ''' directly.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcChiaveMov As DataColumn
        Private dcTipo As DataColumn
        Private dcU1Des As DataColumn
        Private dcU2 As DataColumn
        Private dcU3 As DataColumn
        Private dcU5DiCui As DataColumn
        Private dcU5DiCui2 As DataColumn
        Private dcU5DiCuiB2 As DataColumn
        Private dcU5DiCuiC2 As DataColumn
        Private dcU5DiCuiD2 As DataColumn
        Private dcU5DiCuiE2 As DataColumn
        Private dcU5 As DataColumn
        Private dcU6 As DataColumn
        Private dcU7Rit As DataColumn
        Private dcU7IvaPerAcc As DataColumn
        Private dcU7IvaSal As DataColumn
        Private dcU7ImpSost As DataColumn
        Private dcU8 As DataColumn
        Private dcU9 As DataColumn
        Private dcU10 As DataColumn
        Private dcU11 As DataColumn
        Private dcRettCredito As DataColumn
        Private dcU12 As DataColumn


        'session
        Private dcSys_Identity As DataColumn
        ''' <summary>
        ''' Together with Sys_UserNumber, this column ends the five-column key that FindByKey
        ''' searches.
        ''' </summary>
        Private dcSys_ProcessId As DataColumn
        Private dcSys_UserNumber As DataColumn


#End Region

#Region " Costructors, Initializers, etc ..."
        ''' <summary>
        ''' Builds the columns and key in code through InitClass, then sets the same framework
        ''' properties as the other constructor.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_387")
            Me.InitClass()

            'modifica eseguita per avere il nome del db
            NomeDatabase = "TELROTRO-2024"
            'modifica eseguita per avere il nome del db
            'modifica eseguita perla gestione del db unico
            YearForDbUnico = "2024"
            'modifica eseguita perla gestione del db unico

            Schema = ""
            'modifica eseguita per avere l'ordine di aggiornamento
            OrdineAggiornamento = 0

            ' Both constructors finish with the same property values, so a table rebuilt from a
            ' schema carries the same settings as one built in code.
            ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Creates only an empty, named table for the deserialization path. InitClass is not
        ''' called, so no columns or key exist until the dataset merges the schema in and calls
        ''' InitVars. Only the table's name is taken from the argument.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)

            'modifica eseguita per avere il nome del db
            NomeDatabase = "TELROTRO-2024"
            'modifica eseguita per avere il nome del db
            'modifica eseguita perla gestione del db unico
            YearForDbUnico = "2024"
            'modifica eseguita perla gestione del db unico

            Schema = ""
            'modifica eseguita per avere l'ordine di aggiornamento
            OrdineAggiornamento = 0

            ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Binds each column field to a column that already exists in the table. Nothing is created
        ''' here, so InitVars is only useful after the columns are present.
        ''' </summary>
        Friend Sub InitVars()

            ' The Columns string indexer falls back to a case-insensitive match and returns
            ' Nothing when no column is found. A column missing from a deserialized schema
            ' therefore leaves its field Nothing, and the matching row property fails when used.
            dcFLAG = MyBase.Columns("FLAG")
            dcChiavePadre = MyBase.Columns("ChiavePadre")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcChiaveMov = MyBase.Columns("ChiaveMov")
            dcTipo = MyBase.Columns("Tipo")
            dcU1Des = MyBase.Columns("U1Des")
            dcU2 = MyBase.Columns("U2")
            dcU3 = MyBase.Columns("U3")
            dcU5DiCui = MyBase.Columns("U5DiCui")
            dcU5DiCui2 = MyBase.Columns("U5DiCui2")
            dcU5DiCuiB2 = MyBase.Columns("U5DiCuiB2")
            dcU5DiCuiC2 = MyBase.Columns("U5DiCuiC2")
            dcU5DiCuiD2 = MyBase.Columns("U5DiCuiD2")
            dcU5DiCuiE2 = MyBase.Columns("U5DiCuiE2")
            dcU5 = MyBase.Columns("U5")
            dcU6 = MyBase.Columns("U6")
            dcU7Rit = MyBase.Columns("U7Rit")
            dcU7IvaPerAcc = MyBase.Columns("U7IvaPerAcc")
            dcU7IvaSal = MyBase.Columns("U7IvaSal")
            dcU7ImpSost = MyBase.Columns("U7ImpSost")
            dcU8 = MyBase.Columns("U8")
            dcU9 = MyBase.Columns("U9")
            dcU10 = MyBase.Columns("U10")
            dcU11 = MyBase.Columns("U11")
            dcRettCredito = MyBase.Columns("RettCredito")
            dcU12 = MyBase.Columns("U12")


            ' The session columns are bound the same way. If a deserialized schema lacks them, the
            ' Sys_ accessors fail.
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")
        End Sub

        ''' <summary>
        ''' Creates every column in this order. That order is also the column ordinal order seen
        ''' through ItemArray, so reordering these blocks shifts positional access.
        ''' </summary>
        Private Sub InitClass()

            ' A string column with MaxLength rejects a longer string with ArgumentException when
            ' it is stored. FLAG accepts at most one character.
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)

            ' ChiavePadre, ChiaveCustom and ChiaveMov are the three string members of the unique
            ' key. Their limits of 4, 3 and 4 characters bound every key value, so "A0012" cannot
            ' be stored as a ChiavePadre.
            dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The PK extended property is only a marker stored on the column. ADO.NET does not
            ' enforce anything from it; key enforcement comes from the constraint at the end of
            ' this method.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadre)

            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)

            dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveMov.MaxLength = 4
            dcChiaveMov.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveMov)

            dcTipo = New DataColumn("Tipo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcTipo.MaxLength = 2
            dcTipo.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcTipo)

            dcU1Des = New DataColumn("U1Des", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Descriptive text of up to 60 characters, outside any key.
            dcU1Des.MaxLength = 60
            MyBase.Columns.Add(dcU1Des)

            ' The Int64 value columns set neither AllowDBNull nor a default, so a new row holds
            ' DBNull in each until a value is assigned. What such a field reads as is then up to
            ' GetFieldlong.
            dcU2 = New DataColumn("U2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU2)

            dcU3 = New DataColumn("U3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU3)

            dcU5DiCui = New DataColumn("U5DiCui", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU5DiCui)

            dcU5DiCui2 = New DataColumn("U5DiCui2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU5DiCui2)

            dcU5DiCuiB2 = New DataColumn("U5DiCuiB2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU5DiCuiB2)

            dcU5DiCuiC2 = New DataColumn("U5DiCuiC2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU5DiCuiC2)

            dcU5DiCuiD2 = New DataColumn("U5DiCuiD2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU5DiCuiD2)

            dcU5DiCuiE2 = New DataColumn("U5DiCuiE2", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU5DiCuiE2)

            dcU5 = New DataColumn("U5", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU5)

            dcU6 = New DataColumn("U6", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU6)

            dcU7Rit = New DataColumn("U7Rit", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU7Rit)

            dcU7IvaPerAcc = New DataColumn("U7IvaPerAcc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU7IvaPerAcc)

            dcU7IvaSal = New DataColumn("U7IvaSal", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU7IvaSal)

            dcU7ImpSost = New DataColumn("U7ImpSost", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU7ImpSost)

            dcU8 = New DataColumn("U8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU8)

            dcU9 = New DataColumn("U9", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU9)

            dcU10 = New DataColumn("U10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU10)

            dcU11 = New DataColumn("U11", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU11)

            ' This is the only string column among the value columns. Like FLAG it takes one
            ' character, and its position places its ordinal between U11 and U12.
            dcRettCredito = New DataColumn("RettCredito", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcRettCredito.MaxLength = 1
            MyBase.Columns.Add(dcRettCredito)

            dcU12 = New DataColumn("U12", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcU12)

            'session
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_Identity is numbered inside this table only. It is not in the key and has no
            ' unique constraint: the first row created gets 1, the next 2, and so on, in steps of
            ' 1.
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)

            ' No AllowDBNull setting is made here; the non-null rule comes from the key constraint
            ' below. A row added with no process id therefore throws NoNullAllowedException.
            dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSys_ProcessId)

            dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSys_UserNumber)

            ' This constraint is the table's real key, and it is marked as the primary key. Bridator
            ' columns are ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId and Sys_UserNumber.
            ' Tipo carries the PK marker but is not part of it, so two rows that differ only in
            ' Tipo count as duplicates. Because the session columns are in the key, the same three
            ' key strings can appear once for each process and user pair. For example, "A001",
            ' "X01", "M001" with process 7 and user 3 can sit beside the same strings with process
            ' 7 and user 4. Making it the primary key also sets AllowDBNull to False on all five
            ' columns.
            MyBase.Constraints.Add(New UniqueConstraint("Uqc750_387", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcChiaveMov, dcSys_ProcessId, dcSys_UserNumber}, True))
        End Sub

#End Region

        '******************************************************************************************************************************
        '* 			                          P R O P E R I E S
        '******************************************************************************************************************************
#Region " Columns Properties "
        ''' <summary>
        ''' These properties expose the bound column objects to code that needs the DataColumn
        ''' itself, for example for ColumnName, as the row accessors use it. Each returns Nothing if
        ''' InitVars found no such column.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return dcFLAG
            End Get
        End Property
        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return dcChiavePadre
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
        Public ReadOnly Property TipoColumn() As DataColumn
            Get
                Return dcTipo
            End Get
        End Property
        Public ReadOnly Property U1DesColumn() As DataColumn
            Get
                Return dcU1Des
            End Get
        End Property
        Public ReadOnly Property U2Column() As DataColumn
            Get
                Return dcU2
            End Get
        End Property
        Public ReadOnly Property U3Column() As DataColumn
            Get
                Return dcU3
            End Get
        End Property
        Public ReadOnly Property U5DiCuiColumn() As DataColumn
            Get
                Return dcU5DiCui
            End Get
        End Property
        Public ReadOnly Property U5DiCui2Column() As DataColumn
            Get
                Return dcU5DiCui2
            End Get
        End Property
        Public ReadOnly Property U5DiCuiB2Column() As DataColumn
            Get
                Return dcU5DiCuiB2
            End Get
        End Property
        Public ReadOnly Property U5DiCuiC2Column() As DataColumn
            Get
                Return dcU5DiCuiC2
            End Get
        End Property
        Public ReadOnly Property U5DiCuiD2Column() As DataColumn
            Get
                Return dcU5DiCuiD2
            End Get
        End Property
        Public ReadOnly Property U5DiCuiE2Column() As DataColumn
            Get
                Return dcU5DiCuiE2
            End Get
        End Property
        Public ReadOnly Property U5Column() As DataColumn
            Get
                Return dcU5
            End Get
        End Property
        Public ReadOnly Property U6Column() As DataColumn
            Get
                Return dcU6
            End Get
        End Property
        Public ReadOnly Property U7RitColumn() As DataColumn
            Get
                Return dcU7Rit
            End Get
        End Property
        Public ReadOnly Property U7IvaPerAccColumn() As DataColumn
            Get
                Return dcU7IvaPerAcc
            End Get
        End Property
        Public ReadOnly Property U7IvaSalColumn() As DataColumn
            Get
                Return dcU7IvaSal
            End Get
        End Property
        Public ReadOnly Property U7ImpSostColumn() As DataColumn
            Get
                Return dcU7ImpSost
            End Get
        End Property
        Public ReadOnly Property U8Column() As DataColumn
            Get
                Return dcU8
            End Get
        End Property
        Public ReadOnly Property U9Column() As DataColumn
            Get
                Return dcU9
            End Get
        End Property
        Public ReadOnly Property U10Column() As DataColumn
            Get
                Return dcU10
            End Get
        End Property
        Public ReadOnly Property U11Column() As DataColumn
            Get
                Return dcU11
            End Get
        End Property
        Public ReadOnly Property RettCreditoColumn() As DataColumn
            Get
                Return dcRettCredito
            End Get
        End Property
        Public ReadOnly Property U12Column() As DataColumn
            Get
                Return dcU12
            End Get
        End Property


        'session
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return dcSys_Identity
            End Get
        End Property
        Public ReadOnly Property Sys_ProcessIdColumn() As DataColumn
            Get
                Return dcSys_ProcessId
            End Get
        End Property
        Public ReadOnly Property Sys_UserNumberColumn() As DataColumn
            Get
                Return dcSys_UserNumber
            End Get
        End Property

#End Region

        '******************************************************************************************************************************
        '* 			                          M E T H O D S
        '******************************************************************************************************************************
#Region " Methods "
        ''' <summary>
        ''' Counts every row in the collection, including rows marked Deleted that have not been
        ''' accepted yet, so it can exceed the number of rows whose values can be read.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside 0 to Count - 1 throws. A row marked Deleted is still returned, but
        ''' reading its properties throws. The cast always succeeds, because this table creates only
        ''' _750_387Row objects.
        ''' </summary>
        Public ReadOnly Property Item(ByVal index As Integer) As _750_387Row
            Get
                Return CType(Rows(index), _750_387Row)
            End Get
        End Property

        ''' <summary>
        ''' Copies the columns and key without rows. InitVars on the new table re-reads each column
        ''' field by name, so the clone's accessors use the clone's own columns rather than this
        ''' table's.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim val_dt As _750_387DataTable
            ' The cast holds because the base Clone creates an instance of this table's runtime
            ' type.
            val_dt = CType(MyBase.Clone, _750_387DataTable)
            val_dt.InitVars()
            Return val_dt
        End Function

        Public Function New_750_387Row() As _750_387Row
            ' NewRow returns a detached row that already has bridator Sys_Identity number. The row is
            ' in the table only after Add_750_387Row. A row that is created and then discarded
            ' still uses up a number, so after one is dropped the next gets 2 rather than 1.
            Return CType(Me.NewRow, _750_387Row)
        End Function

        ''' <summary>
        ''' Rows.Remove deletes and detaches the row in one step, so no Deleted row remains to be
        ''' reported as a pending change. A row that is not in this table makes the call throw.
        ''' </summary>
        Public Sub Remove_750_387Row(ByVal row As _750_387Row)
            Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Rows.Add checks the row against the primary key. All five key columns must be non-null
        ''' and their combination unique; otherwise NoNullAllowedException or ConstraintException is
        ''' thrown and the row stays detached. For example, a second row with "A001", "X01", "M001",
        ''' 7 and 3 is refused even if all its value columns differ.
        ''' </summary>
        Public Sub Add_750_387Row(ByVal row As _750_387Row)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates the underlying row collection. For Each therefore yields _750_387Row objects
        ''' typed as Object, Deleted rows included, and adding or removing rows during the loop
        ''' makes the enumerator throw.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' This factory runs whenever the table creates a row, whether through NewRow, loading,
        ''' merging or reading XML. Every row the table holds is therefore a _750_387Row, which
        ''' keeps the casts in Item, New_750_387Row and FindByKey valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_387Row(builder)
        End Function

        ''' <summary>
        ''' Tells the base DataTable which element type to use for typed row arrays, such as the
        ''' arrays that Select returns.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_387Row)
        End Function

        ''' <summary>
        ''' Searches the primary-key index with the values in constraint order: ChiavePadre,
        ''' ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber. With no match, Find returns
        ''' Nothing and CType passes it through. For example, FindByKey("A001", "X01", "M001", 7, 4)
        ''' finds only the user-4 row, never the user-3 one. Tipo and the value columns play no part
        ''' in the lookup.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_ProcessId As Int32, ByVal Sys_UserNumber As Int32) As _750_387Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber}), _750_387Row)
        End Function

#End Region

    End Class

    '*******************************************************************
    '*
    '* Nome: 750_387Row
    '*
    '* Descrizione: Classe che rappresenta una riga della table 750_387
    '*
    '*******************************************************************
    <System.Diagnostics.DebuggerStepThrough()> Public Class _750_387Row
        Inherits DataRowBase

#Region " Columns "
        ''' <summary>
        ''' Holds the row's typed parent table, so each accessor reaches its column objects without
        ''' casting Me.Table again.
        ''' </summary>
        Private dt750_387 As _750_387DataTable
#End Region

#Region " Costructors, Initializers, etc ..."
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The row keeps bridator typed table from the moment it is created, and every accessor
            ' below reaches bridator column through this field.
            dt750_387 = CType(Me.Table, _750_387DataTable)
        End Sub
#End Region

        '******************************************************************************************************************************
        '* 			                          P R O P E R I E S
        '******************************************************************************************************************************
#Region " Columns Properties "
        ''' <summary>
        ''' Every row property follows the same steps. It gets the column object, reads the stored
        ''' value as Object, hands that value and the column name to a helper, stores whatever obj1
        ''' then holds back into the column, and returns the helper's result. Because the getter
        ''' ends with an assignment, each read goes through the row's edit path and raises the
        ''' column-change events just as a write does.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Dim col1 As DataColumn = dt750_387.FLAGColumn
                ' The indexer returns DBNull.Value for an empty field rather than Nothing. It
                ' throws DeletedRowInaccessibleException on a Deleted row, so no property of a
                ' deleted row can be read.
                Dim obj1 As Object = Me(col1)
                Dim proprval As String = GetFieldString(obj1, dt750_387.FLAGColumn.ColumnName)
                ' Writing obj1 back means that any change the helper made to obj1 reaches the row.
                ' If obj1 is unchanged, the same value is simply stored again.
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As String)
                ' The setter reads the old value first and passes it together with the new one to
                ' SetField. What ends up stored is obj1 after that call.
                Dim col1 As DataColumn = dt750_387.FLAGColumn
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.FLAGColumn.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        ''' <summary>
        ''' A key column. On a row already in the table, a value that makes the five-column key
        ''' equal another row's key throws ConstraintException. Inside an edit opened with
        ''' BeginEdit, the check waits until EndEdit.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Dim col1 As DataColumn = dt750_387.ChiavePadreColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As String = GetFieldString(obj1, dt750_387.ChiavePadreColumn.ColumnName)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As String)
                Dim col1 As DataColumn = dt750_387.ChiavePadreColumn
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.ChiavePadreColumn.ColumnName)
                ' If obj1 ends up holding a string longer than 4 characters, this assignment
                ' throws ArgumentException because of the column's MaxLength.
                Me(col1) = obj1
            End Set
        End Property
        ''' <summary>
        ''' Follows the same key rules as ChiavePadre, but with a limit of 3 characters, so "X012"
        ''' is refused when stored.
        ''' </summary>
        Public Property ChiaveCustom() As String
            Get
                Dim col1 As DataColumn = dt750_387.ChiaveCustomColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As String = GetFieldString(obj1, dt750_387.ChiaveCustomColumn.ColumnName)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As String)
                Dim col1 As DataColumn = dt750_387.ChiaveCustomColumn
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.ChiaveCustomColumn.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public Property ChiaveMov() As String
            Get
                Dim col1 As DataColumn = dt750_387.ChiaveMovColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As String = GetFieldString(obj1, dt750_387.ChiaveMovColumn.ColumnName)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As String)
                Dim col1 As DataColumn = dt750_387.ChiaveMovColumn
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.ChiaveMovColumn.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        ''' <summary>
        ''' Tipo is not in the constraint, so changing it never triggers the uniqueness check,
        ''' whatever its PK marker says.
        ''' </summary>
        Public Property Tipo() As String
            Get
                Dim col1 As DataColumn = dt750_387.TipoColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As String = GetFieldString(obj1, dt750_387.TipoColumn.ColumnName)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As String)
                Dim col1 As DataColumn = dt750_387.TipoColumn
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.TipoColumn.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        ''' <summary>
        ''' No key rule applies here; only the 60-character limit is enforced when the value is
        ''' stored.
        ''' </summary>
        Public Property U1Des() As String
            Get
                Dim col1 As DataColumn = dt750_387.U1DesColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As String = GetFieldString(obj1, dt750_387.U1DesColumn.ColumnName)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As String)
                Dim col1 As DataColumn = dt750_387.U1DesColumn
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U1DesColumn.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        ''' <summary>
        ''' The parameterless getter passes False as GetFieldlong's third argument. The
        ''' U2(bolNegative) overload lets the caller pass True instead.
        ''' </summary>
        Public Property U2() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U2Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U2Column.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U2Column
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U2Column.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        ''' <summary>
        ''' A read-only overload that exposes GetFieldlong's third argument. It reads and writes
        ''' back the column exactly as the plain getter does and differs only in the flag passed.
        ''' </summary>
        Public ReadOnly Property U2(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U2Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U2Column.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        Public Property U3() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U3Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U3Column.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U3Column
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U3Column.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U3(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U3Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U3Column.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        ''' <summary>
        ''' U5DiCui, U5DiCui2 and the B2 to E2 variants are separate columns with identical accessor
        ''' pairs. Each value lives only in its own column, and none is computed from another.
        ''' </summary>
        Public Property U5DiCui() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U5DiCuiColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U5DiCuiColumn.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U5DiCuiColumn
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U5DiCuiColumn.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U5DiCui(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U5DiCuiColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U5DiCuiColumn.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        Public Property U5DiCui2() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U5DiCui2Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U5DiCui2Column.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U5DiCui2Column
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U5DiCui2Column.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U5DiCui2(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U5DiCui2Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U5DiCui2Column.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        Public Property U5DiCuiB2() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U5DiCuiB2Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U5DiCuiB2Column.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U5DiCuiB2Column
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U5DiCuiB2Column.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U5DiCuiB2(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U5DiCuiB2Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U5DiCuiB2Column.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        Public Property U5DiCuiC2() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U5DiCuiC2Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U5DiCuiC2Column.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U5DiCuiC2Column
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U5DiCuiC2Column.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U5DiCuiC2(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U5DiCuiC2Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U5DiCuiC2Column.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        Public Property U5DiCuiD2() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U5DiCuiD2Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U5DiCuiD2Column.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U5DiCuiD2Column
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U5DiCuiD2Column.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U5DiCuiD2(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U5DiCuiD2Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U5DiCuiD2Column.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        Public Property U5DiCuiE2() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U5DiCuiE2Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U5DiCuiE2Column.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U5DiCuiE2Column
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U5DiCuiE2Column.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U5DiCuiE2(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U5DiCuiE2Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U5DiCuiE2Column.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        ''' <summary>
        ''' U5 is a column of its own. Nothing in this class sums the U5DiCui columns or checks them
        ''' against it.
        ''' </summary>
        Public Property U5() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U5Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U5Column.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U5Column
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U5Column.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U5(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U5Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U5Column.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        Public Property U6() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U6Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U6Column.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U6Column
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U6Column.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U6(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U6Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U6Column.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        ''' <summary>
        ''' Every Int64 column has this plain and bolNegative pair of accessors. The string and
        ''' Int32 columns have no bolNegative overload.
        ''' </summary>
        Public Property U7Rit() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U7RitColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U7RitColumn.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U7RitColumn
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U7RitColumn.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U7Rit(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U7RitColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U7RitColumn.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        Public Property U7IvaPerAcc() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U7IvaPerAccColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U7IvaPerAccColumn.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U7IvaPerAccColumn
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U7IvaPerAccColumn.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U7IvaPerAcc(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U7IvaPerAccColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U7IvaPerAccColumn.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        Public Property U7IvaSal() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U7IvaSalColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U7IvaSalColumn.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U7IvaSalColumn
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U7IvaSalColumn.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U7IvaSal(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U7IvaSalColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U7IvaSalColumn.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        Public Property U7ImpSost() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U7ImpSostColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U7ImpSostColumn.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U7ImpSostColumn
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U7ImpSostColumn.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U7ImpSost(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U7ImpSostColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U7ImpSostColumn.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        Public Property U8() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U8Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U8Column.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U8Column
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U8Column.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U8(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U8Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U8Column.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        Public Property U9() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U9Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U9Column.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U9Column
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U9Column.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U9(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U9Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U9Column.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        Public Property U10() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U10Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U10Column.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U10Column
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U10Column.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U10(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U10Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U10Column.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        Public Property U11() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U11Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U11Column.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U11Column
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U11Column.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U11(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U11Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U11Column.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property
        ''' <summary>
        ''' A string accessor like FLAG, read through GetFieldString. Storing more than one
        ''' character is refused by the column's MaxLength.
        ''' </summary>
        Public Property RettCredito() As String
            Get
                Dim col1 As DataColumn = dt750_387.RettCreditoColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As String = GetFieldString(obj1, dt750_387.RettCreditoColumn.ColumnName)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As String)
                Dim col1 As DataColumn = dt750_387.RettCreditoColumn
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.RettCreditoColumn.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        ''' <summary>
        ''' The last Int64 column. It is defined after RettCredito, so its ordinal is the highest
        ''' among the value columns.
        ''' </summary>
        Public Property U12() As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U12Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U12Column.ColumnName, False)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int64)
                Dim col1 As DataColumn = dt750_387.U12Column
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.U12Column.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        Public ReadOnly Property U12(ByVal bolNegative As Boolean) As Int64
            Get
                Dim col1 As DataColumn = dt750_387.U12Column
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int64 = GetFieldlong(obj1, dt750_387.U12Column.ColumnName, bolNegative)
                Me(col1) = obj1
                Return proprval
            End Get
        End Property


        'session
        Public Property Sys_Identity() As Int32
            Get
                ' Reads through GetFieldInt, the Int32 helper. On a row made by New_750_387Row,
                ' the value is the number the auto-increment assigned when the row was created.
                Dim col1 As DataColumn = dt750_387.Sys_IdentityColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int32 = GetFieldInt(obj1, dt750_387.Sys_IdentityColumn.ColumnName)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int32)
                ' Assigning Sys_Identity replaces the auto-increment number. The column is not
                ' unique, so two rows can end up with the same value.
                Dim col1 As DataColumn = dt750_387.Sys_IdentityColumn
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.Sys_IdentityColumn.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        ''' <summary>
        ''' Part of the primary key, so it must be set before Add_750_387Row. Changing it on an
        ''' attached row re-checks uniqueness, as changing a string key column does.
        ''' </summary>
        Public Property Sys_ProcessId() As Int32
            Get
                Dim col1 As DataColumn = dt750_387.Sys_ProcessIdColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int32 = GetFieldInt(obj1, dt750_387.Sys_ProcessIdColumn.ColumnName)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int32)
                Dim col1 As DataColumn = dt750_387.Sys_ProcessIdColumn
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.Sys_ProcessIdColumn.ColumnName)
                Me(col1) = obj1
            End Set
        End Property
        ''' <summary>
        ''' The last key member. FindByKey expects it as its fifth argument, and rows that differ
        ''' only here are distinct keys.
        ''' </summary>
        Public Property Sys_UserNumber() As Int32
            Get
                Dim col1 As DataColumn = dt750_387.Sys_UserNumberColumn
                Dim obj1 As Object = Me(col1)
                Dim proprval As Int32 = GetFieldInt(obj1, dt750_387.Sys_UserNumberColumn.ColumnName)
                Me(col1) = obj1
                Return proprval
            End Get
            Set(ByVal value As Int32)
                Dim col1 As DataColumn = dt750_387.Sys_UserNumberColumn
                Dim obj1 As Object = Me(col1)
                SetField(obj1, value, dt750_387.Sys_UserNumberColumn.ColumnName)
                Me(col1) = obj1
            End Set
        End Property

#End Region

    End Class


End Class
