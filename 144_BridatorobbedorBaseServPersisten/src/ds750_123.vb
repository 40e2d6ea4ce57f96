'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_123
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    ''' <summary>
    ''' Cached reference to the single typed table. It is filled by InitClass or InitVars, and stays
    ''' Nothing when a deserialized schema has no table named 750_123.
    ''' </summary>
    Private dt750_123 As _750_123DataTable

    ''' <summary>
    ''' A fresh instance builds its table and columns from code in InitClass, so no schema has to be
    ''' supplied.
    ''' </summary>
    Public Sub New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Rebuilds the set from serialized data. The schema comes first, then the typed fields are
    ''' bound, and only then are rows read, so each step finds what the previous one created.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' If the entry holds no schema string, the Else branch builds the default structure
        ' instead.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As DataSet = New DataSet()
            ds.ReadXmlSchema(New Xml.XmlTextReader(New IO.StringReader(strSchema)))
            ' The typed table has to be added before the Merge. Merge matches tables by name, so
            ' it then fills this typed instance. Without this step Merge would add a plain
            ' DataTable, and the cast in InitVars would fail.
            If (Not (ds.Tables("750_123")) Is Nothing) Then
                ' This table is created empty apart from bridator name. Bridator columns arrive with the
                ' Merge below, so the cached column fields stay Nothing until InitVars runs after
                ' it.
                Me.Tables.Add(New _750_123DataTable(ds.Tables("750_123")))
            End If
            ' The name and EnforceConstraints are copied from the schema rather than taken from
            ' the defaults set in InitClass.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' ds holds only schema, so this brings in columns and constraints but no rows.
            ' MissingSchemaAction.Add lets the columns be created inside the empty typed table.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' This must follow the Merge, because the columns it looks up by name only exist
            ' afterwards.
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        ' Row data is read last, into the structure built above.
        Me.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Re-binds the cached table and its column fields after the tables were filled by means other
    ''' than InitClass, such as deserialization or Clone. A missing table leaves the field Nothing,
    ''' and the table-level step is skipped.
    ''' </summary>
    Friend Sub InitVars()
        dt750_123 = CType(Me.Tables("750_123"), _750_123DataTable)
        If (Not (dt750_123) Is Nothing) Then
            dt750_123.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' EnforceConstraints set to True makes the five-column unique key on the table active as soon
    ''' as rows are added.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_123"
        Me.EnforceConstraints = True
        dt750_123 = New _750_123DataTable()
        Me.Tables.Add(dt750_123)
    End Sub

    ''' <summary>
    ''' Returning False keeps the Tables collection out of property-based persistence. The
    ''' serialization constructor rebuilds the tables from the schema instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns the first table whose runtime type equals objtype exactly. A subclass does not
    ''' match. Example: GetTabellaByType(GetType(_750_123DataTable)) returns the one table added in
    ''' InitClass. Any other type returns Nothing.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Dim obj As Data.DataTable

        For Each obj In Tables
            ' Type objects are compared with Equals, so the match is on identity of the type and
            ' not on assignability.
            If System.Object.Equals(obj.GetType, objtype) Then
                Return CType(obj, Bridator.Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the cached field, not a lookup by name. It is only current after InitClass or
    ''' InitVars has run.
    ''' </summary>
    Public ReadOnly Property _750_123() As _750_123DataTable
        Get
            Return Me.dt750_123
        End Get
    End Property

    ''' <summary>
    ''' After MyBase.Clone the copy's cached field must be re-pointed at the table the copy itself
    ''' holds, which is what InitVars does.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_123 = CType(MyBase.Clone, ds750_123)
        cln.InitVars()
        Return cln
    End Function

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_123DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each column field below is assigned in InitClass, or found by name in InitVars. A column
        ''' name absent from the table leaves its field Nothing, and the matching row property then
        ''' fails.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcN17c24 As DataColumn
        Private dcN17c24A As DataColumn
        Private dcProvenienza As DataColumn
        Private dcProCodFis As DataColumn
        Private dcProStato As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Builds the columns and key in code. The base-class settings below are duplicated in the
        ''' other constructor, so the two must be changed together.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_123")
            Me.InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub 'New

        ''' <summary>
        ''' Only the name of the passed table is used. No columns are created here; they come from
        ''' the caller's Merge, followed by InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub 'New

        ''' <summary>
        ''' DataColumnCollection returns Nothing for an unknown name, so this binds whatever columns
        ''' exist without throwing.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcN17c24 = MyBase.Columns("N17c24")
            Me.dcN17c24A = MyBase.Columns("N17c24A")
            Me.dcProvenienza = MyBase.Columns("Provenienza")
            Me.dcProCodFis = MyBase.Columns("ProCodFis")
            Me.dcProStato = MyBase.Columns("ProStato")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub 'InitVars

        ''' <summary>
        ''' Creates all fifteen columns in a fixed order. String columns get a MaxLength, so
        ''' assigning a longer string raises an error. For example, a 12-character value in
        ''' ProCodFis is rejected because its limit is 11.
        ''' </summary>
        Private Sub InitClass()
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
            ' The PK extended property is set on three columns only, while the unique constraint
            ' below spans five.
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
            Me.dcN17c24 = New DataColumn("N17c24", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c24)
            Me.dcN17c24A = New DataColumn("N17c24A", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcN17c24A)
            Me.dcProvenienza = New DataColumn("Provenienza", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcProvenienza)
            Me.dcProCodFis = New DataColumn("ProCodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcProCodFis.MaxLength = 11
            MyBase.Columns.Add(Me.dcProCodFis)
            Me.dcProStato = New DataColumn("ProStato", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcProStato)
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Sys_Identity cannot be null and numbers itself. The first new row gets 1, the next
            ' 2, and so on, so rows added without setting it still get distinct values.
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            ' Sys_NumDic has no default and does not accept DBNull. A row must have it set before
            ' Rows.Add, or adding the row raises an error.
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)
            ' The last argument makes this five-column constraint the primary key. Rows.Find in
            ' FindByKey depends on it and expects bridator values in this same column order.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_123", New DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcSys_NumArc, Me.dcSys_Identity}, True))
        End Sub 'InitClass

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

        Public ReadOnly Property N17c24Column() As DataColumn
            Get
                Return Me.dcN17c24
            End Get
        End Property

        Public ReadOnly Property N17c24AColumn() As DataColumn
            Get
                Return Me.dcN17c24A
            End Get
        End Property

        Public ReadOnly Property ProvenienzaColumn() As DataColumn
            Get
                Return Me.dcProvenienza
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
        ''' Counts every row in the collection, including rows in the Deleted state.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The index is passed straight to Rows, so an index outside 0 to Count - 1 throws. The
        ''' cast succeeds because NewRowFromBuilder makes each row a _750_123Row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_123Row
            Get
                Return CType(Me.Rows(index), _750_123Row)
            End Get
        End Property

        ''' <summary>
        ''' As with the dataset, the copy's column fields must be bound to its own columns, which
        ''' InitVars does.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_123DataTable = CType(MyBase.Clone, _750_123DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The row returned is detached. It only joins the table, and has its key and not-null
        ''' rules checked, when passed to Add_750_123Row.
        ''' </summary>
        Public Function New_750_123Row() As _750_123Row
            Return CType(Me.NewRow, _750_123Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection outright, instead of leaving it in the
        ''' Deleted state the way DataRow.Delete does.
        ''' </summary>
        Public Sub Remove_750_123Row(ByVal row As _750_123Row)
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_750_123Row(ByVal row As _750_123Row)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates the Rows collection directly, so each item is a _750_123Row typed as Object.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' NewRow calls this hook, which makes every row of this table a _750_123Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_123Row(builder)
        End Function

        ''' <summary>
        ''' DataTable uses this type when it builds row arrays, so those arrays hold the typed rows.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_123Row)
        End Function

        ''' <summary>
        ''' The values must follow the order of the unique constraint: the three Chiave columns,
        ''' then Sys_NumArc, then Sys_Identity. Rows.Find returns Nothing when no row matches all
        ''' five.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_123Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_123Row)
        End Function

    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_123Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Set once at construction. Every property below reads its column object through this
        ''' field.
        ''' </summary>
        Private dt750_123 As _750_123DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The row caches bridator typed table so the properties below can reach the column objects
            ' without casting on every access.
            Me.dt750_123 = CType(Me.Table, _750_123DataTable)
        End Sub 'New

        ''' <summary>
        ''' Each property reads the current value with Me(column) and passes the column name to the
        ''' base helpers. The typed conversion happens in those helpers.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_123.FLAGColumn), Me.dt750_123.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_123.FLAGColumn), Value, Me.dt750_123.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_123.DatVarColumn), Me.dt750_123.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_123.DatVarColumn), Value, Me.dt750_123.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_123.OraVarColumn), Me.dt750_123.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_123.OraVarColumn), Value, Me.dt750_123.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_123.FlagEditColumn), Me.dt750_123.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_123.FlagEditColumn), Value, Me.dt750_123.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreDic() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_123.ChiavePadreDicColumn), Me.dt750_123.ChiavePadreDicColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_123.ChiavePadreDicColumn), Value, Me.dt750_123.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_123.ChiavePadreCustomColumn), Me.dt750_123.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_123.ChiavePadreCustomColumn), Value, Me.dt750_123.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_123.ChiaveCustomColumn), Me.dt750_123.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_123.ChiaveCustomColumn), Value, Me.dt750_123.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The plain getter always passes False as the last helper argument. The overload below
        ''' lets the caller choose it.
        ''' </summary>
        Public Property N17c24() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_123.N17c24Column), Me.dt750_123.N17c24Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_123.N17c24Column), Value, Me.dt750_123.N17c24Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Differs from N17c24 only in passing bolNegative to GetFieldlong instead of False.
        ''' </summary>
        Public ReadOnly Property [N17c24](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_123.N17c24Column), Me.dt750_123.N17c24Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The getter has no check; only assignments are filtered.
        ''' </summary>
        Public Property N17c24A() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_123.N17c24AColumn), Me.dt750_123.N17c24AColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' The check is a substring test on the text of the number, so 0 to 5 pass.
                ' Example: 3 gives "3", which is accepted. 7, 12 and -1 are not substrings and are
                ' rejected. A rejected value shows a message box and leaves the field unchanged.
                If Not ("0|1|2|3|4|5".Contains(Value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N17c24A della tabella 750_123", Value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_123.N17c24AColumn), Value, Me.dt750_123.N17c24AColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property Provenienza() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_123.ProvenienzaColumn), Me.dt750_123.ProvenienzaColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' Only 0 and 1 pass this substring test. Example: assigning 2 shows the message
                ' and keeps the previous value.
                If Not ("0|1".Contains(Value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Provenienza della tabella 750_123", Value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_123.ProvenienzaColumn), Value, Me.dt750_123.ProvenienzaColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property ProCodFis() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_123.ProCodFisColumn), Me.dt750_123.ProCodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_123.ProCodFisColumn), Value, Me.dt750_123.ProCodFisColumn.ColumnName)
            End Set
        End Property

        Public Property ProStato() As Int16
            Get
                Return Me.GetFieldShort(Me(Me.dt750_123.ProStatoColumn), Me.dt750_123.ProStatoColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Me.SetField(Me(Me.dt750_123.ProStatoColumn), Value, Me.dt750_123.ProStatoColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_123.Sys_NumArcColumn), Me.dt750_123.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_123.Sys_NumArcColumn), Value, Me.dt750_123.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_123.Sys_IdentityColumn), Me.dt750_123.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                ' Overwrites the auto-numbered value. Since Sys_Identity is part of the unique
                ' key, a value that duplicates another row's full key is refused while the row is
                ' in the table.
                Me.SetField(Me(Me.dt750_123.Sys_IdentityColumn), Value, Me.dt750_123.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Must hold a value before the row is added, because the column does not allow DBNull.
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                Return Me.GetFieldInt(Me(Me.dt750_123.Sys_NumDicColumn), Me.dt750_123.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                Me.SetField(Me(Me.dt750_123.Sys_NumDicColumn), Value, Me.dt750_123.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
