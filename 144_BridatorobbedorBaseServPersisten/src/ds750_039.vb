' Implements a typed ADO.NET DataSet for table 750_039. The outer DataSet holds one
' _750_039DataTable, and that table's rows are _750_039Row objects that expose each column as a
' typed property. A table is built either in code through InitClass, which defines every column
' and a five-column primary key, or from a serialized XML schema. After a schema load, InitVars
' must run so the cached table and column fields point at the live objects. Deserialization and
' both Clone overrides end with InitVars for that reason, and row properties route each read and
' write through base-class helpers, passing the column value and its name.
Imports System.Data
Imports System.Runtime.Serialization
Imports System.IO
Imports System.Xml
Imports Bridator.Framework.Base.Serv_DefBase

#Region " ds750_039: DataSet per la classe Tab 750_039 "
''' <summary>
''' DataSet associato alla tabella di Database: 750_039 (generato automaticamente)
''' </summary>
<Serializable(), DebuggerStepThrough()> _
Public Class ds750_039
    Inherits DataSetBase

#Region " Tabelle interne "
    'Tabelle
    Private dt750_039 As _750_039DataTable
#End Region

#Region " Orchestratore "
    ''' <summary>
    ''' Default path: the table and its columns are defined in code rather than read from a schema.
    ''' </summary>
    Sub New()
        Call InitClass()
    End Sub
    'Costruttore protetto usato dal framework per la deserializzazione
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        ' The serialized schema drives the rebuild; when it is absent the constructor falls back
        ' to the in-code definition through InitClass.
        Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(System.String)))
        If Not strSchema Is Nothing Then
            'Sfrutto il caricamento dello schema per creare le tabelle utilizzate nel dataset
            Dim ds As DataSet = New DataSet
            ' Reading the schema into a scratch DataSet yields the table definition without rows;
            ' the row data is restored later by GetSerializationData.
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            ' The typed table is created with only the name copied, so it starts with no columns.
            ' Adding it first makes the Merge below fill this typed instance by name, so
            ' Tables("750_039") keeps holding a _750_039DataTable rather than a plain DataTable.
            If ds.Tables("750_039") IsNot Nothing Then Tables.Add(New _750_039DataTable(ds.Tables("750_039")))
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add lets Merge add the schema's columns and constraints to the
            ' still-empty typed table.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Must follow Merge, because only now do the columns exist for InitVars to find;
            ' calling it earlier would leave every cached column field Nothing.
            Me.InitVars()
        Else
            Call InitClass()
        End If
        ' Runs on both branches and loads the serialized data into the tables set up above.
        GetSerializationData(info, context)
    End Sub
    ''' <summary>
    ''' Re-points dt750_039 at whichever table named 750_039 the collection now holds. A missing
    ''' table leaves the field Nothing and skips column mapping, and a table of that name that is
    ''' not a _750_039DataTable makes the CType throw.
    ''' </summary>
    Friend Sub InitVars()
        'Mappatura tabelle
        dt750_039 = CType(Tables("750_039"), _750_039DataTable)
        If Not dt750_039 Is Nothing Then dt750_039.InitVars()
    End Sub
    Private Sub InitClass()
        DataSetName = "ds750_039"
        ' With constraints enforced, the table's unique key and non-null columns are checked when
        ' rows are added or changed, so a duplicate key throws instead of being stored.
        EnforceConstraints = True
        'Assegnazione tabelle
        dt750_039 = New _750_039DataTable()
        Tables.Add(dt750_039)
    End Sub
    ''' <summary>
    ''' Returning False here and in ShouldSerializeRelations keeps these collections out of property
    ''' serialization; the constructors rebuild them instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Compares exact runtime types, so a table of a derived type does not match objtype. It
    ''' returns the first match in Tables order, or Nothing when nothing matches or the collection
    ''' is empty.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        Dim dtToCheck As DataTable
        For Each dtToCheck In Tables
            If Object.Equals(dtToCheck.GetType(), objtype) Then Return CType(dtToCheck, DataTableBase)
        Next
        Return Nothing
    End Function
