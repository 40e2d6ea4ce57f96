' Defines a serializable typed DataSet that holds one table named 750_178. A nested table class
' builds eleven columns, and a nested row class reads and writes those columns through helpers it
' inherits. A new instance builds the table and its columns in code. A deserialized instance
' rebuilds them from the serialized XmlSchema entry and then binds the column fields with
' InitVars. Every row property reads the table's column fields, so any path that creates or
' replaces the table, such as deserialization or Clone, must finish with InitVars. Rows are keyed
' by four columns, which FindByKey searches in the same order.
Imports System.Runtime.Serialization
Imports System
Imports System.Data
Imports System.Xml
Imports Bridator.Framework.Base.Serv_DefBase
''' <summary>
''' Serializable, with the protected (SerializationInfo, StreamingContext) constructor below used
''' for deserialization; DebuggerStepThrough makes the debugger step over this code.
''' </summary>
<Serializable()> _
<System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_178
    Inherits DataSetBase

    ''' <summary>
    ''' Typed reference to the table, set by InitClass or InitVars and returned by the _750_178
    ''' property; it stays Nothing when a deserialized schema has no table of that name.
    ''' </summary>
    Private dt750_178 As _750_178DataTable
    Public Sub New()
        Me.InitClass()
    End Sub
    ''' <summary>
    ''' Deserialization constructor: schema first, then data, so the rows read by
    ''' GetSerializationData have columns and constraints to land in.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)

        ' When no XmlSchema entry is present, the else branch builds the default table and columns
        ' instead.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As DataSet = New DataSet()
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            ' Only a table named exactly 750_178 is wrapped in the typed class; Merge with
            ' MissingSchemaAction.Add brings in any other table in the schema as a plain
            ' DataTable.
            If (Not (ds.Tables("750_178")) Is Nothing) Then
                ' The table added here is empty; bridator columns come from the Merge below.
                Me.Tables.Add(New _750_178DataTable(ds.Tables("750_178")))
            End If
            ' DataSetName and EnforceConstraints are taken from the serialized schema, not from
            ' the defaults InitClass would set.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The schema read from the stream is merged in, so bridator columns and constraints are
            ' added to the empty table rather than rebuilt by InitClass.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Runs after the merge because the table and bridator columns exist only from this
            ' point.
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        ' Runs on both branches and fills the tables that now exist with the serialized row data.
        Me.GetSerializationData(info, context)

    End Sub

    ''' <summary>
    ''' Rebinds the typed table field and its column fields after the table has been supplied from
    ''' outside, such as by Merge or Clone.
    ''' </summary>
    Friend Sub InitVars()
        ' CType of a missing table gives Nothing, which the check below handles; a table with this
        ' name but another type makes the cast throw InvalidCastException.
        Me.dt750_178 = CType(Me.Tables("750_178"), _750_178DataTable)
        If (Not (Me.dt750_178) Is Nothing) Then
            Me.dt750_178.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Default build used by the public constructor: fixed dataset name, constraints enforced, and
    ''' one table whose constructor creates all its columns.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_178"
        Me.EnforceConstraints = True
        Me.dt750_178 = New _750_178DataTable()
        Me.Tables.Add(Me.dt750_178)

    End Sub
    ''' <summary>
    ''' Returning False tells designer and serialization code that the Tables collection need not be
    ''' persisted as a property.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same as above for the Relations collection; this DataSet defines no relations.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns the first table whose runtime type equals objtype exactly; a derived type does not
    ''' match. For example, GetType(_750_178DataTable) returns the table, an unrelated type returns
    ''' Nothing, and a matched type that does not derive from DataTableBase makes the cast throw.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase

        For Each dt As DataTable In Me.Tables
            If Object.Equals(dt.GetType, objtype) Then
                Return CType(dt, DataTableBase)
            End If
        Next
        Return Nothing
    End Function
    Public ReadOnly Property _750_178() As _750_178DataTable
        Get
            Return Me.dt750_178
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone copies the schema without the data; InitVars then points the clone's field at
    ''' the clone's own table, so its _750_178 property does not return a table from before cloning.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_178 = CType(MyBase.Clone, ds750_178)
        cln.InitVars()
        Return cln
    End Function


