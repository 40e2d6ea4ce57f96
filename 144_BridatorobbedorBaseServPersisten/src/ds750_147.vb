' Defines a strongly typed data set that holds one table, "750_147", whose rows expose twelve
' columns through typed properties. The default constructor builds the table directly.
' Deserialization rebuilds it from an XML schema string in the serialization info and then binds
' the typed field through InitVars. The nested table class creates its columns and a five-column
' primary key in InitClass, and rebinds its cached column fields by name in InitVars after cloning
' or merging. Each row caches its owning table and reads and writes values through base-class
' field helpers, with S410Codice limited to a fixed set of values.
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Runtime.Serialization
Imports System.IO
Imports System.Xml

<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_147
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    ''' <summary>
    ''' Typed handle to the single table, set by InitClass or InitVars. It stays Nothing when a
    ''' deserialized schema has no "750_147" table, and the _750_147 property then returns Nothing.
    ''' </summary>
    Private dt750_147 As _750_147DataTable


#Region "Class Constructor"

    Public Sub New()
        InitClass()
    End Sub


    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' The serialized form carries bridator schema under "XmlSchema". Without one, the data set
        ' is built from scratch as in the default constructor.
        Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(String)))
        If Not (strSchema Is Nothing) Then
            ' A throwaway data set parses the schema, so its settings and structure can be copied
            ' into this instance before any data is loaded.
            Dim tmpDs As System.Data.DataSet = New System.Data.DataSet
            tmpDs.ReadXmlSchema(New XmlTextReader(New StringReader(strSchema)))
            ' The typed table is added with only its name and no columns. Adding it before Merge
            ' makes Merge fill this typed instance instead of creating a plain DataTable under the
            ' same name.
            If Not (tmpDs.Tables("750_147") Is Nothing) Then
                Me.Tables.Add(New _750_147DataTable(tmpDs.Tables("750_147")))
            End If
            ' Name and constraint enforcement are copied from the parsed schema rather than taken
            ' from the defaults in InitClass.
            MyBase.DataSetName = tmpDs.DataSetName
            MyBase.EnforceConstraints = tmpDs.EnforceConstraints
            ' MissingSchemaAction.Add copies the columns and constraints from the parsed schema
            ' into the matching tables of this data set, including the empty typed table added
            ' above.
            MyBase.Merge(tmpDs, False, System.Data.MissingSchemaAction.Add)
            ' Runs after Merge, because only then does the typed table have columns for its fields
            ' to bind to by name.
            InitVars()
        Else
            InitClass()
        End If
        ' Loads the serialized data once the schema is in place in both branches.
        MyBase.GetSerializationData(info, context)

    End Sub

    Friend Sub InitVars()
        ' The cast succeeds only if the table under this name is the typed class. That holds when
        ' it was added by InitClass, by the deserializing constructor, or by a Clone of this
        ' class.
        dt750_147 = CType(MyBase.Tables("750_147"), _750_147DataTable)
        If Not dt750_147 Is Nothing Then dt750_147.InitVars()
    End Sub

    Private Sub InitClass()
        MyBase.DataSetName = "ds750_147"
        ' With enforcement on, the unique key defined in the table's InitClass is checked on every
        ' row add or change, and duplicates raise an exception.
        MyBase.EnforceConstraints = True
        dt750_147 = New _750_147DataTable
        Me.Tables.Add(dt750_147)

    End Sub

    ''' <summary>
    ''' Returning False keeps Tables and Relations out of the serialized form, because the schema
    ''' travels as the "XmlSchema" string read back by the protected constructor.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return (1 = 0)
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return (1 = 0)
    End Function
#End Region


    ''' <summary>
    ''' Matches on the exact runtime type, so a subclass of the requested type does not match.
    ''' Returns Nothing when no table in the set has that type.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim objtable As DataTable
        For Each objtable In Me.Tables
            If objtable.GetType().Equals(objtype) Then
                Return CType(objtable, DataTableBase)
            End If
        Next
        Return Nothing
    End Function


    Public ReadOnly Property _750_147() As _750_147DataTable
        Get
            Return dt750_147
        End Get
    End Property

    ''' <summary>
    ''' The copy's typed fields are rebound to the copy's own tables. Without this, _750_147 on
    ''' the clone would not refer to bridator table.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim d As ds750_147 = CType(MyBase.Clone(), ds750_147)
        d.InitVars()
        Return d
    End Function

#Region "Class Datatable 750_147"


    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_147DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        ''' <summary>
        ''' Cached column references used by the column properties and by every row property.
        ''' InitClass creates them. InitVars looks them up again by name, so a renamed column would
        ''' leave its field Nothing.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcS410Codice As DataColumn
        Private dcS410Importo As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn


#Region "Costruttore"

        ''' <summary>
        ''' Used when the data set builds the table itself: InitClass creates the columns, then the
        ''' base-class settings are assigned.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_147")
            InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub


        ''' <summary>
        ''' Used during deserialization. Only the table name is taken from the given table; the
        ''' columns arrive later through Merge, and the dataset's InitVars binds the fields. The
        ''' base-class settings repeat those in the other constructor, so both must be kept in sync.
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
        ''' Rebinds each field to the column of the same name in this table instance. It is needed
        ''' after Clone or Merge, because the fields otherwise still point at another table's
        ''' columns or at Nothing.
        ''' </summary>
        Friend Sub InitVars()
            dcFLAG = MyBase.Columns("FLAG")
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
            dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcS410Codice = MyBase.Columns("S410Codice")
            dcS410Importo = MyBase.Columns("S410Importo")
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

        Private Sub InitClass()
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' MaxLength makes the table reject longer strings on assignment; for example, a
            ' two-character FLAG raises an exception.
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
            dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreDic.MaxLength = 4
            ' The "PK" extended property is metadata only. The uniqueness actually enforced comes
            ' from the constraint at the end of this method, which also covers Sys_NumArc and
            ' Sys_Identity, neither of which carries this marker.
            dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreDic)
            dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreCustom.MaxLength = 3
            dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreCustom)
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)
            dcS410Codice = New DataColumn("S410Codice", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS410Codice)
            dcS410Importo = New DataColumn("S410Importo", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS410Importo)
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
            ' Sys_Identity must be non-null and is numbered automatically for new rows: with seed
            ' 1 and step 1, the first three rows added to an empty table get 1, 2 and 3.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            ' Sys_NumDic must be non-null but has no default, so a row added without it set is
            ' rejected.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)
            ' The True argument makes this five-column unique constraint the table's primary key.
            ' That is what Rows.Find in FindByKey searches on, in this column order.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_147", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))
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

        Public ReadOnly Property S410CodiceColumn() As DataColumn
            Get
                Return dcS410Codice
            End Get
        End Property

        Public ReadOnly Property S410ImportoColumn() As DataColumn
            Get
                Return dcS410Importo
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
        ''' Counts every row in the Rows collection, including rows marked deleted but not yet
        ''' accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes straight into Rows, so an index outside 0 to Count minus 1 raises an exception.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_147Row
            Get
                Return CType(MyBase.Rows(index), _750_147Row)
            End Get
        End Property

        ''' <summary>
        ''' Same rebinding for the table copy, so bridator column properties resolve to the copy's
        ''' columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim c As _750_147DataTable = CType(MyBase.Clone(), _750_147DataTable)
            c.InitVars()
            Return c
        End Function


        ''' <summary>
        ''' Returns a detached typed row, created through NewRowFromBuilder. It joins the table only
        ''' through Add_750_147Row.
        ''' </summary>
        Public Function New_750_147Row() As _750_147Row
            Return CType(MyBase.NewRow(), _750_147Row)
        End Function

        Public Sub Remove_750_147Row(ByVal row As _750_147Row)
            MyBase.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding checks the primary key, so a row that repeats all five key values of an existing
        ''' row is rejected with a constraint exception.
        ''' </summary>
        Public Sub Add_750_147Row(ByVal row As _750_147Row)
            MyBase.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Enumerates the underlying DataRow collection, so For Each over the table yields the
        ''' typed rows as DataRow items.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator _
         Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' NewRow relies on this override to produce the typed row class, which is why the cast in
        ''' New_750_147Row succeeds.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_147Row(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which row class it holds, so typed rows are built consistently with
        ''' NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_147Row)
        End Function

        ''' <summary>
        ''' Arguments must follow the key order ChiavePadreDic, ChiavePadreCustom, ChiaveCustom,
        ''' Sys_NumArc, Sys_Identity. Returns Nothing when no row matches all five.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As System.String, ByVal ChiavePadreCustom As System.String, ByVal ChiaveCustom As System.String, ByVal Sys_NumArc As System.String, ByVal Sys_Identity As System.Int32) As _750_147Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_147Row)
        End Function
#End Region

    End Class

    ''' <summary>
    ''' Typed row. Each property reads and writes bridator column through the base class field
    ''' helpers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_147Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        Private dt750_147 As _750_147DataTable

        ''' <summary>
        ''' The owning table is cached once so every property can reach bridator columns.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            dt750_147 = CType(MyBase.Table, _750_147DataTable)

        End Sub