#End Region

#Region " Tabelle "
    ''' <summary>
    ''' Returns the field cached by InitClass or InitVars rather than looking the table up, so it is
    ''' only current after one of them has run on this instance.
    ''' </summary>
    Public ReadOnly Property _750_039() As _750_039DataTable
        Get
            Return dt750_039
        End Get
    End Property
#End Region

#Region " Clone "
    Public Overrides Function Clone() As DataSet
        ' The base clone copies the schema without data into a new ds750_039, but the clone's
        ' dt750_039 field must be re-pointed at the clone's own table. Without InitVars the
        ' _750_039 property of the copy could not be relied on.
        Dim ds As ds750_039 = CType(MyBase.Clone(), ds750_039)
        'Re-inizializza le variabili dello specifico DataSet
        ds.InitVars()
        Return ds
    End Function
#End Region


    ''' <summary>
    ''' Typed table for 750_039: it keeps cached column references, the key constraint and the
    ''' framework settings, and makes the DataTable create _750_039Row objects.
    ''' </summary>
    <DebuggerStepThrough()> _
    Public Class _750_039DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable
#Region " Dichiarazione variabili "
        'Dichiarazione delle colonne
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcTR_PluUni As DataColumn
        Private dcTR_PluSos As DataColumn
        Private dcTR_CodFis As DataColumn
        Private dcProvenienza As DataColumn
        Private dcProCodFis As DataColumn
        Private dcProStato As DataColumn
        Private dcSys_NumArc As DataColumn
        ''' <summary>
        ''' Part of the primary key and numbered automatically, so it separates rows that share the
        ''' other four key values.
        ''' </summary>
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn
#End Region

