Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_450Row
        Inherits DataRowBase

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public Overloads ReadOnly Property W8_IAccDaVersRid([bolNegative] As Boolean) As Decimal
        Get
            Return Me.GetFieldDec(Me(Me.dt750_450.W8_IAccDaVersRidColumn), dt750_450.W8_IAccDaVersRidColumn.ColumnName, [bolNegative])
        End Get
    End Property
    Public Overloads Property W8_IIAccDaVersRid() As Decimal
        Get
            ' Same value as the overload that takes bolNegative, called with False.
            Return Me.GetFieldDec(Me(Me.dt750_450.W8_IIAccDaVersRidColumn), dt750_450.W8_IIAccDaVersRidColumn.ColumnName, False)
        End Get
        Set
            Me.SetField(Me(Me.dt750_450.W8_IIAccDaVersRidColumn), value, dt750_450.W8_IIAccDaVersRidColumn.ColumnName)
        End Set
    End Property
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public Overloads ReadOnly Property W8_IIAccDaVersRid([bolNegative] As Boolean) As Decimal
        Get
            Return Me.GetFieldDec(Me(Me.dt750_450.W8_IIAccDaVersRidColumn), dt750_450.W8_IIAccDaVersRidColumn.ColumnName, [bolNegative])
        End Get
    End Property

    Public Property Sys_NumArc() As String
        Get
            Return Me.GetFieldString(Me(Me.dt750_450.Sys_NumArcColumn), dt750_450.Sys_NumArcColumn.ColumnName)
        End Get
        Set
            Me.SetField(Me(Me.dt750_450.Sys_NumArcColumn), value, dt750_450.Sys_NumArcColumn.ColumnName)
        End Set
    End Property

    Public Property Sys_Identity() As Integer
        Get
            Return Me.GetFieldInt(Me(Me.dt750_450.Sys_IdentityColumn), dt750_450.Sys_IdentityColumn.ColumnName)
        End Get
        Set
            Me.SetField(Me(Me.dt750_450.Sys_IdentityColumn), value, dt750_450.Sys_IdentityColumn.ColumnName)
        End Set
    End Property

        Public Property Sys_NumDic() As Int32
            Get
                Return Me.GetFieldInt(Me(Me.dt750_450.Sys_NumDicColumn), dt750_450.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_450.Sys_NumDicColumn), value, dt750_450.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class

End Class


