' Defines a typed DataSet around one table named 750_055, with a nested typed table that builds
' seventeen columns and a five-column primary key, and a typed row whose properties read and write
' each column through the base class field helpers. A fresh DataSet runs InitClass to create the
' table from scratch. The serialization constructor instead rebuilds it from a stored XmlSchema
' entry, merges that schema in and calls InitVars so the cached table and column fields point at
' the live objects. The table creates its rows through NewRowFromBuilder, which is why the casts
' to _750_055Row hold, and each row caches its owning table to reach the typed column properties.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports System.IO
Imports System.Data.SqlTypes
Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' Typed DataSet holding the single table 750_055. The debugger steps over bridator code, so breakpoints
''' inside it are needed to stop here.
''' </summary>
<Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_055
    Inherits DataSetBase

    ''' <summary>
    ''' Parameterless path: InitClass builds the table and also sets the dt750_055 field itself, so
    ''' no InitVars call is needed here.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Runs when a serialized ds750_055 is restored. If the stream carried an XmlSchema entry, the
    ''' table is rebuilt from it; otherwise InitClass builds the default schema. Either way
    ''' GetSerializationData runs last to load the contents into that schema.
    ''' </summary>
    Protected Sub New(ByVal info As _
       System.Runtime.Serialization.SerializationInfo, ByVal context _
       As System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        Dim strSchema As String
        strSchema = CType(info.GetValue("XmlSchema", _
           GetType(String)), String)
        If strSchema Is Nothing = False Then
            Dim ds As New DataSet()
            ' The schema is read into a plain DataSet first, so the typed table can be created
            ' from its name and then filled out by the Merge below.
            ds.ReadXmlSchema(New XmlTextReader(New StringReader(strSchema)))
            ' If the stored schema has no 750_055 table, nothing is added, InitVars leaves
            ' dt750_055 Nothing and the _750_055 property returns Nothing.
            If Not ds.Tables("750_055") Is Nothing Then
                ' New(DataTable) takes only the table name and the fixed settings, so the typed
                ' table starts here with no columns at all.
                Tables.Add(New _750_055DataTable(ds.Tables("750_055")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints

            ' MissingSchemaAction.Add is what gives the typed table bridator columns and key, since it
            ' was created empty.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Must follow Merge: InitVars looks the columns up by name, and before the merge they
            ' don't exist yet, which would leave every column field Nothing.
            Me.InitVars()
        Else
            ' No schema in the stream: fall back to the default table so GetSerializationData
            ' still has a table to fill.
            InitClass()
        End If
        ' Loads the serialized data into the table set up above, so it has to come after the
        ' schema work in either branch.
        Me.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Rebinds the cached table field from the Tables collection by name, then lets the table
    ''' rebind its column fields; needed whenever the table was not built by InitClass. CType throws
    ''' if a table named 750_055 exists but is not a _750_055DataTable.
    ''' </summary>
    Friend Overloads Sub InitVars()
        Me.dt750_055 = CType(MyBase.Tables("750_055"), _750_055DataTable)
        If Not (Me.dt750_055) Is Nothing Then
            Me.dt750_055.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Cached reference to the typed table; set by InitClass or InitVars and returned by the
    ''' _750_055 property.
    ''' </summary>
    Private dt750_055 As ds750_055._750_055DataTable

    Private Sub InitClass()
        ' Only a fresh instance gets this name; a deserialized set takes its name from the stored
        ' schema instead.
        Me.DataSetName = "ds750_055"
        ' With EnforceConstraints True, adding a row that repeats all five key values of another
        ' row raises a ConstraintException instead of being accepted.
        Me.EnforceConstraints = True
        Me.dt750_055 = New _750_055DataTable
        Me.Tables.Add(dt750_055)
    End Sub

    ''' <summary>
    ''' Returning False stops the base DataSet from persisting the Tables collection as a property
    ''' value; the typed constructors recreate the table themselves.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same for relations; no relations are created in this DataSet.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Scans the tables in collection order and returns the first whose runtime type is exactly
    ''' objtype; a subclass of objtype does not match, and Nothing comes back if none does. For
    ''' example, GetType(_750_055DataTable) returns the table built by InitClass.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        Dim dt As DataTable

        For Each dt In MyBase.Tables
            If dt.GetType.Equals(objtype) Then
                ' Option Strict Off lets this DataTable be returned as DataTableBase; the
                ' conversion is checked only at run time.
                Return dt
            End If
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _750_055() As _750_055DataTable
        Get
            Return Me.dt750_055
        End Get
    End Property


    ''' <summary>
    ''' The base Clone builds a new instance, and InitVars points bridator field at the clone's own table
    ''' instead of leaving it unset.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_055 = CType(MyBase.Clone, ds750_055)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Owns the column definitions, the key constraint and the typed row factory. Its column fields
    ''' are filled either by InitClass, which creates the columns, or by InitVars, which finds
    ''' existing ones by name.
    ''' </summary>
    <DebuggerStepThrough()> _
    Public Class _750_055DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds the table with bridator full column set and key. The same five settings are repeated
        ''' in New(DataTable), so the two constructors must be kept in step.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_055")
            Me.InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"

        End Sub

        Friend Sub New(ByVal table As DataTable)
            ' Only the name of the source table is used; its columns and constraints are not
            ' copied and InitClass is not called, so the caller must supply the schema afterwards,
            ' as the serialization constructor does with Merge, and then call InitVars.
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"

        End Sub

        ''' <summary>
        ''' Looks columns up by name, so a renamed column leaves bridator field Nothing rather than
        ''' failing here.
        ''' </summary>
        Friend Overloads Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcCalcolo = MyBase.Columns("Calcolo")
            Me.dcProvenienza = MyBase.Columns("Provenienza")
            Me.dcDisapplicazione = MyBase.Columns("Disapplicazione")
            Me.dcDataInizio = MyBase.Columns("DataInizio")
            Me.dcDataFine = MyBase.Columns("DataFine")
            Me.dcRedditoDichiarato = MyBase.Columns("RedditoDichiarato")
            Me.dcRedditoMinimo = MyBase.Columns("RedditoMinimo")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

        ''' <summary>
        ''' Creates the seventeen columns in a fixed order, which becomes their ordinal order in
        ''' each row, then adds the key constraint. String columns get a MaxLength, so assigning a
        ''' longer value raises an ArgumentException; for example a seven-character DatVar exceeds
        ''' its limit of 6.
        ''' </summary>
        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)

            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)

            Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)

            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)

            Me.dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            ' The PK extended property marks only the three Chiave columns; Sys_NumArc and
            ' Sys_Identity belong to the unique key below but carry no such mark.
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreDic)

            Me.dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreCustom)

            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)

            ' Calcolo and Provenienza are Int16 with no MaxLength, since the length limit applies
            ' only to string columns.
            Me.dcCalcolo = New DataColumn("Calcolo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcCalcolo)

            Me.dcProvenienza = New DataColumn("Provenienza", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProvenienza)

            Me.dcDisapplicazione = New DataColumn("Disapplicazione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDisapplicazione.MaxLength = 1
            MyBase.Columns.Add(dcDisapplicazione)

            Me.dcDataInizio = New DataColumn("DataInizio", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDataInizio.MaxLength = 8
            MyBase.Columns.Add(dcDataInizio)

            Me.dcDataFine = New DataColumn("DataFine", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDataFine.MaxLength = 8
            MyBase.Columns.Add(dcDataFine)

            Me.dcRedditoDichiarato = New DataColumn("RedditoDichiarato", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedditoDichiarato)

            Me.dcRedditoMinimo = New DataColumn("RedditoMinimo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRedditoMinimo)

            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)

            ' The table numbers this column itself: with seed 1 and step 1, new rows get 1, 2, 3
            ' and so on.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)

            ' Sys_NumDic has no default and disallows DBNull, so it must be set on a row before
            ' that row is added, or Rows.Add raises NoNullAllowedException.
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)

            ' Dim pk(4) gives five slots, 0 through 4, one for each key column.
            Dim pk(4) As DataColumn
            pk(0) = Me.dcChiavePadreDic
            pk(1) = Me.dcChiavePadreCustom
            pk(2) = Me.dcChiaveCustom
            pk(3) = Me.dcSys_NumArc
            pk(4) = Me.dcSys_Identity

            ' The third argument makes this the table's primary key, which is what Rows.Find in
            ' FindByKey searches; being the primary key also disallows DBNull in all five columns,
            ' and a row repeating all five values of another is rejected while constraints are
            ' enforced.
            MyBase.Constraints.Add(New UniqueConstraint("Uqc750_055", pk, True))
        End Sub


        ''' <summary>
        ''' Each column field backs a read-only Column property used by the row accessors, and stays
        ''' Nothing until InitClass or InitVars has run.
        ''' </summary>
        Private dcFLAG As DataColumn
        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property

        Private dcDatVar As DataColumn
        Public ReadOnly Property DatVarColumn() As DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property

        Private dcOraVar As DataColumn
        Public ReadOnly Property OraVarColumn() As DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property

        Private dcFlagEdit As DataColumn
        Public ReadOnly Property FlagEditColumn() As DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property

        Private dcChiavePadreDic As DataColumn
        Public ReadOnly Property ChiavePadreDicColumn() As DataColumn
            Get
                Return Me.dcChiavePadreDic
            End Get
        End Property

        Private dcChiavePadreCustom As DataColumn
        Public ReadOnly Property ChiavePadreCustomColumn() As DataColumn
            Get
                Return Me.dcChiavePadreCustom
            End Get
        End Property

        Private dcChiaveCustom As DataColumn
        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Private dcCalcolo As DataColumn
        Public ReadOnly Property CalcoloColumn() As DataColumn
            Get
                Return Me.dcCalcolo
            End Get
        End Property

        Private dcProvenienza As DataColumn
        Public ReadOnly Property ProvenienzaColumn() As DataColumn
            Get
                Return Me.dcProvenienza
            End Get
        End Property

        Private dcDisapplicazione As DataColumn
        Public ReadOnly Property DisapplicazioneColumn() As DataColumn
            Get
                Return Me.dcDisapplicazione
            End Get
        End Property

        Private dcDataInizio As DataColumn
        Public ReadOnly Property DataInizioColumn() As DataColumn
            Get
                Return Me.dcDataInizio
            End Get
        End Property

        Private dcDataFine As DataColumn
        Public ReadOnly Property DataFineColumn() As DataColumn
            Get
                Return Me.dcDataFine
            End Get
        End Property

        Private dcRedditoDichiarato As DataColumn
        Public ReadOnly Property RedditoDichiaratoColumn() As DataColumn
            Get
                Return Me.dcRedditoDichiarato
            End Get
        End Property

        Private dcRedditoMinimo As DataColumn
        Public ReadOnly Property RedditoMinimoColumn() As DataColumn
            Get
                Return Me.dcRedditoMinimo
            End Get
        End Property

        Private dcSys_NumArc As DataColumn
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property

        Private dcSys_Identity As DataColumn
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Private dcSys_NumDic As DataColumn
        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property


        ''' <summary>
        ''' Counts every row in the collection, including rows marked Deleted whose changes have not
        ''' been accepted yet.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes by position in Rows, so an index outside 0 to Count - 1 raises from the
        ''' collection; the cast holds because NewRowFromBuilder makes each row a _750_055Row.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_055Row
            Get
                Return CType(Me.Rows(index), _750_055Row)
            End Get
        End Property


        Public Overrides Function Clone() As DataTable

            ' InitVars on the copy rebinds its column fields by name to the copy's own columns.
            Dim cln As _750_055DataTable = CType(MyBase.Clone, _750_055DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the result is already typed; it stays detached
        ''' until it is passed to Add_750_055Row.
        ''' </summary>
        Public Function New_750_055Row() As _750_055Row
            Return CType(Me.NewRow, _750_055Row)
        End Function

        Public Sub Remove_750_055Row(ByVal row As _750_055Row)
            ' Rows.Remove takes the row out at once rather than marking it Deleted, so it will not
            ' show up as a deletion among the table's pending changes.
            Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding runs the key and non-null checks, so a row whose five key values all match an
        ''' existing row is rejected.
        ''' </summary>
        Public Sub Add_750_055Row(ByVal row As _750_055Row)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' For Each over the table walks Rows in collection order and yields each row as a DataRow.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base DataTable calls this for each new row, so the rows it creates are _750_055Row
        ''' instances.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_055Row(builder)
        End Function

        ''' <summary>
        ''' Reports the row type to the base DataTable so the row arrays it builds are typed as
        ''' _750_055Row.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_055Row)
        End Function

        ''' <summary>
        ''' The values go to Rows.Find in the order of the primary key built in InitClass, so
        ''' changing that order breaks the lookup. For example FindByKey("0001", "001", "002",
        ''' "001", 5) returns the row holding those five values, or Nothing when none matches.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_055Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_055Row)
        End Function
    End Class

    ''' <summary>
    ''' Each property pairs a base field helper with the matching column of the owning table.
    ''' </summary>
    <DebuggerStepThrough()> _
    Public Class _750_055Row
        Inherits DataRowBase

        ''' <summary>
        ''' Caches the owning table so the accessors can reach bridator typed column properties.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The builder has already attached the row to its table, so this cast is made once and
            ' reused by every accessor.
            Me.dt750_055 = CType(Me.Table, _750_055DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                ' Each getter passes the current value and the column name to the base helper for
                ' the column's type, and each setter passes the current value, the new value and
                ' the name to SetField; the other properties follow the same shape.
                Return Me.GetFieldString(Me(Me.dt750_055.FLAGColumn), Me.dt750_055.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_055.FLAGColumn), Value, Me.dt750_055.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_055.DatVarColumn), Me.dt750_055.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_055.DatVarColumn), Value, Me.dt750_055.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_055.OraVarColumn), Me.dt750_055.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_055.OraVarColumn), Value, Me.dt750_055.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_055.FlagEditColumn), Me.dt750_055.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_055.FlagEditColumn), Value, Me.dt750_055.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreDic() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_055.ChiavePadreDicColumn), Me.dt750_055.ChiavePadreDicColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_055.ChiavePadreDicColumn), Value, Me.dt750_055.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_055.ChiavePadreCustomColumn), Me.dt750_055.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_055.ChiavePadreCustomColumn), Value, Me.dt750_055.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_055.ChiaveCustomColumn), Me.dt750_055.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_055.ChiaveCustomColumn), Value, Me.dt750_055.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property Calcolo() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_055.CalcoloColumn), Me.dt750_055.CalcoloColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Me.SetField(Of Int16)(Me(Me.dt750_055.CalcoloColumn), Value, Me.dt750_055.CalcoloColumn.ColumnName)
            End Set
        End Property

        Public Property Provenienza() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_055.ProvenienzaColumn), Me.dt750_055.ProvenienzaColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Value.ToString is searched for in the text 0|1, so only 0 and 1 pass: for 2 the
                ' text "2" is not found and the value is refused, while for 1 the text "1" is
                ' found and the value is stored.
                If Not ("0|1").Contains(Value.ToString) Then
                    ' A rejected value shows a message box and returns without storing, so the
                    ' field keeps bridator previous value and the caller gets no exception.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Provenienza della tabella 750_055", Value.ToString))
                    Return
                End If
                Me.SetField(Of Int16)(Me(Me.dt750_055.ProvenienzaColumn), Value, Me.dt750_055.ProvenienzaColumn.ColumnName)
            End Set
        End Property

        Public Property Disapplicazione() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_055.DisapplicazioneColumn), Me.dt750_055.DisapplicazioneColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_055.DisapplicazioneColumn), Value, Me.dt750_055.DisapplicazioneColumn.ColumnName)
            End Set
        End Property

        Public Property DataInizio() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_055.DataInizioColumn), Me.dt750_055.DataInizioColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_055.DataInizioColumn), Value, Me.dt750_055.DataInizioColumn.ColumnName)
            End Set
        End Property

        Public Property DataFine() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_055.DataFineColumn), Me.dt750_055.DataFineColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_055.DataFineColumn), Value, Me.dt750_055.DataFineColumn.ColumnName)
            End Set
        End Property

        Public Property RedditoDichiarato() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_055.RedditoDichiaratoColumn), Me.dt750_055.RedditoDichiaratoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_055.RedditoDichiaratoColumn), Value, Me.dt750_055.RedditoDichiaratoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The same read with the caller choosing bolNegative; the parameterless RedditoDichiarato
        ''' getter is this one with bolNegative False.
        ''' </summary>
        Public ReadOnly Property RedditoDichiarato(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_055.RedditoDichiaratoColumn), Me.dt750_055.RedditoDichiaratoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RedditoMinimo() As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_055.RedditoMinimoColumn), Me.dt750_055.RedditoMinimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dt750_055.RedditoMinimoColumn), Value, Me.dt750_055.RedditoMinimoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The same read with the caller choosing bolNegative; the parameterless RedditoMinimo
        ''' getter passes False.
        ''' </summary>
        Public ReadOnly Property RedditoMinimo(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Me(Me.dt750_055.RedditoMinimoColumn), Me.dt750_055.RedditoMinimoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_055.Sys_NumArcColumn), Me.dt750_055.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_055.Sys_NumArcColumn), Value, Me.dt750_055.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_Identity() As Int32
            Get
                Return Me.GetFieldInt(Me(Me.dt750_055.Sys_IdentityColumn), Me.dt750_055.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                Me.SetField(Of Int32)(Me(Me.dt750_055.Sys_IdentityColumn), Value, Me.dt750_055.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_NumDic() As Int32
            Get
                Return Me.GetFieldInt(Me(Me.dt750_055.Sys_NumDicColumn), Me.dt750_055.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Int32)
                Me.SetField(Of Int32)(Me(Me.dt750_055.Sys_NumDicColumn), Value, Me.dt750_055.Sys_NumDicColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' Owning table captured in the constructor; every accessor reaches its column through this
        ''' field.
        ''' </summary>
        Private dt750_055 As _750_055DataTable
    End Class

End Class