#Region " Costruttori "
        ''' <summary>
        ''' Full constructor: all columns are defined through InitClass, then the same constant
        ''' settings as the schema constructor are assigned.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_039")
            Call InitClass()
            NomeDatabase = "TELROTRO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub
        ''' <summary>
        ''' Schema constructor: it copies only the name and the settings and adds no columns,
        ''' leaving them to a later Merge followed by InitVars, as the DataSet's deserialization
        ''' constructor does.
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
        ''' A column missing by name leaves bridator field Nothing, and the matching row property then
        ''' fails on use.
        ''' </summary>
        Friend Sub InitVars()
            'Colonne
            dcFLAG = Columns("FLAG")
            dcDatVar = Columns("DatVar")
            dcOraVar = Columns("OraVar")
            dcFlagEdit = Columns("FlagEdit")
            dcChiavePadreDic = Columns("ChiavePadreDic")
            dcChiavePadreCustom = Columns("ChiavePadreCustom")
            dcChiaveCustom = Columns("ChiaveCustom")
            dcTR_PluUni = Columns("TR_PluUni")
            dcTR_PluSos = Columns("TR_PluSos")
            dcTR_CodFis = Columns("TR_CodFis")
            dcProvenienza = Columns("Provenienza")
            dcProCodFis = Columns("ProCodFis")
            dcProStato = Columns("ProStato")
            dcSys_NumArc = Columns("Sys_NumArc")
            dcSys_Identity = Columns("Sys_Identity")
            dcSys_NumDic = Columns("Sys_NumDic")
        End Sub
        ''' <summary>
        ''' Columns are added in a fixed order, and the key constraint at the end lists five of them
        ''' in the order FindByKey expects its arguments.
        ''' </summary>
        Private Sub InitClass()
            'Colonne
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, MappingType.Element)
            ' DataColumn enforces MaxLength on strings, so assigning a two-character value to FLAG
            ' throws rather than being truncated; the same holds for each limited column below,
            ' e.g. seven characters in DatVar.
            dcFLAG.MaxLength = 1
            Columns.Add(dcFLAG)
            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, MappingType.Element)
            dcDatVar.MaxLength = 6
            Columns.Add(dcDatVar)
            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, MappingType.Element)
            dcOraVar.MaxLength = 4
            Columns.Add(dcOraVar)
            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Columns.Add(dcFlagEdit)
            dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, MappingType.Element)
            dcChiavePadreDic.MaxLength = 4
            ' The PK flag is only metadata in ExtendedProperties; the actual key is set by the
            ' unique constraint at the end of this method, which also includes two columns that
            ' carry no such flag.
            dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadreDic)
            dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, MappingType.Element)
            dcChiavePadreCustom.MaxLength = 3
            dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadreCustom)
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveCustom)
            ' The Int64 and Int16 columns have no length or null restriction, so a new row holds
            ' DBNull in them until they are set.
            dcTR_PluUni = New DataColumn("TR_PluUni", GetType(System.Int64), Nothing, MappingType.Element)
            Columns.Add(dcTR_PluUni)
            dcTR_PluSos = New DataColumn("TR_PluSos", GetType(System.Int64), Nothing, MappingType.Element)
            Columns.Add(dcTR_PluSos)
            dcTR_CodFis = New DataColumn("TR_CodFis", GetType(System.String), Nothing, MappingType.Element)
            dcTR_CodFis.MaxLength = 11
            Columns.Add(dcTR_CodFis)
            dcProvenienza = New DataColumn("Provenienza", GetType(System.Int16), Nothing, MappingType.Element)
            Columns.Add(dcProvenienza)
            dcProCodFis = New DataColumn("ProCodFis", GetType(System.String), Nothing, MappingType.Element)
            dcProCodFis.MaxLength = 11
            Columns.Add(dcProCodFis)
            dcProStato = New DataColumn("ProStato", GetType(System.Int16), Nothing, MappingType.Element)
            Columns.Add(dcProStato)
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            Columns.Add(dcSys_NumArc)
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, MappingType.Element)
            ' With seed 1 and step 1, NewRow hands out 1, 2, 3 in call order. AllowDBNull False is
            ' met because the number is assigned when the row is created.
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Columns.Add(dcSys_Identity)
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, MappingType.Element)
            ' No default value is given, so a new row holds DBNull here; with constraints
            ' enforced, adding the row before Sys_NumDic is set throws.
            dcSys_NumDic.AllowDBNull = False
            Columns.Add(dcSys_NumDic)

            ' The True argument makes this constraint the table's PrimaryKey, which Rows.Find in
            ' FindByKey needs. Because the key spans five columns, two rows with equal
            ' ChiavePadreDic, ChiavePadreCustom and ChiaveCustom are still distinct if Sys_NumArc
            ' or Sys_Identity differs.
            Constraints.Add(New UniqueConstraint("Uqc750_039", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))

        End Sub
#End Region