<Serializable(), System.Diagnostics.DebuggerStepThrough()>
Public Class dsDB_TabRapOpFin
    Inherits DataSetBase

    Private dtDB_TabRapOpFin As _DB_TabRapOpFinDataTable
    Public Sub New()
        MyBase.New()

        InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization constructor. When the stream carries an XmlSchema, the typed table is
    ''' rebuilt from it. Otherwise the default columns are built by InitClass. The row data is read
    ''' afterwards, in either case.
    ''' </summary>
    Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If Not (strSchema Is Nothing) Then
            Dim ds As New DataSet()
            Dim schemaReader As New Xml.XmlTextReader(New System.IO.StringReader(strSchema))
            ' Stops the schema reader from fetching external resources that the schema text refers
            ' to.
            schemaReader.XmlResolver = Nothing
            ds.ReadXmlSchema(schemaReader)

            If ds.Tables("DB_TabRapOpFin") IsNot Nothing Then
                ' This constructor does not call InitClass. The columns arrive through the Merge
                ' below, so the column fields stay empty until InitVars runs.
                Tables.Add(New _DB_TabRapOpFinDataTable(ds.Tables("DB_TabRapOpFin")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add copies the schema's columns and constraints into this table.
            ' Passing False for preserveChanges lets incoming values overwrite current ones.
            MyBase.Merge(ds, False, system.Data.MissingSchemaAction.Add)
            ' Must follow the Merge, because InitVars looks the columns up by name and they exist
            ' only after it.
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        ' Runs last, so the rows are loaded into tables whose schema is already in place.
        MyBase.GetSerializationData(info, context)
    End Sub

    Friend Sub InitVars()
        ' Gives Nothing when the table is absent, and the guard then skips binding bridator columns.
        dtDB_TabRapOpFin = CType(MyBase.Tables("DB_TabRapOpFin"), _DB_TabRapOpFinDataTable)
        If Not (dtDB_TabRapOpFin Is Nothing) Then
            dtDB_TabRapOpFin.InitVars()
        End If
    End Sub

    Private Sub InitClass()
        MyBase.DataSetName = "dsDB_TabRapOpFin"
        MyBase.EnforceConstraints = True

        dtDB_TabRapOpFin = New _DB_TabRapOpFinDataTable()
        MyBase.Tables.Add(dtDB_TabRapOpFin)
    End Sub

    ''' <summary>
    ''' Returning False keeps Tables and Relations from being serialized as properties. The
    ''' constructor above rebuilds them from the schema instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Matches the exact runtime type only, so subclasses of objtype are not returned. Gives
    ''' Nothing when no table matches.
    ''' </summary>
    Public Function GetTabellaByType(objtype As System.Type) As DataTableBase
        For Each objTable As DataTable In MyBase.Tables
            If Equals(objTable.GetType(), objtype) Then
                Return CType(objTable, DataTableBase)
            End If
        Next

        Return Nothing
    End Function

    Public ReadOnly Property _DB_TabRapOpFin() As _DB_TabRapOpFinDataTable
        Get
            Return Me.dtDB_TabRapOpFin
        End Get
    End Property

    Public Overrides Function Clone() As DataSet
        ' The clone's column fields still have to be bound to bridator own tables, which InitVars does.
        Dim dsClone As dsDB_TabRapOpFin = CType(MyBase.Clone(), dsDB_TabRapOpFin)
        dsClone.InitVars()
        Return dsClone
    End Function

    <System.Diagnostics.DebuggerStepThrough()>
    Public Class _DB_TabRapOpFinDataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        Private dcFLAG As DataColumn
        Private dcCodice As DataColumn
        Private dcDescr As DataColumn
        Private dcManuale As DataColumn
        Private dcDataVar As DataColumn
        Private dcSys_Identity As DataColumn

        Friend Sub New()
            MyBase.New("DB_TabRapOpFin")

            InitClass()
            ' These settings are repeated in the other constructor, and both must stay identical.
            NomeDatabase = "BNSTUDIO"
            YearForDbUnico = "0000"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "BNSTUDIO"
            YearForDbUnico = "0000"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

        Friend Sub InitVars()
            Me.dcFLAG = Me.Columns("FLAG")
            Me.dcCodice = Me.Columns("Codice")
            Me.dcDescr = Me.Columns("Descr")
            Me.dcManuale = Me.Columns("Manuale")
            Me.dcDataVar = Me.Columns("DataVar")
            Me.dcSys_Identity = Me.Columns("Sys_Identity")
        End Sub

        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' Column lengths are enforced on assignment. A value longer than MaxLength throws, for
            ' example a 3-character Codice or a 9-character DataVar.
            Me.dcFLAG.MaxLength = 1
            Me.Columns.Add(Me.dcFLAG)
            Me.dcCodice = New DataColumn("Codice", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodice.MaxLength = 2
            Me.Columns.Add(Me.dcCodice)
            Me.dcDescr = New DataColumn("Descr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDescr.MaxLength = 60
            Me.Columns.Add(Me.dcDescr)
            Me.dcManuale = New DataColumn("Manuale", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcManuale.MaxLength = 1
            Me.Columns.Add(Me.dcManuale)
            Me.dcDataVar = New DataColumn("DataVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDataVar.MaxLength = 8
            Me.Columns.Add(Me.dcDataVar)
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            ' New rows get 1, 2, 3 and so on within this table instance. The column never accepts
            ' null.
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(Me.dcSys_Identity)
            ' The True argument makes Codice the primary key, so Codice cannot be null. It also
            ' gives FindByKey bridator key. A duplicate Codice throws while EnforceConstraints is True.
            Me.Constraints.Add(New System.Data.UniqueConstraint("UqcDB_TabRapOpFin", New DataColumn() {Me.dcCodice}, True))
        End Sub

        Public ReadOnly Property FLAGColumn() As DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property

        Public ReadOnly Property CodiceColumn() As DataColumn
            Get
                Return Me.dcCodice
            End Get
        End Property

        Public ReadOnly Property DescrColumn() As DataColumn
            Get
                Return Me.dcDescr
            End Get
        End Property

        Public ReadOnly Property ManualeColumn() As DataColumn
            Get
                Return Me.dcManuale
            End Get
        End Property

        Public ReadOnly Property DataVarColumn() As DataColumn
            Get
                Return Me.dcDataVar
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in the Rows collection, including rows marked as deleted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Position-based access. An index outside 0 to Count - 1 throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As _DB_TabRapOpFinRow
            Get
                Return CType(Me.Rows(index), _DB_TabRapOpFinRow)
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            Dim dtClone As _DB_TabRapOpFinDataTable = CType(MyBase.Clone(), _DB_TabRapOpFinDataTable)
            dtClone.InitVars()
            Return dtClone
        End Function


        ''' <summary>
        ''' The row is not in the table until it is passed to Add_DB_TabRapOpFinRow.
        ''' </summary>
        Public Function New_DB_TabRapOpFinRow() As _DB_TabRapOpFinRow
            Return CType(Me.NewRow(), _DB_TabRapOpFinRow)
        End Function

        Public Sub Remove_DB_TabRapOpFinRow(ByVal row As _DB_TabRapOpFinRow)
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_DB_TabRapOpFinRow(ByVal row As _DB_TabRapOpFinRow)
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Every row this table creates is a _DB_TabRapOpFinRow, which keeps the casts in Item and
        ''' New_DB_TabRapOpFinRow valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _DB_TabRapOpFinRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_DB_TabRapOpFinRow)
        End Function

        Public Function FindByKey(ByVal Codice As System.String) As _DB_TabRapOpFinRow
            ' Searches on the Codice primary key and gives Nothing when no row matches.
            Return CType(Me.Rows.Find(New Object() {Codice}), _DB_TabRapOpFinRow)
        End Function

    End Class

    <System.Diagnostics.DebuggerStepThrough()>
    Public Class _DB_TabRapOpFinRow
        Inherits DataRowBase

        Private dtDB_TabRapOpFin As _DB_TabRapOpFinDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The owning table is cached once here, and every property reads bridator columns through
            ' it.
            Me.dtDB_TabRapOpFin = CType(Me.Table, _DB_TabRapOpFinDataTable)
        End Sub

        Public Property FLAG() As System.String
            Get
                Return Me.GetFieldString(Me(Me.dtDB_TabRapOpFin.FLAGColumn), dtDB_TabRapOpFin.FLAGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtDB_TabRapOpFin.FLAGColumn), value, dtDB_TabRapOpFin.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property Codice() As System.String
            Get
                Return Me.GetFieldString(Me(Me.dtDB_TabRapOpFin.CodiceColumn), dtDB_TabRapOpFin.CodiceColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtDB_TabRapOpFin.CodiceColumn), value, dtDB_TabRapOpFin.CodiceColumn.ColumnName)
            End Set
        End Property

        Public Property Descr() As System.String
            Get
                Return Me.GetFieldString(Me(Me.dtDB_TabRapOpFin.DescrColumn), dtDB_TabRapOpFin.DescrColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtDB_TabRapOpFin.DescrColumn), value, dtDB_TabRapOpFin.DescrColumn.ColumnName)
            End Set
        End Property

        Public Property Manuale() As System.String
            Get
                Return Me.GetFieldString(Me(Me.dtDB_TabRapOpFin.ManualeColumn), dtDB_TabRapOpFin.ManualeColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtDB_TabRapOpFin.ManualeColumn), value, dtDB_TabRapOpFin.ManualeColumn.ColumnName)
            End Set
        End Property

        Public Property DataVar() As System.String
            Get
                Return Me.GetFieldString(Me(Me.dtDB_TabRapOpFin.DataVarColumn), dtDB_TabRapOpFin.DataVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtDB_TabRapOpFin.DataVarColumn), value, dtDB_TabRapOpFin.DataVarColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dtDB_TabRapOpFin.Sys_IdentityColumn), dtDB_TabRapOpFin.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtDB_TabRapOpFin.Sys_IdentityColumn), value, dtDB_TabRapOpFin.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
