' A typed DataSet holding a single table named 750_452, whose rows are reached through typed
' properties instead of raw column lookups. The outer class owns the table and builds it on
' construction, deserialization and cloning. The nested table class defines twelve columns, their
' lengths and a five-column primary key. The nested row class reads and writes fields through
' base-class helpers keyed by column. After the deserialization merge and after each Clone,
' InitVars runs so that the cached column fields point at the table's current columns, because the
' typed properties read only those fields.
Option Strict On
Option Explicit On

Imports System
Imports System.Xml
Imports System.Data
Imports System.Runtime.Serialization
Imports System.ComponentModel
Imports System.Collections
Imports System.Diagnostics
Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' Serializable so that binary serialization can carry it; the protected constructor below rebuilds
''' it from the stored schema, and DebuggerStepThrough makes the debugger step over its code.
''' </summary>
<Serializable(), _
 DebuggerStepThrough()> _
Public Class ds750_452
    Inherits DataSetBase

    ''' <summary>
    ''' Cached reference to the typed table, set by InitClass or InitVars and returned by the
    ''' _750_452 property; it stays Nothing if no table with that name exists after deserialization.
    ''' </summary>
    Private dt750_452 As _750_452DataTable

    ''' <summary>
    ''' Builds an empty dataset whose table, columns and unique constraint are already in place.
    ''' </summary>
    Public Sub New()
        InitClass()
    End Sub
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        'Called during deserialization to set up the new object.
        Dim dataSet As DataSet
        Dim strSchema As String

        ' Reads the schema stored with the data; when the stream carries none, the Else branch
        ' falls back to the built-in structure from InitClass.
        strSchema = CType(info.GetValue("XmlSchema", GetType(System.String)), String)

        If Not (strSchema Is Nothing) Then
            dataSet = New DataSet()
            ' Loads only the schema into a scratch DataSet, which then supplies this dataset's
            ' name and settings and serves as the source of the merge.
            Call dataSet.ReadXmlSchema(New XmlTextReader(New IO.StringReader(strSchema)))

            If Not (dataSet.Tables("750_452") Is Nothing) Then
                ' This typed table is created with only bridator name and no columns. The Merge below
                ' adds the columns from the schema, so InitVars has to run after the Merge and not
                ' before.
                Me.Tables.Add(New _750_452DataTable(dataSet.Tables("750_452")))
            End If

            ' The name and constraint enforcement come from the stored schema, not from the
            ' InitClass defaults, so a dataset serialized with constraints switched off comes back
            ' the same way.
            Me.DataSetName = dataSet.DataSetName
            Me.EnforceConstraints = dataSet.EnforceConstraints
            ' preserveChanges False lets incoming values win, and MissingSchemaAction.Add creates
            ' here any table or column present only in the schema, which is how the typed table
            ' gets its columns.
            Me.Merge(dataSet, False, MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        ' Loads the row data only after the tables and columns exist to receive it.
        Me.GetSerializationData(info, context)
    End Sub
    ''' <summary>
    ''' Looks up the table by name in the current Tables collection and refreshes its column fields.
    ''' A missing table leaves the field Nothing and skips the refresh, while a table with that name
    ''' that is not the typed class makes the cast throw.
    ''' </summary>
    Friend Sub InitVars()
        Me.dt750_452 = CType(MyBase.Tables("750_452"), _750_452DataTable)
        If Not (Me.dt750_452 Is Nothing) Then
            Me.dt750_452.InitVars()
        End If
    End Sub
    ''' <summary>
    ''' Runs only for a dataset built from scratch; unlike InitVars, it creates new column objects
    ''' instead of looking up existing ones.
    ''' </summary>
    Private Sub InitClass()
        MyBase.DataSetName = "ds750_452"
        MyBase.EnforceConstraints = True
        Me.dt750_452 = New _750_452DataTable()
        MyBase.Tables.Add(Me.dt750_452)
    End Sub
    ''' <summary>
    ''' Both overrides return False, so the designer and any serializer that honors ShouldSerialize
    ''' skip the Tables and Relations properties; the structure is rebuilt by InitClass or from the
    ''' stored schema instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Returns the first table whose runtime type equals objtype exactly, so a base or derived type
    ''' does not match. Here GetType(_750_452DataTable) returns the typed table, and any other type
    ''' returns Nothing.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim _table As DataTable
        For Each _table In MyBase.Tables
            If Object.Equals(_table.GetType, objtype) Then
                Return CType(_table, DataTableBase)
            End If
        Next
        Return Nothing
    End Function
    Public ReadOnly Property _750_452() As _750_452DataTable
        Get
            Return Me.dt750_452
        End Get
    End Property
    ''' <summary>
    ''' After the base copy, InitVars points the clone's cached table and column fields at the
    ''' tables the clone itself holds, not at this instance's.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_452 = CType(MyBase.Clone, ds750_452)
        cln.InitVars()
        Return cln
    End Function

    <DebuggerStepThrough()> _
    Public Class _750_452DataTable
        Inherits DataTableBase
        Implements IEnumerable

        ''' <summary>
        ''' Cached column objects that every typed row property reads through, so they must match
        ''' the columns currently in Columns.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcChiaveMov As DataColumn
        Private dcNumRifTransf As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Used by the dataset's InitClass; it builds all columns first and then sets the table
        ''' parameters kept by the base class.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_452")
            Me.InitClass()
            'Custom Table Param
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
            'Custom Table Param
        End Sub
        ''' <summary>
        ''' Used during deserialization; it takes only the schema table's name and does not call
        ''' InitClass, so the table has no columns until the merge adds them.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            'Custom Table Param
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
            'Custom Table Param
        End Sub
        ''' <summary>
        ''' Each column is looked up by name. A column missing from the schema leaves bridator field
        ''' Nothing, and the matching row property then fails.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcChiaveMov = MyBase.Columns("ChiaveMov")
            Me.dcNumRifTransf = MyBase.Columns("NumRifTransf")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")

        End Sub
        Private Sub InitClass()
            ' MaxLength caps string values by character count: DatVar takes at most 6 characters,
            ' so assigning a 7-character string raises an error from the DataColumn instead of
            ' being cut short.
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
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
            Me.dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            ' The PK extended property tags four key columns for any code that reads column
            ' metadata; Sys_NumArc belongs to the unique key below but carries no such tag.
            Me.dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadreDic)
            Me.dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreCustom.MaxLength = 3
            Me.dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadreCustom)
            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            Me.dcChiaveMov = New DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveMov.MaxLength = 4
            Me.dcChiaveMov.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiaveMov)
            Me.dcNumRifTransf = New DataColumn("NumRifTransf", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcNumRifTransf.MaxLength = 17
            MyBase.Columns.Add(Me.dcNumRifTransf)
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            ' Sys_Identity is generated by the table: with seed 1 and step 1, the first new row
            ' gets 1, the next gets 2, and so on, so callers need not set it.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            ' Sys_NumDic has no default and rejects null, so every row must have it assigned
            ' before it can be added to the table.
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)
            ' The final True makes this constraint the table's primary key over five columns. It
            ' enforces unique key combinations, makes those columns reject null, and is the index
            ' that Rows.Find in FindByKey searches.
            MyBase.Constraints.Add(New UniqueConstraint("Uqc750_452", New DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcChiaveMov, Me.dcSys_NumArc}, True))

        End Sub
        ''' <summary>
        ''' These accessors return the cached fields, so each returns Nothing when InitVars found no
        ''' column by that name.
        ''' </summary>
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
        Public ReadOnly Property ChiavePadreDicColumn() As DataColumn
            Get
                Return Me.dcChiavePadreDic
            End Get
        End Property
        Public ReadOnly Property ChiavePadreCustomColumn() As DataColumn
            Get
                Return Me.dcChiavePadreCustom
            End Get
        End Property
        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        Public ReadOnly Property ChiaveMovColumn() As DataColumn
            Get
                Return Me.dcChiaveMov
            End Get
        End Property
        Public ReadOnly Property NumRifTransfColumn() As DataColumn
            Get
                Return Me.dcNumRifTransf
            End Get
        End Property
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' Thin typed views over Rows; Item casts the row and raises an error for an index outside
        ''' 0 to Count minus 1.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_452Row
            Get
                Return CType(MyBase.Rows(index), _750_452Row)
            End Get
        End Property

        ''' <summary>
        ''' As with the dataset's Clone, the copy's column fields must be looked up again in the
        ''' copy's own Columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_452DataTable = CType(MyBase.Clone, _750_452DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Creates a detached row holding defaults and the next Sys_Identity value; it joins the
        ''' table only when passed to Add_750_452Row. The cast works because NewRowFromBuilder
        ''' builds the typed row.
        ''' </summary>
        Public Function New_750_452Row() As _750_452Row
            Return CType(MyBase.NewRow, _750_452Row)
        End Function

        ''' <summary>
        ''' Rows.Remove detaches the row outright instead of marking it deleted, so no pending
        ''' delete stays in the table.
        ''' </summary>
        Public Sub Remove_750_452Row(ByVal row As _750_452Row)
            MyBase.Rows.Remove(row)
        End Sub

        Public Sub Add_750_452Row(ByVal row As _750_452Row)
            MyBase.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Together with GetRowType, this makes NewRow and row loading produce _750_452Row objects;
        ''' the casts in Item, New_750_452Row and FindByKey depend on it.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_452Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_452Row)
        End Function


        ''' <summary>
        ''' Key values must follow the constraint's column order, ChiavePadreDic through Sys_NumArc.
        ''' The method returns Nothing when no row has all five values.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal ChiaveMov As String, ByVal Sys_NumArc As String) As _750_452Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_452Row)
        End Function

    End Class

    <DebuggerStepThrough()> _
    Public Class _750_452Row
        Inherits DataRowBase

        ''' <summary>
        ''' The owning typed table, whose cached columns every property below uses to index the row.
        ''' </summary>
        Private dt750_452 As _750_452DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)

            ' The owning table is cached once at construction, and every typed property reads bridator
            ' column through it.
            Me.dt750_452 = CType(MyBase.Table, _750_452DataTable)

        End Sub

        ''' <summary>
        ''' Each property passes the raw field value and the column name to the base-class helpers,
        ''' which handle the conversion for the column's type.
        ''' </summary>
        Public Property FLAG() As String
            Get
                FLAG = MyBase.GetFieldString(Me(Me.dt750_452.FLAGColumn), Me.dt750_452.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(Me(Me.dt750_452.FLAGColumn), value, Me.dt750_452.FLAGColumn.ColumnName)
            End Set
        End Property
        Public Property DatVar() As String
            Get
                DatVar = MyBase.GetFieldString(Me(Me.dt750_452.DatVarColumn), Me.dt750_452.DatVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(Me(Me.dt750_452.DatVarColumn), value, Me.dt750_452.DatVarColumn.ColumnName)
            End Set
        End Property
        Public Property OraVar() As String
            Get
                OraVar = MyBase.GetFieldString(Me(Me.dt750_452.OraVarColumn), Me.dt750_452.OraVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(Me(Me.dt750_452.OraVarColumn), value, Me.dt750_452.OraVarColumn.ColumnName)
            End Set
        End Property
        Public Property FlagEdit() As String
            Get
                FlagEdit = MyBase.GetFieldString(Me(Me.dt750_452.FlagEditColumn), Me.dt750_452.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(Me(Me.dt750_452.FlagEditColumn), value, Me.dt750_452.FlagEditColumn.ColumnName)
            End Set
        End Property
        Public Property ChiavePadreDic() As String
            Get
                ChiavePadreDic = MyBase.GetFieldString(Me(Me.dt750_452.ChiavePadreDicColumn), Me.dt750_452.ChiavePadreDicColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(Me(Me.dt750_452.ChiavePadreDicColumn), value, Me.dt750_452.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property
        Public Property ChiavePadreCustom() As String
            Get
                ChiavePadreCustom = MyBase.GetFieldString(Me(Me.dt750_452.ChiavePadreCustomColumn), Me.dt750_452.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(Me(Me.dt750_452.ChiavePadreCustomColumn), value, Me.dt750_452.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property
        Public Property ChiaveCustom() As String
            Get
                ChiaveCustom = MyBase.GetFieldString(Me(Me.dt750_452.ChiaveCustomColumn), Me.dt750_452.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(Me(Me.dt750_452.ChiaveCustomColumn), value, Me.dt750_452.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        Public Property ChiaveMov() As String
            Get
                ChiaveMov = MyBase.GetFieldString(Me(Me.dt750_452.ChiaveMovColumn), Me.dt750_452.ChiaveMovColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(Me(Me.dt750_452.ChiaveMovColumn), value, Me.dt750_452.ChiaveMovColumn.ColumnName)
            End Set
        End Property
        Public Property NumRifTransf() As String
            Get
                NumRifTransf = MyBase.GetFieldString(Me(Me.dt750_452.NumRifTransfColumn), Me.dt750_452.NumRifTransfColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(Me(Me.dt750_452.NumRifTransfColumn), value, Me.dt750_452.NumRifTransfColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_NumArc() As String
            Get
                Sys_NumArc = MyBase.GetFieldString(Me(Me.dt750_452.Sys_NumArcColumn), Me.dt750_452.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Call MyBase.SetField(Me(Me.dt750_452.Sys_NumArcColumn), value, Me.dt750_452.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Integer columns go through GetFieldInt instead of GetFieldString; assigning Sys_Identity
        ''' replaces the number the table generated.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Sys_Identity = MyBase.GetFieldInt(Me(Me.dt750_452.Sys_IdentityColumn), Me.dt750_452.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Call MyBase.SetField(Me(Me.dt750_452.Sys_IdentityColumn), value, Me.dt750_452.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_NumDic() As Integer
            Get
                Sys_NumDic = MyBase.GetFieldInt(Me(Me.dt750_452.Sys_NumDicColumn), Me.dt750_452.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Call MyBase.SetField(Me(Me.dt750_452.Sys_NumDicColumn), value, Me.dt750_452.Sys_NumDicColumn.ColumnName)
            End Set
        End Property


    End Class
End Class