#Region "_750_178"
    ''' <summary>
    ''' Typed table: builds the columns, sets database settings inherited from DataTableBase, and
    ''' creates _750_178Row instances for every new row.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_178DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' One field per column, read by every _750_178Row property; they stay Nothing until
        ''' InitClass or InitVars sets them.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcDenominazione As DataColumn
        Private dcImporto As DataColumn
        Private dcProCodFis As DataColumn
        Private dcProStato As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_ProcessId As DataColumn
        Private dcSys_UserNumber As DataColumn
        ''' <summary>
        ''' Used by the DataSet's InitClass: builds every column and the key constraint, then sets
        ''' the inherited database settings.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_178")
            Me.InitClass()
            ' Database name, year, empty schema, update order 0 and program namespace; both
            ' constructors set the same values.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Takes only the name from the given table, so it starts with no columns and its column
        ''' fields stay Nothing until InitVars runs.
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
        ''' Binds the column fields by name; a column absent from the table leaves bridator field
        ''' Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcDenominazione = MyBase.Columns("Denominazione")
            Me.dcImporto = MyBase.Columns("Importo")
            Me.dcProCodFis = MyBase.Columns("ProCodFis")
            Me.dcProStato = MyBase.Columns("ProStato")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_ProcessId = MyBase.Columns("Sys_ProcessId")
            Me.dcSys_UserNumber = MyBase.Columns("Sys_UserNumber")
        End Sub

        Private Sub InitClass()
            ' Columns are added in this order, which fixes their ordinals; string columns get
            ' MaxLength, and a longer value makes DataTable throw ArgumentException, for example a
            ' two-character FLAG.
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
            Me.dcDenominazione = New DataColumn("Denominazione", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDenominazione.MaxLength = 40
            ' Marks Denominazione with a PK extended property; the key itself is made by the
            ' UniqueConstraint at the end of this method.
            Me.dcDenominazione.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcDenominazione)
            ' Decimal and integer columns have no MaxLength and accept DBNull, except
            ' Sys_Identity.
            Me.dcImporto = New DataColumn("Importo", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImporto)
            Me.dcProCodFis = New DataColumn("ProCodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProCodFis.MaxLength = 11
            MyBase.Columns.Add(Me.dcProCodFis)
            Me.dcProStato = New DataColumn("ProStato", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcProStato)
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_Identity cannot be null and is filled automatically: rows added to an empty
            ' table get 1, 2, 3, and so on.
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_ProcessId = New DataColumn("Sys_ProcessId", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSys_ProcessId)
            Me.dcSys_UserNumber = New DataColumn("Sys_UserNumber", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcSys_UserNumber)
            ' The constraint has isPrimaryKey True, so these four columns become the table's
            ' PrimaryKey in this order, and their nulls are rejected on Add. A second row equal on
            ' all four, for example ("A", 1, 0, 0), throws ConstraintException while
            ' EnforceConstraints is True.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_178", New DataColumn() {Me.dcDenominazione, Me.dcSys_Identity, Me.dcSys_ProcessId, Me.dcSys_UserNumber}, True))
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

        Public ReadOnly Property DenominazioneColumn() As DataColumn
            Get
                Return Me.dcDenominazione
            End Get
        End Property

        Public ReadOnly Property ImportoColumn() As DataColumn
            Get
                Return Me.dcImporto
            End Get
        End Property

        Public ReadOnly Property ProCodFisColumn() As DataColumn
            Get
                Return Me.dcProCodFis
            End Get
        End Property

        Public ReadOnly Property ProStatoColumn() As DataColumn
            Get
                Return Me.dcProStato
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
        ''' Counts every row in the collection, including rows marked Deleted that have not yet been
        ''' accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at the given position; an index outside 0 to Count - 1 throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_178Row
            Get
                Return CType(Me.Rows(index), _750_178Row)
            End Get
        End Property

        ''' <summary>
        ''' As in the DataSet Clone: the copied table gets its own column fields rebound, or its
        ''' rows' properties would find none.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_178DataTable = CType(MyBase.Clone, _750_178DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the result is a typed row; it stays detached
        ''' until Add_750_178Row.
        ''' </summary>
        Public Function New_750_178Row() As _750_178Row
            Return CType(Me.NewRow, _750_178Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out at once rather than marking it Deleted, so it leaves no
        ''' deleted state for a later update.
        ''' </summary>
        Public Sub Remove_750_178Row(ByVal row As _750_178Row)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Throws on a duplicate key or a null key column; Sys_Identity gets bridator next value if
        ''' it was not set.
        ''' </summary>
        Public Sub Add_750_178Row(ByVal row As _750_178Row)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates the Rows collection; each item is a _750_178Row typed as Object, so callers
        ''' cast it.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Called by DataTable whenever it creates a row, which makes every row of this table a
        ''' _750_178Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As DataRow
            Return New _750_178Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_178Row)
        End Function

        ''' <summary>
        ''' Arguments must follow the key order of the constraint. For example, FindByKey("A", 1, 0,
        ''' 0) returns the row holding those four values, or Nothing if there is none.
        ''' </summary>
        Public Function FindByKey(ByVal Denominazione As String, ByVal Sys_Identity As Int32, ByVal Sys_ProcessId As Int32, ByVal Sys_UserNumber As Int32) As _750_178Row
            Return CType(Me.Rows.Find(New Object() {Denominazione, Sys_Identity, Sys_ProcessId, Sys_UserNumber}), _750_178Row)
        End Function
    End Class
    ''' <summary>
    ''' Typed row: each property reads or writes one column through the table's column fields and
    ''' the helpers inherited from DataRowBase.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_178Row
        Inherits DataRowBase

        Private dt750_178 As _750_178DataTable
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The row keeps bridator table for the column lookups in every property; the builder
            ' always comes from a _750_178DataTable.
            Me.dt750_178 = CType(Me.Table, _750_178DataTable)
        End Sub

        ''' <summary>
        ''' Getter pattern used by every property: take the raw value, which may be DBNull, and
        ''' convert it with the inherited GetField helper for that column's type.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Dim dci As DataColumn = Me.dt750_178.FLAGColumn
                Dim value As Object = Me.Item(dci)
                Return Me.GetFieldString(value, Me.dt750_178.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                ' Setter pattern used by every property: the current value and the new one go to
                ' SetField, and the row then stores whatever valueold holds after SetField
                ' returns.
                Dim dci As DataColumn = Me.dt750_178.FLAGColumn
                Dim valueold As Object = Me.Item(dci)
                Me.SetField(valueold, value, Me.dt750_178.FLAGColumn.ColumnName)
                Me.Item(dci) = valueold
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Dim dci As DataColumn = Me.dt750_178.DatVarColumn
                Dim value As Object = Me.Item(dci)
                Return Me.GetFieldString(value, Me.dt750_178.DatVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Dim dci As DataColumn = Me.dt750_178.DatVarColumn
                Dim valueold As Object = Me.Item(dci)
                Me.SetField(valueold, value, Me.dt750_178.DatVarColumn.ColumnName)
                Me.Item(dci) = valueold
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Dim dci As DataColumn = Me.dt750_178.OraVarColumn
                Dim value As Object = Me.Item(dci)
                Return Me.GetFieldString(value, Me.dt750_178.OraVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Dim dci As DataColumn = Me.dt750_178.OraVarColumn
                Dim valueold As Object = Me.Item(dci)
                Me.SetField(valueold, value, Me.dt750_178.OraVarColumn.ColumnName)
                Me.Item(dci) = valueold
            End Set
        End Property
        Public Property FlagEdit() As String
            Get
                Dim dci As DataColumn = Me.dt750_178.FlagEditColumn
                Dim value As Object = Me.Item(dci)
                Return Me.GetFieldString(value, Me.dt750_178.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Dim dci As DataColumn = Me.dt750_178.FlagEditColumn
                Dim valueold As Object = Me.Item(dci)
                Me.SetField(valueold, value, Me.dt750_178.FlagEditColumn.ColumnName)
                Me.Item(dci) = valueold
            End Set
        End Property

        Public Property Denominazione() As String
            Get
                Dim dci As DataColumn = Me.dt750_178.DenominazioneColumn
                Dim value As Object = Me.Item(dci)
                Return Me.GetFieldString(value, Me.dt750_178.DenominazioneColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Dim dci As DataColumn = Me.dt750_178.DenominazioneColumn
                Dim valueold As Object = Me.Item(dci)
                Me.SetField(valueold, value, Me.dt750_178.DenominazioneColumn.ColumnName)
                Me.Item(dci) = valueold
            End Set
        End Property

        ''' <summary>
        ''' Getter passes False for bolNegative; the overload below lets the caller choose that flag
        ''' for GetFieldDec.
        ''' </summary>
        Public Property Importo() As Decimal
            Get
                Dim dci As DataColumn = Me.dt750_178.ImportoColumn
                Dim value As Object = Me.Item(dci)
                Return Me.GetFieldDec(value, Me.dt750_178.ImportoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Dim dci As DataColumn = Me.dt750_178.ImportoColumn
                Dim valueold As Object = Me.Item(dci)
                Me.SetField(valueold, value, Me.dt750_178.ImportoColumn.ColumnName)
                Me.Item(dci) = valueold
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload of Importo that forwards bolNegative to GetFieldDec unchanged.
        ''' </summary>
        Public ReadOnly Property Importo(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim dci As DataColumn = Me.dt750_178.ImportoColumn
                Dim value As Object = Me.Item(dci)
                Return Me.GetFieldDec(value, Me.dt750_178.ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ProCodFis() As String
            Get
                Dim dci As DataColumn = Me.dt750_178.ProCodFisColumn
                Dim value As Object = Me.Item(dci)
                Return Me.GetFieldString(value, Me.dt750_178.ProCodFisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Dim dci As DataColumn = Me.dt750_178.ProCodFisColumn
                Dim valueold As Object = Me.Item(dci)
                Me.SetField(valueold, value, Me.dt750_178.ProCodFisColumn.ColumnName)
                Me.Item(dci) = valueold
            End Set
        End Property

        ''' <summary>
        ''' ProStato is Int16, so values outside -32768 to 32767 cannot be assigned.
        ''' </summary>
        Public Property ProStato() As System.Int16
            Get
                Dim dci As DataColumn = Me.dt750_178.ProStatoColumn
                Dim value As Object = Me.Item(dci)
                Return Me.GetFieldShort(value, Me.dt750_178.ProStatoColumn.ColumnName)
            End Get
            Set(ByVal value As System.Int16)
                Dim dci As DataColumn = Me.dt750_178.ProStatoColumn
                Dim valueold As Object = Me.Item(dci)
                Me.SetField(valueold, value, Me.dt750_178.ProStatoColumn.ColumnName)
                Me.Item(dci) = valueold
            End Set
        End Property

        ''' <summary>
        ''' Setting Sys_Identity replaces the auto-increment value, and a value already used by a
        ''' row with the same other key columns breaks the primary key.
        ''' </summary>
        Public Property Sys_Identity() As System.Int32
            Get
                Dim dci As DataColumn = Me.dt750_178.Sys_IdentityColumn
                Dim value As Object = Me.Item(dci)
                Return Me.GetFieldInt(value, Me.dt750_178.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As System.Int32)
                Dim dci As DataColumn = Me.dt750_178.Sys_IdentityColumn
                Dim valueold As Object = Me.Item(dci)
                Me.SetField(valueold, value, Me.dt750_178.Sys_IdentityColumn.ColumnName)
                Me.Item(dci) = valueold
            End Set
        End Property

        ''' <summary>
        ''' Sys_ProcessId and Sys_UserNumber are key columns, so changing them changes what
        ''' FindByKey must be given to find this row.
        ''' </summary>
        Public Property Sys_ProcessId() As System.Int32
            Get
                Dim dci As DataColumn = Me.dt750_178.Sys_ProcessIdColumn
                Dim value As Object = Me.Item(dci)
                Return Me.GetFieldInt(value, Me.dt750_178.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set(ByVal value As System.Int32)
                Dim dci As DataColumn = Me.dt750_178.Sys_ProcessIdColumn
                Dim valueold As Object = Me.Item(dci)
                Me.SetField(valueold, value, Me.dt750_178.Sys_ProcessIdColumn.ColumnName)
                Me.Item(dci) = valueold
            End Set
        End Property

        ''' <summary>
        ''' Stored as Int32 and read back with GetFieldInt, as for the other two integer key
        ''' columns.
        ''' </summary>
        Public Property Sys_UserNumber() As System.Int32
            Get
                Dim dci As DataColumn = Me.dt750_178.Sys_UserNumberColumn
                Dim value As Object = Me.Item(dci)
                Return Me.GetFieldInt(value, Me.dt750_178.Sys_UserNumberColumn.ColumnName)
            End Get
            Set(ByVal value As System.Int32)
                Dim dci As DataColumn = Me.dt750_178.Sys_UserNumberColumn
                Dim valueold As Object = Me.Item(dci)
                Me.SetField(valueold, value, Me.dt750_178.Sys_UserNumberColumn.ColumnName)
                Me.Item(dci) = valueold
            End Set
        End Property

    End Class
#End Region

End Class