#Region " Proprieta' "
        ''' <summary>
        ''' The column accessors return the cached fields, so each yields Nothing for any column
        ''' InitVars could not find by name.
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
        Public ReadOnly Property TR_PluUniColumn() As DataColumn
            Get
                Return dcTR_PluUni
            End Get
        End Property
        Public ReadOnly Property TR_PluSosColumn() As DataColumn
            Get
                Return dcTR_PluSos
            End Get
        End Property
        Public ReadOnly Property TR_CodFisColumn() As DataColumn
            Get
                Return dcTR_CodFis
            End Get
        End Property
        Public ReadOnly Property ProvenienzaColumn() As DataColumn
            Get
                Return dcProvenienza
            End Get
        End Property
        Public ReadOnly Property ProCodFisColumn() As DataColumn
            Get
                Return dcProCodFis
            End Get
        End Property
        Public ReadOnly Property ProStatoColumn() As DataColumn
            Get
                Return dcProStato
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
        ''' Rows.Count includes rows marked Deleted that have not yet been accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' Indexes Rows directly, so an index outside 0 to Count - 1 throws. The cast holds because
        ''' NewRowFromBuilder makes every row of this table a _750_039Row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_039Row
            Get
                Return CType(Rows(index), _750_039Row)
            End Get
        End Property
#End Region

#Region " Metodi Pubblici "
        Public Overloads Overrides Function Clone() As DataTable
            ' The cloned table has columns but its cached fields are unset; InitVars maps them by
            ' name so the typed accessors and row properties of the clone work.
            Dim dt As _750_039DataTable = CType(MyBase.Clone(), _750_039DataTable)
            dt.InitVars()
            Return dt
        End Function
        Public Function New_750_039Row() As _750_039Row
            ' NewRow goes through NewRowFromBuilder, so the detached row is already typed and
            ' numbered in Sys_Identity; it joins the table only through Add_750_039Row.
            Return CType(NewRow(), _750_039Row)
        End Function
        Public Sub Remove_750_039Row(ByVal row As _750_039Row)
            ' Rows.Remove drops the row outright instead of marking it Deleted, so the removal
            ' does not remain as a pending change in the row state.
            Rows.Remove(row)
        End Sub
        Public Sub Add_750_039Row(ByVal row As _750_039Row)
            ' Adding checks the constraints: a duplicate five-column key or a null Sys_NumDic
            ' throws, and the row stays detached.
            Rows.Add(row)
        End Sub
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' For Each over the table walks Rows in their current order, handing back the typed
            ' rows as DataRow objects.
            Return Me.Rows.GetEnumerator
        End Function

#End Region

#Region " Metodi Nascosti "
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' The DataTable calls this whenever it creates a row, which is what lets Item,
            ' FindByKey and New_750_039Row cast to _750_039Row.
            Return New _750_039Row(builder)
        End Function
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_039Row)
        End Function
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Int32) As _750_039Row
            ' Arguments must follow the constraint column order. Find matches against PrimaryKey
            ' and returns Nothing when no row holds all five values, so the CType yields Nothing
            ' rather than throwing.
            Return CType(Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_039Row)
        End Function
#End Region

    End Class


    ''' <summary>
    ''' Typed row: each property reads or writes one column through the base helpers, passing the
    ''' column's current value and its name.
    ''' </summary>
    <DebuggerStepThrough()> _
    Public Class _750_039Row
        Inherits DataRowBase

        ''' <summary>
        ''' Set once in the constructor; every property assumes it is the owning _750_039DataTable
        ''' with its columns already mapped.
        ''' </summary>
        Private dt750_039 As _750_039DataTable

        ''' <summary>
        ''' Caches the typed table so the properties can reach bridator column objects without casting
        ''' each time.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The cast succeeds because rows of this type are built by
            ' _750_039DataTable.NewRowFromBuilder.
            dt750_039 = CType(Me.Table, _750_039DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                ' Passes the raw field value, which may be DBNull, together with the column name
                ' to GetFieldString, which decides the String returned.
                Return GetFieldString(Me(dt750_039.FLAGColumn), dt750_039.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_039.FLAGColumn), Value, dt750_039.FLAGColumn.ColumnName)
            End Set
        End Property
        Public Property DatVar() As String
            Get
                Return GetFieldString(Me(dt750_039.DatVarColumn), dt750_039.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_039.DatVarColumn), Value, dt750_039.DatVarColumn.ColumnName)
            End Set
        End Property
        Public Property OraVar() As String
            Get
                Return GetFieldString(Me(dt750_039.OraVarColumn), dt750_039.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_039.OraVarColumn), Value, dt750_039.OraVarColumn.ColumnName)
            End Set
        End Property
        Public Property FlagEdit() As String
            Get
                Return GetFieldString(Me(dt750_039.FlagEditColumn), dt750_039.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_039.FlagEditColumn), Value, dt750_039.FlagEditColumn.ColumnName)
            End Set
        End Property
        Public Property ChiavePadreDic() As String
            Get
                Return GetFieldString(Me(dt750_039.ChiavePadreDicColumn), dt750_039.ChiavePadreDicColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_039.ChiavePadreDicColumn), Value, dt750_039.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property
        Public Property ChiavePadreCustom() As String
            Get
                Return GetFieldString(Me(dt750_039.ChiavePadreCustomColumn), dt750_039.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_039.ChiavePadreCustomColumn), Value, dt750_039.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property
        Public Property ChiaveCustom() As String
            Get
                Return GetFieldString(Me(dt750_039.ChiaveCustomColumn), dt750_039.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_039.ChiaveCustomColumn), Value, dt750_039.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        Public Property TR_PluUni() As Long
            Get
                ' The parameterless form always passes False for the negative flag; the read-only
                ' overload below lets the caller pass True instead.
                Return GetFieldlong(Me(dt750_039.TR_PluUniColumn), dt750_039.TR_PluUniColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_039.TR_PluUniColumn), Value, dt750_039.TR_PluUniColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only overload on the same column as TR_PluUni; it forwards bolNegative to
        ''' GetFieldlong unchanged.
        ''' </summary>
        Public ReadOnly Property TR_PluUni(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_039.TR_PluUniColumn), dt750_039.TR_PluUniColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TR_PluSos() As Long
            Get
                Return GetFieldlong(Me(dt750_039.TR_PluSosColumn), dt750_039.TR_PluSosColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_039.TR_PluSosColumn), Value, dt750_039.TR_PluSosColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same split as TR_PluUni: the settable form passes False, and this overload forwards the
        ''' caller's flag.
        ''' </summary>
        Public ReadOnly Property TR_PluSos(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_039.TR_PluSosColumn), dt750_039.TR_PluSosColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TR_CodFis() As String
            Get
                Return GetFieldString(Me(dt750_039.TR_CodFisColumn), dt750_039.TR_CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_039.TR_CodFisColumn), Value, dt750_039.TR_CodFisColumn.ColumnName)
            End Set
        End Property
        Public Property Provenienza() As Int16
            Get
                Return GetFieldShort(Me(dt750_039.ProvenienzaColumn), dt750_039.ProvenienzaColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Accepts only values whose text occurs in "0|1", which for an Int16 means 0 or 1.
                ' Setting 2 checks "2", finds no match, shows a message box and leaves the column
                ' unchanged; setting 1 is stored.
                If Not "0|1".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Provenienza della tabella 750_039", Value.ToString))
                    ' Exit Property returns without an exception, so a caller can only tell a
                    ' rejected value from a stored one by reading the property back.
                    Exit Property
                End If
                SetField(Me(dt750_039.ProvenienzaColumn), Value, dt750_039.ProvenienzaColumn.ColumnName)
            End Set
        End Property
        Public Property ProCodFis() As String
            Get
                Return GetFieldString(Me(dt750_039.ProCodFisColumn), dt750_039.ProCodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_039.ProCodFisColumn), Value, dt750_039.ProCodFisColumn.ColumnName)
            End Set
        End Property
        Public Property ProStato() As Int16
            Get
                Return GetFieldShort(Me(dt750_039.ProStatoColumn), dt750_039.ProStatoColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Unlike Provenienza, ProStato has no allowed-value check, so any Int16 is handed
                ' to SetField.
                SetField(Me(dt750_039.ProStatoColumn), Value, dt750_039.ProStatoColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_NumArc() As String
            Get
                Return GetFieldString(Me(dt750_039.Sys_NumArcColumn), dt750_039.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dt750_039.Sys_NumArcColumn), Value, dt750_039.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_Identity() As Int32
            Get
                Return GetFieldInt(Me(dt750_039.Sys_IdentityColumn), dt750_039.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                ' Setting Sys_Identity replaces the auto-assigned number; since it is a key
                ' column, the new value must keep the five-column key unique or the change throws.
                SetField(Me(dt750_039.Sys_IdentityColumn), Value, dt750_039.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_NumDic() As Int32
            Get
                Return GetFieldInt(Me(dt750_039.Sys_NumDicColumn), dt750_039.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                ' Sys_NumDic does not allow DBNull, so it has to be set on every new row before
                ' that row is added.
                SetField(Me(dt750_039.Sys_NumDicColumn), Value, dt750_039.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
#End Region
