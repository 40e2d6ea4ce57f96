' Defines a typed DataSet that holds one table, DB_TabFormaGiu, with a typed table class and a
' typed row class nested inside it. The DataSet creates or rebuilds the table, and then InitVars
' binds cached fields to it. That binding must run again whenever the table instance is replaced,
' as happens on deserialization and on Clone. The table class builds the column schema, with
' Chiave as the primary key, and sets the base-class database properties. It also makes sure that
' every row it creates is a _DB_TabFormaGiuRow. Each row property reads and writes its column
' through the DataRowBase field helpers.
Imports System
Imports System.Runtime.Serialization
Imports System.Diagnostics
Imports System.Data
Imports System.Xml
Imports System.IO


Imports Bridator.Framework.Base.Serv_DefBase


<System.Serializable(), System.Diagnostics.DebuggerStepThrough()> Public Class dsDB_TabFormaGiu
    Inherits DataSetBase

    ''' <summary>
    ''' Cached reference to the table in Tables, returned by _DB_TabFormaGiu. InitClass or InitVars
    ''' sets it, and it stays Nothing if no table named DB_TabFormaGiu exists.
    ''' </summary>
    Private dtDB_TabFormaGiu As _DB_TabFormaGiuDataTable

    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization constructor. When an "XmlSchema" entry is present, the schema comes from
    ''' that string rather than from InitClass, so the columns and constraints match what was
    ''' serialized.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New()
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)

        If Not (strSchema Is Nothing) Then
            Dim ds As DataSet = New DataSet()
            ds.ReadXmlSchema(New XmlTextReader(New StringReader(strSchema)))

            ' The typed table created from the schema table copies only its name. Its columns are
            ' added by the Merge below with MissingSchemaAction.Add.
            If Not (ds.Tables("DB_TabFormaGiu") Is Nothing) Then
                Me.Tables.Add(New _DB_TabFormaGiuDataTable(ds.Tables("DB_TabFormaGiu")))
            End If

            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge runs after the typed table is added, so the schema's columns land in that
            ' typed instance and not in a plain DataTable.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars must come after Merge, because the column fields can only be found once
            ' Merge has added the columns.
            Me.InitVars()
        Else
            Me.InitClass()
        End If

        ' Loads the serialized row data into the tables that were just built.
        Me.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Shadows the base InitVars and rebinds the table field and its column fields by name. If no
    ''' DB_TabFormaGiu table is present, the field stays Nothing and the column binding is skipped.
    ''' </summary>
    Friend Shadows Sub InitVars()
        Me.dtDB_TabFormaGiu = CType(Me.Tables("DB_TabFormaGiu"), _DB_TabFormaGiuDataTable)

        If Not (Me.dtDB_TabFormaGiu Is Nothing) Then
            Me.dtDB_TabFormaGiu.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Builds the default schema for a new instance. EnforceConstraints is True, so the unique key
    ''' on Chiave is checked on every row add or change.
    ''' </summary>
    Private Shadows Sub InitClass()
        Me.DataSetName = "dsDB_TabFormaGiu"
        Me.EnforceConstraints = True
        Me.dtDB_TabFormaGiu = New _DB_TabFormaGiuDataTable()
        Me.Tables.Add(Me.dtDB_TabFormaGiu)
    End Sub

    ''' <summary>
    ''' Returning False keeps Tables from being serialized as a property. The schema travels instead
    ''' as the "XmlSchema" string that the deserialization constructor reads.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns the first table whose runtime type is exactly objtype, or Nothing if none matches. A
    ''' subclass of objtype does not match, because the types are compared for equality.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        Dim objTable As DataTable
        For Each objTable In Me.Tables
            If (Equals(objTable.GetType, objtype)) Then
                Return objTable
            End If
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _DB_TabFormaGiu() As _DB_TabFormaGiuDataTable
        Get
            Return Me.dtDB_TabFormaGiu
        End Get
    End Property

    ''' <summary>
    ''' The base Clone produces a new instance whose table field is not bound to its table, so
    ''' InitVars rebinds it before the clone is returned.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim objDS As dsDB_TabFormaGiu = CType(MyBase.Clone, dsDB_TabFormaGiu)
        objDS.InitVars()
        Return objDS
    End Function

    <System.Diagnostics.DebuggerStepThrough()> Public Class _DB_TabFormaGiuDataTable
        Inherits DataTableBase
        Implements IEnumerable

        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiave As DataColumn
        Private dcDescr As DataColumn
        Private dcManuale As DataColumn
        Private dcDataVar As DataColumn
        Private dcSys_Identity As DataColumn

        ''' <summary>
        ''' Constructor for a new, empty table. InitClass builds the columns before the base-class
        ''' database properties are set.
        ''' </summary>
        Friend Sub New()
            MyBase.New("DB_TabFormaGiu")
            Me.InitClass()
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Used when the table is rebuilt from a schema. It takes only the name from the given
        ''' table, and its columns are added later by DataSet.Merge.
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
        ''' A column missing by name leaves bridator field Nothing, and the row properties using it then
        ''' fail.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiave = MyBase.Columns("Chiave")
            Me.dcDescr = MyBase.Columns("Descr")
            Me.dcManuale = MyBase.Columns("Manuale")
            Me.dcDataVar = MyBase.Columns("DataVar")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
        End Sub

        ''' <summary>
        ''' Defines every column as a string with a MaxLength, except Sys_Identity. A value longer
        ''' than the limit is rejected by the column; for example, a 61-character Descr fails.
        ''' </summary>
        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcChiave = New DataColumn("Chiave", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcChiave.MaxLength = 2
            MyBase.Columns.Add(Me.dcChiave)
            Me.dcDescr = New DataColumn("Descr", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDescr.MaxLength = 60
            MyBase.Columns.Add(Me.dcDescr)
            Me.dcManuale = New DataColumn("Manuale", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcManuale.MaxLength = 1
            MyBase.Columns.Add(Me.dcManuale)
            Me.dcDataVar = New DataColumn("DataVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDataVar.MaxLength = 8
            MyBase.Columns.Add(Me.dcDataVar)
            ' Sys_Identity is a non-null integer that counts up from 1 by 1. The first new row
            ' gets 1 and the second gets 2, unless a value is set explicitly.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Dim temp0(0) As DataColumn
            temp0(0) = Me.dcChiave
            ' The True argument makes Chiave (at most 2 characters) the table's primary key. This
            ' lets FindByKey use Rows.Find, and Rows.Add rejects a duplicate Chiave with a
            ' ConstraintException while constraints are enforced.
            Dim temp1 As UniqueConstraint = New UniqueConstraint("UqcDB_TabFormaGiu", temp0, True)
            MyBase.Constraints.Add(temp1)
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

        Public ReadOnly Property ChiaveColumn() As DataColumn
            Get
                Return Me.dcChiave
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
        ''' Counts every row in the Rows collection, including rows marked Deleted that have not yet
        ''' been accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at the given index. An index outside 0 to Count - 1 throws, as Rows does.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _DB_TabFormaGiuRow
            Get
                Return CType(MyBase.Rows(index), _DB_TabFormaGiuRow)
            End Get
        End Property

        ''' <summary>
        ''' The base Clone copies the schema only, and InitVars rebinds the column fields to the
        ''' columns of the copy.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim objDT As _DB_TabFormaGiuDataTable = CType(MyBase.Clone, _DB_TabFormaGiuDataTable)
            objDT.InitVars()
            Return objDT
        End Function

        ''' <summary>
        ''' The row is not in the table until Add_DB_TabFormaGiuRow is called, but it already has
        ''' bridator Sys_Identity value.
        ''' </summary>
        Public Function New_DB_TabFormaGiuRow() As _DB_TabFormaGiuRow
            Return CType(MyBase.NewRow, _DB_TabFormaGiuRow)
        End Function

        ''' <summary>
        ''' Rows.Remove drops the row from the collection outright and does not leave it marked
        ''' Deleted, so no pending delete stays in the table for that row.
        ''' </summary>
        Public Sub Remove_DB_TabFormaGiuRow(ByVal row As _DB_TabFormaGiuRow)
            MyBase.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding checks the row against the Chiave unique key and the column length limits. A row
        ''' that breaks them is not added.
        ''' </summary>
        Public Sub Add_DB_TabFormaGiuRow(ByVal row As _DB_TabFormaGiuRow)
            MyBase.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates the Rows collection, so each item is a _DB_TabFormaGiuRow typed as Object,
        ''' including rows marked Deleted.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Called by NewRow and by data loading. This override is what makes every row in this
        ''' table a _DB_TabFormaGiuRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _DB_TabFormaGiuRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_DB_TabFormaGiuRow)
        End Function

        ''' <summary>
        ''' Looks up a row by the primary key set on Chiave and returns Nothing when no row has that
        ''' key. For example, FindByKey("A1") returns the single row whose Chiave is "A1".
        ''' </summary>
        Public Function FindByKey(ByVal Chiave As String) As _DB_TabFormaGiuRow
            Return CType(MyBase.Rows.Find(New Object() {Chiave}), _DB_TabFormaGiuRow)
        End Function

    End Class

    ''' <summary>
    ''' Typed row. Each property passes the column's current value and its column name to the
    ''' DataRowBase helpers, which do the actual reading and writing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class _DB_TabFormaGiuRow
        Inherits DataRowBase

        Private dtDB_TabFormaGiu As _DB_TabFormaGiuDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table so that the properties can reach its column fields. If that
            ' table has not run InitVars, those fields are Nothing.
            Me.dtDB_TabFormaGiu = CType(Me.Table, _DB_TabFormaGiuDataTable)
        End Sub

#Region " Properties "

        ''' <summary>
        ''' The setter writes through SetField, so the 1-character MaxLength of FLAG still applies.
        ''' </summary>
        Public Property FLAG() As String
            Get
                FLAG = Me.GetFieldString(Me(Me.dtDB_TabFormaGiu.FLAGColumn), Me.dtDB_TabFormaGiu.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtDB_TabFormaGiu.FLAGColumn), Value, Me.dtDB_TabFormaGiu.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                DatVar = Me.GetFieldString(Me(Me.dtDB_TabFormaGiu.DatVarColumn), Me.dtDB_TabFormaGiu.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtDB_TabFormaGiu.DatVarColumn), Value, Me.dtDB_TabFormaGiu.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                OraVar = Me.GetFieldString(Me(Me.dtDB_TabFormaGiu.OraVarColumn), Me.dtDB_TabFormaGiu.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtDB_TabFormaGiu.OraVarColumn), Value, Me.dtDB_TabFormaGiu.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                FlagEdit = Me.GetFieldString(Me(Me.dtDB_TabFormaGiu.FlagEditColumn), Me.dtDB_TabFormaGiu.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtDB_TabFormaGiu.FlagEditColumn), Value, Me.dtDB_TabFormaGiu.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Chiave is the primary key, so setting it to a value that another row in the table
        ''' already uses fails while constraints are enforced.
        ''' </summary>
        Public Property Chiave() As String
            Get
                Chiave = Me.GetFieldString(Me(Me.dtDB_TabFormaGiu.ChiaveColumn), Me.dtDB_TabFormaGiu.ChiaveColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtDB_TabFormaGiu.ChiaveColumn), Value, Me.dtDB_TabFormaGiu.ChiaveColumn.ColumnName)
            End Set
        End Property

        Public Property Descr() As String
            Get
                Descr = Me.GetFieldString(Me(Me.dtDB_TabFormaGiu.DescrColumn), Me.dtDB_TabFormaGiu.DescrColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtDB_TabFormaGiu.DescrColumn), Value, Me.dtDB_TabFormaGiu.DescrColumn.ColumnName)
            End Set
        End Property

        Public Property Manuale() As String
            Get
                Manuale = Me.GetFieldString(Me(Me.dtDB_TabFormaGiu.ManualeColumn), Me.dtDB_TabFormaGiu.ManualeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtDB_TabFormaGiu.ManualeColumn), Value, Me.dtDB_TabFormaGiu.ManualeColumn.ColumnName)
            End Set
        End Property

        Public Property DataVar() As String
            Get
                DataVar = Me.GetFieldString(Me(Me.dtDB_TabFormaGiu.DataVarColumn), Me.dtDB_TabFormaGiu.DataVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtDB_TabFormaGiu.DataVarColumn), Value, Me.dtDB_TabFormaGiu.DataVarColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Reads through GetFieldInt, because this is the only integer column. Setting it overrides
        ''' the auto-increment value.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Sys_Identity = Me.GetFieldInt(Me(Me.dtDB_TabFormaGiu.Sys_IdentityColumn), Me.dtDB_TabFormaGiu.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                Me.SetField(Me(Me.dtDB_TabFormaGiu.Sys_IdentityColumn), Value, Me.dtDB_TabFormaGiu.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class

End Class
