' Defines a typed ADO.NET data set holding one table, named 750_299, with typed access to its
' columns and rows. The outer class owns the table and keeps a field pointing at it; the nested
' table class builds the columns and their key, and the nested row class reads and writes each
' field through helpers inherited from DataRowBase. On a fresh set the schema comes from code,
' while on deserialization it is read from the stored XML schema and merged in. Both paths, and
' Clone, end by binding the cached table and column fields, and typed access depends on that
' binding.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports Microsoft.VisualBasic
Imports System.Collections
Imports System.ComponentModel
Imports System.Xml
Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' Typed data set serialized with its own XML schema, so on deserialization it rebuilds the table
''' itself rather than relying on designer-generated table and relation data.
''' </summary>
<Serializable(), System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_299
    Inherits DataSetBase
    ''' <summary>
    ''' The public constructor builds the schema in code, so the set starts with one empty typed
    ''' table and constraints on.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization constructor: a stored schema, when present, is read first, the matching
    ''' typed table is put in place, and only then is the row data loaded.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New()
        ' A stream without a schema falls to InitClass below, so the set still gets bridator typed
        ' table.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If Not (strSchema Is Nothing) Then
            Dim ds As DataSet = New DataSet()
            ' The schema is parsed into a scratch DataSet that holds tables and columns but no
            ' rows, so the schema can be inspected before anything is added to this set.
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            If Not (ds.Tables("750_299") Is Nothing) Then
                ' The table constructor used here skips InitClass, so the typed table starts with
                ' only its name; its columns come from the Merge below.
                Me.Tables.Add(New _750_299DataTable(ds.Tables("750_299")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With MissingSchemaAction.Add the merge copies the stored columns and any other
            ' stored tables into this set; it must follow the Add above so the columns land in the
            ' typed table rather than in a plain DataTable.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars has to run after the merge, because before it the typed table has no
            ' columns for its fields to bind to.
            InitVars()
        Else
            InitClass()
        End If
        ' Row data is read last, once the tables and columns it targets exist.
        Me.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Rebinds the cached table field by name, and through it the table's column fields; a set
    ''' without a table named 750_299 leaves the field Nothing.
    ''' </summary>
    Friend Sub InitVars()
        Me.dt750_299 = CType(Me.Tables("750_299"), _750_299DataTable)
        If Not (dt750_299 Is Nothing) Then
            dt750_299.InitVars()
        End If

    End Sub

    ''' <summary>
    ''' Builds the schema in code: names the set, turns constraints on, so the unique key is checked
    ''' on every add, and registers the single typed table.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_299"
        Me.EnforceConstraints = True
        Me.dt750_299 = New _750_299DataTable()
        Me.Tables.Add(dt750_299)
    End Sub


    ''' <summary>
    ''' Returning False keeps the tables out of designer serialization; the schema constructor above
    ''' is what restores them.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Relations are likewise left out; none are defined here.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function


    ''' <summary>
    ''' The cached table behind the _750_299 property; set by InitClass or InitVars and Nothing when
    ''' a loaded schema lacks the table.
    ''' </summary>
    Dim dt750_299 As _750_299DataTable

    ''' <summary>
    ''' Looks a table up by its exact runtime type, so a table of a derived type does not match; the
    ''' first match wins and Nothing is returned when none matches.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim objtable As DataTable
        For Each objtable In Me.Tables
            If Object.Equals(objtable.GetType, objtype) Then
                Return objtable
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the cached field, so it reflects the last InitClass or InitVars call rather than a
    ''' fresh lookup.
    ''' </summary>
    Public ReadOnly Property _750_299() As _750_299DataTable
        Get
            Return dt750_299
        End Get
    End Property


    ''' <summary>
    ''' The base clone copies the schema into a new instance; InitVars then points the clone's field
    ''' at its own table instead of leaving it at the source's.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_299 = CType(MyBase.Clone, ds750_299)
        cln.InitVars()
        Return cln
    End Function


#Region "Inizio definizione classi wrapper per le tabelle della Dataset"

    ''' <summary>
    ''' Typed table whose column fields are filled either by InitClass, when the schema is built in
    ''' code, or by InitVars, when the columns already exist from a merge or clone.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_299DataTable
        Inherits DataTableBase
        Implements IEnumerable

        ''' <summary>
        ''' Column fields read by the row properties; each stays Nothing until InitClass or InitVars
        ''' has run.
        ''' </summary>
        Dim dcFLAG As DataColumn
        Dim dcDatVar As DataColumn
        Dim dcOraVar As DataColumn
        Dim dcFlagEdit As DataColumn
        Dim dcChiavePadreDic As DataColumn
        Dim dcChiavePadreCustom As DataColumn
        Dim dcChiaveCustom As DataColumn
        Dim dcChiaveMov As DataColumn
        Dim dcCodiceFiscale As DataColumn
        Dim dcPeriodoImp As DataColumn
        Dim dcCodiceRegione As DataColumn
        Dim dcErroriContabili As DataColumn
        Dim dcMaggiorCredito As DataColumn
        Dim dcSys_NumArc As DataColumn
        Dim dcSys_Identity As DataColumn
        Dim dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Builds the columns in code and sets the base-class properties; the table-copy
        ''' constructor below assigns the same five values, so a change to one must be made in both.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_299")
            InitClass()
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub


        ''' <summary>
        ''' Takes only the name of the given table; neither its columns nor its rows are copied, and
        ''' InitClass is not called, so columns must be added afterwards and InitVars run.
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
        ''' Binds each field by column name; a name missing from Columns yields Nothing, and any row
        ''' property using that field then fails.
        ''' </summary>
        Friend Sub InitVars()
            dcFLAG = Columns("FLAG")
            dcDatVar = Columns("DatVar")
            dcOraVar = Columns("OraVar")
            dcFlagEdit = Columns("FlagEdit")
            dcChiavePadreDic = Columns("ChiavePadreDic")
            dcChiavePadreCustom = Columns("ChiavePadreCustom")
            dcChiaveCustom = Columns("ChiaveCustom")
            dcChiaveMov = Columns("ChiaveMov")
            dcCodiceFiscale = Columns("CodiceFiscale")
            dcPeriodoImp = Columns("PeriodoImp")
            dcCodiceRegione = Columns("CodiceRegione")
            dcErroriContabili = Columns("ErroriContabili")
            dcMaggiorCredito = Columns("MaggiorCredito")
            dcSys_NumArc = Columns("Sys_NumArc")
            dcSys_Identity = Columns("Sys_Identity")
            dcSys_NumDic = Columns("Sys_NumDic")
        End Sub


        ''' <summary>
        ''' String columns get a MaxLength, so setting a longer value is rejected with an
        ''' ArgumentException; for example a 7-character DatVar fails against the limit of 6.
        ''' </summary>
        Private Sub InitClass()
            dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, _
                System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            Columns.Add(dcFLAG)

            dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, _
                System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            Columns.Add(dcDatVar)

            dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, _
                System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            Columns.Add(dcOraVar)

            dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, _
                System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Columns.Add(dcFlagEdit)

            dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(String), Nothing, _
                System.Data.MappingType.Element)
            dcChiavePadreDic.MaxLength = 4
            ' The PK extended property only tags the column; nothing in this file reads it.
            dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadreDic)

            dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(String), Nothing, _
                System.Data.MappingType.Element)
            dcChiavePadreCustom.MaxLength = 3
            dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadreCustom)

            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, _
                System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveCustom)

            dcChiaveMov = New DataColumn("ChiaveMov", GetType(String), Nothing, _
                System.Data.MappingType.Element)
            dcChiaveMov.MaxLength = 4
            dcChiaveMov.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveMov)

            dcCodiceFiscale = New DataColumn("CodiceFiscale", GetType(String), Nothing, _
                System.Data.MappingType.Element)
            dcCodiceFiscale.MaxLength = 16
            Columns.Add(dcCodiceFiscale)

            dcPeriodoImp = New DataColumn("PeriodoImp", GetType(String), Nothing, _
                System.Data.MappingType.Element)
            dcPeriodoImp.MaxLength = 4
            Columns.Add(dcPeriodoImp)

            dcCodiceRegione = New DataColumn("CodiceRegione", GetType(String), Nothing, _
                System.Data.MappingType.Element)
            dcCodiceRegione.MaxLength = 2
            Columns.Add(dcCodiceRegione)

            ' Long columns have no MaxLength and no null rule, so they may hold DBNull.
            dcErroriContabili = New DataColumn("ErroriContabili", GetType(Long), Nothing, _
                System.Data.MappingType.Element)
            Columns.Add(dcErroriContabili)

            dcMaggiorCredito = New DataColumn("MaggiorCredito", GetType(Long), Nothing, _
                System.Data.MappingType.Element)
            Columns.Add(dcMaggiorCredito)

            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, _
                System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            Columns.Add(dcSys_NumArc)

            ' Auto-increment numbering starts at 1 and rises by 1, so the first three rows added
            ' receive 1, 2 and 3 unless a value is set by hand.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, _
                System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Columns.Add(dcSys_Identity)

            ' Sys_NumDic disallows nulls but has no default, so a row added without setting it is
            ' rejected.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Integer), Nothing, _
                System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            Columns.Add(dcSys_NumDic)

            ' The True argument makes these five columns the primary key, which also makes each of
            ' them non-null and lets FindByKey use Rows.Find; adding a second row with the same
            ' five values raises a ConstraintException while constraints are enforced.
            Constraints.Add(New UniqueConstraint("Uqc750_299", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcChiaveMov, dcSys_NumArc}, True))
        End Sub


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

        Public ReadOnly Property CodiceFiscaleColumn() As DataColumn
            Get
                Return dcCodiceFiscale
            End Get
        End Property

        Public ReadOnly Property PeriodoImpColumn() As DataColumn
            Get
                Return dcPeriodoImp
            End Get
        End Property

        Public ReadOnly Property CodiceRegioneColumn() As DataColumn
            Get
                Return dcCodiceRegione
            End Get
        End Property

        Public ReadOnly Property ErroriContabiliColumn() As DataColumn
            Get
                Return dcErroriContabili
            End Get
        End Property

        Public ReadOnly Property MaggiorCreditoColumn() As DataColumn
            Get
                Return dcMaggiorCredito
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
        ''' Rows.Count also counts rows that are marked deleted but not yet accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
        End Property


        ''' <summary>
        ''' Index is zero-based over Rows; an index outside 0 to Count - 1 throws.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_299Row
            Get
                Return CType(Rows(index), _750_299Row)
            End Get
        End Property

        ''' <summary>
        ''' Rebinds the column fields on the clone, which would otherwise still refer to this
        ''' table's columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_299DataTable = CType(MyBase.Clone, _750_299DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' NewRow builds the row through NewRowFromBuilder, which is why the cast to the typed row
        ''' succeeds; the row is detached until Add_750_299Row is called.
        ''' </summary>
        Public Function New_750_299Row() As _750_299Row
            Return CType(NewRow, _750_299Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out at once instead of marking it deleted, so no delete is
        ''' left pending for it.
        ''' </summary>
        Public Sub Remove_750_299Row(ByVal row As _750_299Row)
            Rows.Remove(row)
        End Sub


        ''' <summary>
        ''' Adding checks the primary key and the non-null columns, so all five key columns and
        ''' Sys_NumDic must be set first.
        ''' </summary>
        Public Sub Add_750_299Row(ByVal row As _750_299Row)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates the rows as DataRow objects, in the order they sit in Rows.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Makes every row this table creates a typed _750_299Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_299Row(builder)
        End Function

        ''' <summary>
        ''' Reports the typed row class as this table's row type.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_299Row)
        End Function

        ''' <summary>
        ''' Values must come in the key's column order; a missing key returns Nothing, and a call on
        ''' a table with no primary key, as when the schema came from a merge, throws instead.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_NumArc As String) As _750_299Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_299Row)
        End Function


    End Class


    ''' <summary>
    ''' Typed row. Each property reads and writes bridator column through the base class helpers, using
    ''' the column name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_299Row
        Inherits DataRowBase

        ''' <summary>
        ''' Set only in the constructor and never changed, so every property reads the columns of
        ''' the table the row was created in.
        ''' </summary>
        Dim dt750_299 As _750_299DataTable


        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table so each property can reach bridator column without a lookup by
            ' name.
            dt750_299 = CType(Me.Table, _750_299DataTable)
        End Sub

        ''' <summary>
        ''' Every string property follows this pattern: the getter passes the column's current value
        ''' and name to GetFieldString, the setter passes them with the new value to SetField.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return GetFieldString(Me.Item(dt750_299.FLAGColumn), dt750_299.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(dt750_299.FLAGColumn), Value, dt750_299.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return GetFieldString(Me.Item(dt750_299.DatVarColumn), dt750_299.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(dt750_299.DatVarColumn), Value, dt750_299.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return GetFieldString(Me.Item(dt750_299.OraVarColumn), dt750_299.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(dt750_299.OraVarColumn), Value, dt750_299.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return GetFieldString(Me.Item(dt750_299.FlagEditColumn), dt750_299.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(dt750_299.FlagEditColumn), Value, dt750_299.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreDic() As String
            Get
                Return GetFieldString(Me.Item(dt750_299.ChiavePadreDicColumn), dt750_299.ChiavePadreDicColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(dt750_299.ChiavePadreDicColumn), Value, dt750_299.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Return GetFieldString(Me.Item(dt750_299.ChiavePadreCustomColumn), dt750_299.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(dt750_299.ChiavePadreCustomColumn), Value, dt750_299.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return GetFieldString(Me.Item(dt750_299.ChiaveCustomColumn), dt750_299.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(dt750_299.ChiaveCustomColumn), Value, dt750_299.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                Return GetFieldString(Me.Item(dt750_299.ChiaveMovColumn), dt750_299.ChiaveMovColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(dt750_299.ChiaveMovColumn), Value, dt750_299.ChiaveMovColumn.ColumnName)
            End Set
        End Property

        Public Property CodiceFiscale() As String
            Get
                Return GetFieldString(Me.Item(dt750_299.CodiceFiscaleColumn), dt750_299.CodiceFiscaleColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(dt750_299.CodiceFiscaleColumn), Value, dt750_299.CodiceFiscaleColumn.ColumnName)
            End Set
        End Property

        Public Property PeriodoImp() As String
            Get
                Return GetFieldString(Me.Item(dt750_299.PeriodoImpColumn), dt750_299.PeriodoImpColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(dt750_299.PeriodoImpColumn), Value, dt750_299.PeriodoImpColumn.ColumnName)
            End Set
        End Property

        Public Property CodiceRegione() As String
            Get
                Return GetFieldString(Me.Item(dt750_299.CodiceRegioneColumn), dt750_299.CodiceRegioneColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(dt750_299.CodiceRegioneColumn), Value, dt750_299.CodiceRegioneColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The parameterless getter is the same as the overload below called with False.
        ''' </summary>
        Public Property ErroriContabili() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_299.ErroriContabiliColumn), dt750_299.ErroriContabiliColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(dt750_299.ErroriContabiliColumn), Value, dt750_299.ErroriContabiliColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Passes the caller's flag to GetFieldlong as its third argument; the parameterless
        ''' property always passes False.
        ''' </summary>
        Public ReadOnly Property ErroriContabili(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_299.ErroriContabiliColumn), dt750_299.ErroriContabiliColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property MaggiorCredito() As Long
            Get
                Return GetFieldlong(Me.Item(dt750_299.MaggiorCreditoColumn), dt750_299.MaggiorCreditoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me.Item(dt750_299.MaggiorCreditoColumn), Value, dt750_299.MaggiorCreditoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same overload pattern as ErroriContabili, applied to MaggiorCredito.
        ''' </summary>
        Public ReadOnly Property MaggiorCredito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me.Item(dt750_299.MaggiorCreditoColumn), dt750_299.MaggiorCreditoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Sys_NumArc() As String
            Get
                Return GetFieldString(Me.Item(dt750_299.Sys_NumArcColumn), dt750_299.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me.Item(dt750_299.Sys_NumArcColumn), Value, dt750_299.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The setter can overwrite the number the column assigns automatically.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return GetFieldInt(Me.Item(dt750_299.Sys_IdentityColumn), dt750_299.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                SetField(Me.Item(dt750_299.Sys_IdentityColumn), Value, dt750_299.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Reads and writes the value that must be present before the row is added to the table.
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                Return GetFieldInt(Me.Item(dt750_299.Sys_NumDicColumn), dt750_299.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                SetField(Me.Item(dt750_299.Sys_NumDicColumn), Value, dt750_299.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

#End Region

End Class
