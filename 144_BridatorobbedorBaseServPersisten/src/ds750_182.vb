' Defines a typed DataSet holding one table named "750_182", whose typed rows expose each column
' as a property that is read and written through base-class helpers. A new instance builds the
' table and its columns in code. A deserialized instance rebuilds them from an XML schema string
' stored under "XmlSchema" and then rebinds its cached column fields with InitVars. The table has
' a five-column primary key that FindByKey searches. Each row caches its owning table, so every
' property reaches its column through that table's Column properties, and both Clone methods end
' with InitVars so the cached fields point into the copy.
Imports System.Xml
Imports Bridator.Framework.Base.Serv_DefBase

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Serializable(), DebuggerStepThrough()> _
Public Class ds750_182
    Inherits DataSetBase

    ''' <summary>
    ''' Cached reference to the single typed table, set by InitClass for a new instance and by
    ''' InitVars after deserialization or cloning, and returned by the _750_182 property. It is
    ''' Nothing if a deserialized schema has no table named "750_182".
    ''' </summary>
    Private dt750_182 As _750_182DataTable

    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Runs on deserialization. If a schema string was stored, a scratch DataSet reads it, and a
    ''' typed table is created that takes only the scratch table's name. Merge then copies the
    ''' columns and constraints onto that table, and InitVars binds the fields to them. With no
    ''' schema the table is built in code instead. In both cases GetSerializationData runs last, so
    ''' the row data loads into columns that already exist.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If Not (strSchema Is Nothing) Then
            Dim ds As New DataSet
            ds.ReadXmlSchema(New XmlTextReader(New IO.StringReader(strSchema)))
            ' If the schema lacks this table, none is added, and InitVars later leaves the cached
            ' table field Nothing.
            If Not (ds.Tables("750_182") Is Nothing) Then
                Tables.Add(New _750_182DataTable(ds.Tables("750_182")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merging with MissingSchemaAction.Add is what gives the empty typed table its
            ' columns. InitVars must not run before this line, or every column lookup would find
            ' nothing.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            InitVars()
        Else
            InitClass()
        End If
        GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Rebinds dt750_182 to whatever table named "750_182" is now in Tables, then lets that table
    ''' rebind its own column fields. It is needed wherever the objects were created outside
    ''' InitClass. The CType throws if a table with that name exists but is not the typed class.
    ''' </summary>
    Friend Sub InitVars()
        Me.dt750_182 = CType(Me.Tables("750_182"), _750_182DataTable)
        If Not (Me.dt750_182 Is Nothing) Then Me.dt750_182.InitVars()
    End Sub

    ''' <summary>
    ''' Builds a fresh set: it names the set, keeps constraint enforcement on so the table's primary
    ''' key is checked as rows are added, and creates the typed table, whose constructor adds every
    ''' column.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_182"
        Me.EnforceConstraints = True

        Me.dt750_182 = New _750_182DataTable
        Me.Tables.Add(dt750_182)
    End Sub

    ''' <summary>
    ''' Returning False keeps the Tables collection from being serialized as a property; the
    ''' constructors recreate the table instead, either from code or from the stored schema.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same reasoning as ShouldSerializeTables; InitClass adds no relations.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Scans Tables in order and returns the first table whose runtime type is exactly objtype. A
    ''' base type does not match, so GetType(DataTableBase) returns Nothing, while
    ''' GetType(ds750_182._750_182DataTable) returns the same object as the _750_182 property. It
    ''' returns Nothing when no table matches, and the cast throws if the matching table is not a
    ''' DataTableBase.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        Dim objTemp As DataTable
        For Each objTemp In Me.Tables
            If Object.Equals(objTemp.GetType, objtype) Then Return CType(objTemp, DataTableBase)
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _750_182() As _750_182DataTable
        Get
            Return Me.dt750_182
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone produces a new ds750_182 with the structure but no rows. InitVars then points
    ''' the copy's cached field at the table the copy actually holds, so its _750_182 property
    ''' describes the copy.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_182 = CType(MyBase.Clone, ds750_182)
        cln.InitVars()
        Return cln
    End Function

#Region "Tabella 750_182"

    ''' <summary>
    ''' Typed table "750_182". InitClass creates the columns and stores them in the dc fields, the
    ''' Column properties expose those fields to the row class, and Count, Item and enumeration all
    ''' work on Rows.
    ''' </summary>
    <DebuggerStepThrough()> _
    Public Class _750_182DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Every Column property returns one of these fields, and every row accessor reads through
        ''' those properties, so a field left Nothing makes the matching row property fail.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcChiaveMov As DataColumn
        Private dcN1_RendRiv As DataColumn
        Private dcN1_Utilizzo As DataColumn
        Private dcN1_Giorni As DataColumn
        Private dcN1_QuotaPos As DataColumn
        Private dcIntStor As DataColumn
        Private dcN1_RedEff As DataColumn
        Private dcN1_CasiPar As DataColumn
        Private dcN1_FabbPrec As DataColumn
        Private dcN1_Impon As DataColumn
        Private dcN1_ImmNoLoc As DataColumn
        Private dcN1_EseImuBar As DataColumn
        Private dcCodCom As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_ProcessId As DataColumn
        Private dcSys_UserNumber As DataColumn

        ''' <summary>
        ''' Table built in code. The base receives the name "750_182", InitClass adds the columns
        ''' and the key, and then the base-class settings are assigned. The deserialization
        ''' constructor repeats the same assignments, so the two lists must stay identical.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_182")
            InitClass()
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Me.Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Used during deserialization. It adds no columns, and bridator argument supplies only the
        ''' name. The caller must merge the schema and then call InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Me.Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Rebinds the column fields by name after the columns were added from outside
        ''' InitClass. A name missing from the table leaves bridator field Nothing, so these names
        ''' must match InitClass exactly.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcChiaveMov = MyBase.Columns("ChiaveMov")
            Me.dcN1_RendRiv = MyBase.Columns("N1_RendRiv")
            Me.dcN1_Utilizzo = MyBase.Columns("N1_Utilizzo")
            Me.dcN1_Giorni = MyBase.Columns("N1_Giorni")
            Me.dcN1_QuotaPos = MyBase.Columns("N1_QuotaPos")
            Me.dcIntStor = MyBase.Columns("IntStor")
            Me.dcN1_RedEff = MyBase.Columns("N1_RedEff")
            Me.dcN1_CasiPar = MyBase.Columns("N1_CasiPar")
            Me.dcN1_FabbPrec = MyBase.Columns("N1_FabbPrec")
            Me.dcN1_Impon = MyBase.Columns("N1_Impon")
            Me.dcN1_ImmNoLoc = MyBase.Columns("N1_ImmNoLoc")
            Me.dcN1_EseImuBar = MyBase.Columns("N1_EseImuBar")
            Me.dcCodCom = MyBase.Columns("CodCom")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            Me.dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")
        End Sub

        Private Sub InitClass()
            ' MaxLength 1 makes a longer string fail when it is assigned to the cell; the string
            ' is not cut to fit. The other string columns follow the same rule with their own
            ' limits.
            dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' Nothing in this class reads the "PK" extended property. It marks ChiavePadre,
            ' ChiaveCustom and ChiaveMov, while the primary key built at the end of InitClass also
            ' includes Sys_ProcessId and Sys_UserNumber.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadre)
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)
            dcChiaveMov = New DataColumn("ChiaveMov", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiaveMov.MaxLength = 4
            dcChiaveMov.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveMov)
            ' Numeric columns have no length limit. An unset cell holds DBNull, and the row
            ' getters pass it on to the base-class readers as it is.
            dcN1_RendRiv = New DataColumn("N1_RendRiv", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1_RendRiv)
            dcN1_Utilizzo = New DataColumn("N1_Utilizzo", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1_Utilizzo)
            dcN1_Giorni = New DataColumn("N1_Giorni", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1_Giorni)
            dcN1_QuotaPos = New DataColumn("N1_QuotaPos", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1_QuotaPos)
            dcIntStor = New DataColumn("IntStor", GetType(String), Nothing, System.Data.MappingType.Element)
            dcIntStor.MaxLength = 1
            MyBase.Columns.Add(dcIntStor)
            dcN1_RedEff = New DataColumn("N1_RedEff", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1_RedEff)
            dcN1_CasiPar = New DataColumn("N1_CasiPar", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1_CasiPar)
            dcN1_FabbPrec = New DataColumn("N1_FabbPrec", GetType(String), Nothing, System.Data.MappingType.Element)
            dcN1_FabbPrec.MaxLength = 1
            MyBase.Columns.Add(dcN1_FabbPrec)
            dcN1_Impon = New DataColumn("N1_Impon", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1_Impon)
            dcN1_ImmNoLoc = New DataColumn("N1_ImmNoLoc", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcN1_ImmNoLoc)
            dcN1_EseImuBar = New DataColumn("N1_EseImuBar", GetType(String), Nothing, System.Data.MappingType.Element)
            dcN1_EseImuBar.MaxLength = 1
            MyBase.Columns.Add(dcN1_EseImuBar)
            dcCodCom = New DataColumn("CodCom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodCom.MaxLength = 4
            MyBase.Columns.Add(dcCodCom)
            ' Sys_Identity is generated locally: with seed 1 and step 1 the first row gets 1, the
            ' next 2, and so on, so it can be non-nullable without the caller supplying a value.
            ' It is not part of the key, so two rows can differ only here and still clash.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSys_ProcessId)
            dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcSys_UserNumber)
            ' The final True makes this constraint the table's primary key over five columns in
            ' this order, the same order FindByKey passes its values. Key columns become
            ' non-nullable, and adding a second row with the same five values raises a
            ' ConstraintException.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_182", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcChiaveMov, dcSys_ProcessId, dcSys_UserNumber}, True))
        End Sub

        ''' <summary>
        ''' Each Column property returns its cached field directly, and the row class goes through
        ''' these properties on every read and write.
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

        Public ReadOnly Property N1_RendRivColumn() As DataColumn
            Get
                Return dcN1_RendRiv
            End Get
        End Property

        Public ReadOnly Property N1_UtilizzoColumn() As DataColumn
            Get
                Return dcN1_Utilizzo
            End Get
        End Property

        Public ReadOnly Property N1_GiorniColumn() As DataColumn
            Get
                Return dcN1_Giorni
            End Get
        End Property

        Public ReadOnly Property N1_QuotaPosColumn() As DataColumn
            Get
                Return dcN1_QuotaPos
            End Get
        End Property

        Public ReadOnly Property IntStorColumn() As DataColumn
            Get
                Return dcIntStor
            End Get
        End Property

        Public ReadOnly Property N1_RedEffColumn() As DataColumn
            Get
                Return dcN1_RedEff
            End Get
        End Property

        Public ReadOnly Property N1_CasiParColumn() As DataColumn
            Get
                Return dcN1_CasiPar
            End Get
        End Property

        Public ReadOnly Property N1_FabbPrecColumn() As DataColumn
            Get
                Return dcN1_FabbPrec
            End Get
        End Property

        Public ReadOnly Property N1_ImponColumn() As DataColumn
            Get
                Return dcN1_Impon
            End Get
        End Property

        Public ReadOnly Property N1_ImmNoLocColumn() As DataColumn
            Get
                Return dcN1_ImmNoLoc
            End Get
        End Property

        Public ReadOnly Property N1_EseImuBarColumn() As DataColumn
            Get
                Return dcN1_EseImuBar
            End Get
        End Property

        Public ReadOnly Property CodComColumn() As DataColumn
            Get
                Return dcCodCom
            End Get
        End Property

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

        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted whose changes have not been
        ''' accepted yet, so the result can exceed the number of visible rows.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes Rows by position from 0 to Count - 1, and an index out of range throws. The cast
        ''' holds because NewRowFromBuilder makes each row a _750_182Row.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_182Row
            Get
                Return CType(Me.Rows(index), _750_182Row)
            End Get
        End Property

        ''' <summary>
        ''' The base clone creates a table of this type with copied columns and no rows. InitVars
        ''' binds the dc fields to those copied columns, so the clone's Column properties and rows
        ''' refer to the clone and not the original.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_182DataTable = CType(MyBase.Clone(), _750_182DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The new row is detached. It is not in the table and bridator key is not checked until
        ''' Add_750_182Row.
        ''' </summary>
        Public Function New_750_182Row() As _750_182Row
            ' NewRow goes through NewRowFromBuilder below, so the cast to the typed row succeeds.
            Return CType(Me.NewRow(), _750_182Row)
        End Function

        Public Sub Remove_750_182Row(ByVal row As _750_182Row)
            ' Rows.Remove deletes and accepts in one step, so the row leaves the table and is not
            ' kept as a Deleted change.
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_750_182Row(ByVal row As _750_182Row)
            ' The five-column key is checked here: a duplicate throws and the row stays detached.
            ' A row created by a different table is rejected.
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Yields the entries of Rows, so a For Each loop can declare its variable as _750_182Row.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' NewRow, loading and merging all create rows through this hook, so each row of the table
        ''' is a _750_182Row; GetRowType below must name the same class.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_182Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_182Row)
        End Function

        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_ProcessId As Integer, ByVal Sys_UserNumber As Integer) As _750_182Row
            ' Values must follow the key order ChiavePadre, ChiaveCustom, ChiaveMov,
            ' Sys_ProcessId, Sys_UserNumber. For example, FindByKey("A001", "X01", "M001", 42, 7)
            ' returns the row holding exactly those five values, or Nothing if no row does.
            ' Rows.Find throws when the table has no primary key, so a deserialized table relies
            ' on the stored schema defining one.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, ChiaveMov, Sys_ProcessId, Sys_UserNumber}), _750_182Row)
        End Function

    End Class

    ''' <summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <DebuggerStepThrough()> _
    Public Class _750_182Row
        Inherits DataRowBase

        ''' <summary>
        ''' The field keeps referring to the table that built the row, even after the row is removed
        ''' from it.
        ''' </summary>
        Private dt750_182 As _750_182DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The owning table is cached once per row, so each accessor reaches bridator column
            ' without a cast.
            Me.dt750_182 = CType(Me.Table, _750_182DataTable)
        End Sub

        ''' <summary>
        ''' Each getter passes the cell's current value and the column name to the base reader for
        ''' the property's type, and each setter passes the current value, the new value and the
        ''' name to SetField. Handling of DBNull and of conversions is left to those base methods.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_182.FLAGColumn), Me.dt750_182.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_182.FLAGColumn), value, Me.dt750_182.FLAGColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ChiavePadre, ChiaveCustom and ChiaveMov are key columns. A value longer than 4, 3 or 4
        ''' characters respectively is rejected by MaxLength, and a change that duplicates another
        ''' row's full key is rejected by the primary key.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_182.ChiavePadreColumn), Me.dt750_182.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_182.ChiavePadreColumn), value, Me.dt750_182.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_182.ChiaveCustomColumn), Me.dt750_182.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_182.ChiaveCustomColumn), value, Me.dt750_182.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveMov() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_182.ChiaveMovColumn), Me.dt750_182.ChiaveMovColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_182.ChiaveMovColumn), value, Me.dt750_182.ChiaveMovColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The parameterless getter passes False as the third argument to GetFieldlong. The
        ''' overload below forwards the caller's bolNegative instead, and that is the only
        ''' difference between the two.
        ''' </summary>
        Public Property N1_RendRiv() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_182.N1_RendRivColumn), Me.dt750_182.N1_RendRivColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dt750_182.N1_RendRivColumn), value, Me.dt750_182.N1_RendRivColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only, so writes always go through the parameterless N1_RendRiv property.
        ''' </summary>
        Public ReadOnly Property N1_RendRiv(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_182.N1_RendRivColumn), Me.dt750_182.N1_RendRivColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Short columns are read through GetFieldShort, which takes no bolNegative flag, so they
        ''' have no overload.
        ''' </summary>
        Public Property N1_Utilizzo() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_182.N1_UtilizzoColumn), Me.dt750_182.N1_UtilizzoColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Me(Me.dt750_182.N1_UtilizzoColumn), value, Me.dt750_182.N1_UtilizzoColumn.ColumnName)
            End Set
        End Property

        Public Property N1_Giorni() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_182.N1_GiorniColumn), Me.dt750_182.N1_GiorniColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Me(Me.dt750_182.N1_GiorniColumn), value, Me.dt750_182.N1_GiorniColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same False and bolNegative pair as N1_RendRiv, but for the Decimal column through
        ''' GetFieldDec.
        ''' </summary>
        Public Property N1_QuotaPos() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_182.N1_QuotaPosColumn), Me.dt750_182.N1_QuotaPosColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(Me(Me.dt750_182.N1_QuotaPosColumn), value, Me.dt750_182.N1_QuotaPosColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N1_QuotaPos(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_182.N1_QuotaPosColumn), Me.dt750_182.N1_QuotaPosColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IntStor() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_182.IntStorColumn), Me.dt750_182.IntStorColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_182.IntStorColumn), value, Me.dt750_182.IntStorColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same pair of getters as N1_RendRiv: this form passes False, and the overload below
        ''' forwards the caller's flag.
        ''' </summary>
        Public Property N1_RedEff() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_182.N1_RedEffColumn), Me.dt750_182.N1_RedEffColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dt750_182.N1_RedEffColumn), value, Me.dt750_182.N1_RedEffColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N1_RedEff(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_182.N1_RedEffColumn), Me.dt750_182.N1_RedEffColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N1_CasiPar() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_182.N1_CasiParColumn), Me.dt750_182.N1_CasiParColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                MyBase.SetField(Me(Me.dt750_182.N1_CasiParColumn), value, Me.dt750_182.N1_CasiParColumn.ColumnName)
            End Set
        End Property

        Public Property N1_FabbPrec() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_182.N1_FabbPrecColumn), Me.dt750_182.N1_FabbPrecColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_182.N1_FabbPrecColumn), value, Me.dt750_182.N1_FabbPrecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same False and bolNegative pattern as N1_RendRiv, applied to N1_Impon.
        ''' </summary>
        Public Property N1_Impon() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_182.N1_ImponColumn), Me.dt750_182.N1_ImponColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dt750_182.N1_ImponColumn), value, Me.dt750_182.N1_ImponColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N1_Impon(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_182.N1_ImponColumn), Me.dt750_182.N1_ImponColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same False and bolNegative pattern as N1_RendRiv, applied to N1_ImmNoLoc.
        ''' </summary>
        Public Property N1_ImmNoLoc() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_182.N1_ImmNoLocColumn), Me.dt750_182.N1_ImmNoLocColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dt750_182.N1_ImmNoLocColumn), value, Me.dt750_182.N1_ImmNoLocColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N1_ImmNoLoc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_182.N1_ImmNoLocColumn), Me.dt750_182.N1_ImmNoLocColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N1_EseImuBar() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_182.N1_EseImuBarColumn), Me.dt750_182.N1_EseImuBarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_182.N1_EseImuBarColumn), value, Me.dt750_182.N1_EseImuBarColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Limited to 4 characters by the column's MaxLength. It is not part of the key, so
        ''' duplicates are allowed.
        ''' </summary>
        Public Property CodCom() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_182.CodComColumn), Me.dt750_182.CodComColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dt750_182.CodComColumn), value, Me.dt750_182.CodComColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The value comes from the column's auto-increment, and the column is outside the primary
        ''' key, so FindByKey cannot search by it.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_182.Sys_IdentityColumn), Me.dt750_182.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                MyBase.SetField(Me(Me.dt750_182.Sys_IdentityColumn), value, Me.dt750_182.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_ProcessId and Sys_UserNumber are the last two key values, so changing either on a
        ''' row already in the table is checked against the primary key like the other key columns.
        ''' </summary>
        Public Property Sys_ProcessId() As Integer
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_182.Sys_ProcessIdColumn), Me.dt750_182.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                MyBase.SetField(Me(Me.dt750_182.Sys_ProcessIdColumn), value, Me.dt750_182.Sys_ProcessIdColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_UserNumber() As Integer
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_182.Sys_UserNumberColumn), Me.dt750_182.Sys_UserNumberColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                MyBase.SetField(Me(Me.dt750_182.Sys_UserNumberColumn), value, Me.dt750_182.Sys_UserNumberColumn.ColumnName)
            End Set
        End Property

    End Class

#End Region

End Class