#Region "Proprieta"


        ''' <summary>
        ''' Each getter reads the current value from the row through the base-class helper and
        ''' passes the column name with it; each setter hands the new value and column name to
        ''' SetField.
        ''' </summary>
        Public Property FLAG() As System.String
            Get
                With Me.row
                    Return Me.GetFieldString(.Item(dt750_147.FLAGColumn), dt750_147.FLAGColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As System.String)
                With Me.row
                    Me.SetField(.Item(dt750_147.FLAGColumn), Value, dt750_147.FLAGColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property DatVar() As System.String
            Get
                With Me.row
                    Return Me.GetFieldString(.Item(dt750_147.DatVarColumn), dt750_147.DatVarColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As System.String)
                With Me.row
                    Me.SetField(.Item(dt750_147.DatVarColumn), Value, dt750_147.DatVarColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property OraVar() As System.String
            Get
                With Me.row
                    Return Me.GetFieldString(.Item(dt750_147.OraVarColumn), dt750_147.OraVarColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As System.String)
                With Me.row
                    Me.SetField(.Item(dt750_147.OraVarColumn), Value, dt750_147.OraVarColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property FlagEdit() As System.String
            Get
                With Me.row
                    Return Me.GetFieldString(.Item(dt750_147.FlagEditColumn), dt750_147.FlagEditColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As System.String)
                With Me.row
                    Me.SetField(.Item(dt750_147.FlagEditColumn), Value, dt750_147.FlagEditColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property ChiavePadreDic() As System.String
            Get
                With Me.row
                    Return Me.GetFieldString(.Item(dt750_147.ChiavePadreDicColumn), dt750_147.ChiavePadreDicColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As System.String)
                With Me.row
                    Me.SetField(.Item(dt750_147.ChiavePadreDicColumn), Value, dt750_147.ChiavePadreDicColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property ChiavePadreCustom() As System.String
            Get
                With Me.row
                    Return Me.GetFieldString(.Item(dt750_147.ChiavePadreCustomColumn), dt750_147.ChiavePadreCustomColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As System.String)
                With Me.row
                    Me.SetField(.Item(dt750_147.ChiavePadreCustomColumn), Value, dt750_147.ChiavePadreCustomColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property ChiaveCustom() As System.String
            Get
                With Me.row
                    Return Me.GetFieldString(.Item(dt750_147.ChiaveCustomColumn), dt750_147.ChiaveCustomColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As System.String)
                With Me.row
                    Me.SetField(.Item(dt750_147.ChiaveCustomColumn), Value, dt750_147.ChiaveCustomColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property S410Codice() As System.Int16
            Get
                With Me.row
                    Return Me.GetFieldShort(.Item(dt750_147.S410CodiceColumn), dt750_147.S410CodiceColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As System.Int16)
                ' The value must be one of 0, 9, 10, 11 or 12. Wrapping both the list and the
                ' value in pipes makes the match exact: 1 becomes "|1|", which is not found in
                ' "|0|9|10|11|12|" even though "10" contains a 1, while 10 becomes "|10|" and is
                ' found.
                If Not ("|" & CType("0|9|10|11|12", String) & "|").Contains("|" & Value.ToString & "|") Then
                    ' A rejected value shows a message box and leaves the stored value unchanged,
                    ' without raising an exception to the caller.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S410Codice della tabella 750_147", Value.ToString))
                    Exit Property
                End If
                With Me.row
                    Me.SetField(.Item(dt750_147.S410CodiceColumn), Value, dt750_147.S410CodiceColumn.ColumnName)
                End With
            End Set
        End Property

        ''' <summary>
        ''' Reads through GetFieldlong with the sign flag set to False; the overload below lets the
        ''' caller choose that flag.
        ''' </summary>
        Public Overloads Property S410Importo() As Int64
            Get
                With Me.row
                    Return Me.GetFieldlong(.Item(dt750_147.S410ImportoColumn), dt750_147.S410ImportoColumn.ColumnName, False)
                End With
            End Get
            Set(ByVal Value As Int64)
                With Me.row
                    Me.SetField(.Item(dt750_147.S410ImportoColumn), Value, dt750_147.S410ImportoColumn.ColumnName)
                End With
            End Set
        End Property

        ''' <summary>
        ''' Same column as the parameterless S410Importo, with bolNegative passed to the base helper
        ''' unchanged. It is read-only, so writes go through the other overload.
        ''' </summary>
        Public Overloads ReadOnly Property S410Importo(ByVal bolNegative As Boolean) As Int64
            Get
                With Me.row
                    Return Me.GetFieldlong(.Item(dt750_147.S410ImportoColumn), dt750_147.S410ImportoColumn.ColumnName, bolNegative)
                End With
            End Get
        End Property


        Public Property Sys_NumArc() As System.String
            Get
                With Me.row
                    Return Me.GetFieldString(.Item(dt750_147.Sys_NumArcColumn), dt750_147.Sys_NumArcColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As System.String)
                With Me.row
                    Me.SetField(.Item(dt750_147.Sys_NumArcColumn), Value, dt750_147.Sys_NumArcColumn.ColumnName)
                End With
            End Set
        End Property

        ''' <summary>
        ''' Writing this value replaces the automatic number, and it must stay unique together with
        ''' the other four key columns or the change is rejected.
        ''' </summary>
        Public Property Sys_Identity() As System.Int32
            Get
                With Me.row
                    Return Me.GetFieldInt(.Item(dt750_147.Sys_IdentityColumn), dt750_147.Sys_IdentityColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As System.Int32)
                With Me.row
                    Me.SetField(.Item(dt750_147.Sys_IdentityColumn), Value, dt750_147.Sys_IdentityColumn.ColumnName)
                End With
            End Set
        End Property

        Public Property Sys_NumDic() As System.Int32
            Get
                With Me.row
                    Return Me.GetFieldInt(.Item(dt750_147.Sys_NumDicColumn), dt750_147.Sys_NumDicColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As System.Int32)
                With Me.row
                    Me.SetField(.Item(dt750_147.Sys_NumDicColumn), Value, dt750_147.Sys_NumDicColumn.ColumnName)
                End With
            End Set
        End Property
#End Region

    End Class
#End Region

End Class
