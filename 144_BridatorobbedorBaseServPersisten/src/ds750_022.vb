' Defines a typed ADO.NET DataSet with one table, 750_022, plus a typed table class and a typed
' row class built on the framework base classes. A new instance builds the table, its columns and
' its four-column key in code. A deserialized instance instead reads an XML schema string,
' attaches a column-less typed table of the same name, merges the schema into it and then rebinds
' the cached column fields through InitVars. Callers create rows with New_750_022Row, fill them
' through the typed properties, add them with Add_750_022Row, where the key and non-null rules are
' enforced, and look them up with FindByKey. Every row property reaches its column through fields
' cached on the table, so those fields must be bound before any row is read or written.
Option Strict Off
Option Explicit On


''' <summary>
''' Serializable through the custom constructor below. DebuggerStepThrough makes the debugger step
''' over the members of this class and its nested classes.
''' </summary>
<Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Public Class ds750_022
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    ''' <summary>
    ''' The single typed table. It is set by InitClass for a new instance, or by InitVars after
    ''' deserialization or cloning, and the _750_022 property returns it.
    ''' </summary>
    Private dt750_022 As _750_022DataTable

    ''' <summary>
    ''' This path builds the layout entirely from code, so no schema or merge step is involved.
    ''' </summary>
    Sub New()
        Call Me.InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization constructor. When the stream carries a schema string, that schema drives the
    ''' table layout instead of InitClass, so the columns come from the stream rather than from
    ''' code.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        ' GetValue throws if there is no entry named XmlSchema. The Nothing test only covers an
        ' entry that is present but null.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Not (strSchema Is Nothing) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet
            ' Only the schema is read into the scratch DataSet, so it holds tables and columns but
            ' no rows.
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))

            ' The typed table is added before the merge so that Merge finds a table named 750_022
            ' already present and adds the schema's columns to this typed instance, rather than
            ' adding a plain DataTable. The constructor used here copies only the table name, so
            ' the table has no columns until the merge.
            If Not (ds.Tables("750_022") Is Nothing) Then
                Me.Tables.Add(New _750_022DataTable(ds.Tables("750_022")))
            End If

            ' Here the name and EnforceConstraints come from the schema, rather than being fixed
            ' as in InitClass.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add brings in every column, and any other table, found in the
            ' schema. There are no rows, so preserveChanges has nothing to act on.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' This must run after Merge, because the column fields can only be bound once the
            ' merged columns exist.
            Call Me.InitVars()
        Else
            ' Without a schema, the instance falls back to the same layout a new instance gets.
            Call Me.InitClass()
        End If

        ' Runs on both branches, after the tables are in place, and passes the remaining
        ' serialization data to the base class.
        Call MyBase.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Rebinds the cached table and bridator column fields by name. If the table is missing, the field
    ''' stays Nothing and the _750_022 property returns Nothing.
    ''' </summary>
    Friend Sub InitVars()
        ' The CType cast throws if a table of that name exists but is not a _750_022DataTable.
        Me.dt750_022 = CType(MyBase.Tables("750_022"), _750_022DataTable)
        ' Skipping the table's InitVars when the table is absent avoids calling it on Nothing.
        If Not (Me.dt750_022 Is Nothing) Then Call Me.dt750_022.InitVars()
    End Sub

    Private Sub InitClass()
        ' With EnforceConstraints True, the primary key that the table's InitClass creates and the
        ' non-null columns are checked as rows are added or changed.
        MyBase.DataSetName = "ds750_022"
        MyBase.EnforceConstraints = True

        Me.dt750_022 = New _750_022DataTable
        ' The field and the Tables entry are the same object, so a later InitVars finds it again
        ' by the name 750_022.
        MyBase.Tables.Add(dt750_022)
    End Sub

    ''' <summary>
    ''' Returning False here and in ShouldSerializeRelations stops serializers that consult these
    ''' methods from writing the collections as properties. The layout is rebuilt from code or from
    ''' the schema instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Searches the tables one by one for an exact runtime type. Equals does not match subclasses
    ''' or base types, the first match wins, and Nothing is returned when no table matches. For
    ''' example, passing GetType(_750_022DataTable) returns the same object the _750_022 property
    ''' holds.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As Framework.Base.Serv_DefBase.DataTableBase
        Dim dt As System.Data.DataTable
        For Each dt In MyBase.Tables
            If dt.GetType().Equals(objtype) Then
                ' The cast assumes the matched type derives from DataTableBase. A matching table
                ' of any other type raises a cast exception here rather than being skipped.
                Return CType(dt, Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads the cached field rather than searching Tables, so it returns whatever InitClass or the
    ''' most recent InitVars bound.
    ''' </summary>
    Public ReadOnly Property _750_022() As _750_022DataTable
        Get
            Return dt750_022
        End Get
    End Property

    ''' <summary>
    ''' The base clone copies the schema only. InitVars then points the copy's cached table at bridator
    ''' own table rather than leaving it unset.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_022 = CType(MyBase.Clone(), ds750_022)
        Call cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Typed table for 750_022. It defines the columns and the key, caches each DataColumn for the
    ''' row class, and makes the DataTable create _750_022Row objects. Enumerating it yields its
    ''' rows.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_022DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Cached column objects. InitClass creates them, InitVars rebinds them by name, and every
        ''' row property reaches its column through the matching Column accessor.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcCalcolo As DataColumn
        Private dcTipoBeni As DataColumn
        Private dcCausa As DataColumn
        Private dcAnteIAS As DataColumn
        Private dcCivI_ValIni As DataColumn
        Private dcCivI_Incr As DataColumn
        Private dcCivI_Decr As DataColumn
        Private dcCivI_ValFin As DataColumn
        Private dcCivI_ValReal As DataColumn
        Private dcFisI_ValIni As DataColumn
        Private dcFisI_Incr As DataColumn
        Private dcFisI_Decr As DataColumn
        Private dcFisI_ValFin As DataColumn
        Private dcIAS As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Constructor for a fresh table. The name goes to the base constructor, InitClass builds
        ''' the columns and the key, and then the base properties are set.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_022")
            Call Me.InitClass()
            ' Both constructors assign the same base property values, so a table rebuilt during
            ' deserialization carries the same settings as one built in code.
            MyBase.NomeDatabase = "TELROTRO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Used during deserialization with the table read from the schema. Only its TableName is
        ''' taken and InitClass is not called, so this table starts empty and depends on the later
        ''' Merge and InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            MyBase.NomeDatabase = "TELROTRO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 0
            MyBase.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' DataColumnCollection returns Nothing for an unknown name, so a column absent from the
        ''' merged schema leaves bridator field Nothing. Row properties that use that field then fail.
        ''' </summary>
        Friend Sub InitVars()
            ' The lookups are by name, so these strings must match the names InitClass gives the
            ' columns.
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcCalcolo = MyBase.Columns("Calcolo")
            Me.dcTipoBeni = MyBase.Columns("TipoBeni")
            Me.dcCausa = MyBase.Columns("Causa")
            Me.dcAnteIAS = MyBase.Columns("AnteIAS")
            Me.dcCivI_ValIni = MyBase.Columns("CivI_ValIni")
            Me.dcCivI_Incr = MyBase.Columns("CivI_Incr")
            Me.dcCivI_Decr = MyBase.Columns("CivI_Decr")
            Me.dcCivI_ValFin = MyBase.Columns("CivI_ValFin")
            Me.dcCivI_ValReal = MyBase.Columns("CivI_ValReal")
            Me.dcFisI_ValIni = MyBase.Columns("FisI_ValIni")
            Me.dcFisI_Incr = MyBase.Columns("FisI_Incr")
            Me.dcFisI_Decr = MyBase.Columns("FisI_Decr")
            Me.dcFisI_ValFin = MyBase.Columns("FisI_ValFin")
            Me.dcIAS = MyBase.Columns("IAS")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

        Private Sub InitClass()
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' A string column with a MaxLength rejects a longer value when it is set. For example,
            ' assigning two characters to FLAG, whose limit is 1, raises an exception.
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

            Me.dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadre.MaxLength = 4
            ' The PK extended property is only a marker that ADO.NET itself does not act on. The
            ' key that is actually enforced is the unique constraint at the end of InitClass.
            Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadre)

            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiaveCustom)

            ' Int16 column. The row's Calcolo setter further limits it to 0 or 1.
            Me.dcCalcolo = New DataColumn("Calcolo", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalcolo)

            Me.dcTipoBeni = New DataColumn("TipoBeni", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcTipoBeni.MaxLength = 60
            MyBase.Columns.Add(Me.dcTipoBeni)

            Me.dcCausa = New DataColumn("Causa", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCausa)

            ' Every amount column from AnteIAS through FisI_ValFin is Int64 and has no length or
            ' null rule.
            Me.dcAnteIAS = New DataColumn("AnteIAS", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcAnteIAS)

            Me.dcCivI_ValIni = New DataColumn("CivI_ValIni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCivI_ValIni)

            Me.dcCivI_Incr = New DataColumn("CivI_Incr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCivI_Incr)

            Me.dcCivI_Decr = New DataColumn("CivI_Decr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCivI_Decr)

            Me.dcCivI_ValFin = New DataColumn("CivI_ValFin", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCivI_ValFin)

            Me.dcCivI_ValReal = New DataColumn("CivI_ValReal", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCivI_ValReal)

            Me.dcFisI_ValIni = New DataColumn("FisI_ValIni", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFisI_ValIni)

            Me.dcFisI_Incr = New DataColumn("FisI_Incr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFisI_Incr)

            Me.dcFisI_Decr = New DataColumn("FisI_Decr", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFisI_Decr)

            Me.dcFisI_ValFin = New DataColumn("FisI_ValFin", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcFisI_ValFin)

            ' Int16 column. The row's IAS setter allows only 0, 1 or 2.
            Me.dcIAS = New DataColumn("IAS", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcIAS)

            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)

            ' Generated per table instance: in a fresh table the first row gets 1, the next gets
            ' 2, and so on. AllowDBNull False means the value can never be cleared.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)

            ' Refuses nulls and has neither a default nor auto-increment, so callers must assign
            ' it before the row is added.
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)
            ' Passing True makes these four columns, in this order, the table's PrimaryKey.
            ' FindByKey relies on that key through Rows.Find. Making them the primary key also
            ' sets AllowDBNull False on ChiavePadre, ChiaveCustom and Sys_NumArc, so those must be
            ' filled as well. A row whose four values equal those of an existing row raises a
            ' ConstraintException.
            MyBase.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_022", New DataColumn() {Me.dcChiavePadre, Me.dcChiaveCustom, Me.dcSys_NumArc, Me.dcSys_Identity}, True))

        End Sub

        ''' <summary>
        ''' Each Column accessor returns its cached field, so it returns Nothing for any column that
        ''' InitVars could not find.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property

        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property

        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property

        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property

        Public ReadOnly Property ChiavePadreColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property CalcoloColumn() As System.Data.DataColumn
            Get
                Return Me.dcCalcolo
            End Get
        End Property

        Public ReadOnly Property TipoBeniColumn() As System.Data.DataColumn
            Get
                Return Me.dcTipoBeni
            End Get
        End Property

        Public ReadOnly Property CausaColumn() As System.Data.DataColumn
            Get
                Return Me.dcCausa
            End Get
        End Property

        Public ReadOnly Property AnteIASColumn() As System.Data.DataColumn
            Get
                Return Me.dcAnteIAS
            End Get
        End Property

        Public ReadOnly Property CivI_ValIniColumn() As System.Data.DataColumn
            Get
                Return Me.dcCivI_ValIni
            End Get
        End Property

        Public ReadOnly Property CivI_IncrColumn() As System.Data.DataColumn
            Get
                Return Me.dcCivI_Incr
            End Get
        End Property

        Public ReadOnly Property CivI_DecrColumn() As System.Data.DataColumn
            Get
                Return Me.dcCivI_Decr
            End Get
        End Property

        Public ReadOnly Property CivI_ValFinColumn() As System.Data.DataColumn
            Get
                Return Me.dcCivI_ValFin
            End Get
        End Property

        Public ReadOnly Property CivI_ValRealColumn() As System.Data.DataColumn
            Get
                Return Me.dcCivI_ValReal
            End Get
        End Property

        Public ReadOnly Property FisI_ValIniColumn() As System.Data.DataColumn
            Get
                Return Me.dcFisI_ValIni
            End Get
        End Property

        Public ReadOnly Property FisI_IncrColumn() As System.Data.DataColumn
            Get
                Return Me.dcFisI_Incr
            End Get
        End Property

        Public ReadOnly Property FisI_DecrColumn() As System.Data.DataColumn
            Get
                Return Me.dcFisI_Decr
            End Get
        End Property

        Public ReadOnly Property FisI_ValFinColumn() As System.Data.DataColumn
            Get
                Return Me.dcFisI_ValFin
            End Get
        End Property

        Public ReadOnly Property IASColumn() As System.Data.DataColumn
            Get
                Return Me.dcIAS
            End Get
        End Property

        Public ReadOnly Property Sys_NumArcColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property

        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property

        Public ReadOnly Property Sys_NumDicColumn() As System.Data.DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

        ''' <summary>
        ''' Count and Item work directly on Rows. Count includes rows in the Deleted state that are
        ''' still present, and Item throws for an index outside 0 to Count minus 1.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_022Row
            Get
                ' The cast holds because NewRowFromBuilder makes every row of this table a
                ' _750_022Row.
                Return CType(MyBase.Rows(index), _750_022Row)
            End Get
        End Property

        ''' <summary>
        ''' The base Clone copies the structure without rows. InitVars then points the copy's cached
        ''' fields at its own columns, so rows in the copy never use the original table's column
        ''' objects.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As _750_022DataTable = CType(MyBase.Clone(), _750_022DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The new row is detached: it is not in Rows, and the key and null checks wait until
        ''' Add_750_022Row.
        ''' </summary>
        Public Function New_750_022Row() As _750_022Row
            Return CType(MyBase.NewRow, _750_022Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out completely rather than marking it Deleted, so it will not
        ''' appear as a pending deletion in later change tracking.
        ''' </summary>
        Public Sub Remove_750_022Row(ByVal row As _750_022Row)
            MyBase.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding runs the key and non-null checks. A duplicate of the four key values, or a null
        ''' in a required column, raises an exception.
        ''' </summary>
        Public Sub Add_750_022Row(ByVal row As _750_022Row)
            MyBase.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Overloads hides the base GetEnumerator. For Each over the table walks Rows, yielding
        ''' _750_022Row objects, including any in the Deleted state.
        ''' </summary>
        Public Overloads Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' ADO.NET calls this for every row it creates for this table, whether through NewRow,
        ''' loading or merging. That is what makes the typed casts elsewhere valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New _750_022Row(builder)
        End Function

        ''' <summary>
        ''' Reports the row type to the DataTable, consistent with the objects NewRowFromBuilder
        ''' returns.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_022Row)
        End Function

        ''' <summary>
        ''' Arguments are passed in the primary key's column order: ChiavePadre, ChiaveCustom,
        ''' Sys_NumArc, Sys_Identity. The method returns Nothing when no row matches; for example,
        ''' FindByKey("A", "B", "C", 7) returns Nothing unless some row holds exactly those four
        ''' values.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_022Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc, Sys_Identity}), ds750_022._750_022Row)
        End Function

    End Class

    ''' <summary>
    ''' Typed row for 750_022. Every property reads and writes through the column objects of bridator own
    ''' table.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough> _
    Public Class _750_022Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Typed reference to the owning table, taken once at construction. Every property goes
        ''' through it to reach the cached column objects.
        ''' </summary>
        Private dt750_022 As _750_022DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The builder has already attached the row to its table, so Me.Table is available here
            ' and the cast holds for rows made by NewRowFromBuilder.
            Me.dt750_022 = CType(Me.Table, _750_022DataTable)
        End Sub


        ''' <summary>
        ''' Each property passes the column's current value and the column name to a base helper.
        ''' The getter helper is picked to match the column type: String, Short, Long or Integer.
        ''' </summary>
        Public Property FLAG() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_022.FLAGColumn), Me.dt750_022.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_022.FLAGColumn), Value, Me.dt750_022.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_022.DatVarColumn), Me.dt750_022.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_022.DatVarColumn), Value, Me.dt750_022.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_022.OraVarColumn), Me.dt750_022.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_022.OraVarColumn), Value, Me.dt750_022.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_022.FlagEditColumn), Me.dt750_022.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_022.FlagEditColumn), Value, Me.dt750_022.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property ChiavePadre() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_022.ChiavePadreColumn), Me.dt750_022.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_022.ChiavePadreColumn), Value, Me.dt750_022.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_022.ChiaveCustomColumn), Me.dt750_022.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_022.ChiaveCustomColumn), Value, Me.dt750_022.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property Calcolo() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_022.CalcoloColumn), Me.dt750_022.CalcoloColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The check is a substring test on "0|1". Zero gives "0" and one gives "1", both
                ' of which are found, while 2, 10 or -1 are not substrings, so only 0 and 1 reach
                ' SetField.
                If Not ("0|1".Contains(Value.ToString)) Then
                    ' A refused value shows a message box and is not stored, and no exception is
                    ' raised. The column keeps bridator previous value, and the caller cannot tell from
                    ' the setter that the assignment was dropped.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_022", Value.ToString))
                Else
                    MyBase.SetField(MyBase.Item(Me.dt750_022.CalcoloColumn), Value, Me.dt750_022.CalcoloColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property TipoBeni() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_022.TipoBeniColumn), Me.dt750_022.TipoBeniColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_022.TipoBeniColumn), Value, Me.dt750_022.TipoBeniColumn.ColumnName)
            End Set
        End Property

        Public Property Causa() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_022.CausaColumn), Me.dt750_022.CausaColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Uses the same substring test as Calcolo over "0|1|2|3|4". Each value from 0 to 4
                ' is a single digit present in the string, while 5, or a two-digit value such as
                ' 12, is not, because every digit is separated by a pipe. A refused value is shown
                ' and dropped, just as in Calcolo.
                If Not ("0|1|2|3|4".Contains(Value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Causa della tabella 750_022", Value.ToString))
                Else
                    MyBase.SetField(MyBase.Item(Me.dt750_022.CausaColumn), Value, Me.dt750_022.CausaColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property AnteIAS() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.AnteIASColumn), Me.dt750_022.AnteIASColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_022.AnteIASColumn), Value, Me.dt750_022.AnteIASColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload passes bolNegative as a third argument to GetFieldlong, while the plain
        ''' property omits it. The same pair repeats for every Int64 column below.
        ''' </summary>
        Public ReadOnly Property AnteIAS(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.AnteIASColumn), Me.dt750_022.AnteIASColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CivI_ValIni() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.CivI_ValIniColumn), Me.dt750_022.CivI_ValIniColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_022.CivI_ValIniColumn), Value, Me.dt750_022.CivI_ValIniColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CivI_ValIni(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.CivI_ValIniColumn), Me.dt750_022.CivI_ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CivI_Incr() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.CivI_IncrColumn), Me.dt750_022.CivI_IncrColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_022.CivI_IncrColumn), Value, Me.dt750_022.CivI_IncrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CivI_Incr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.CivI_IncrColumn), Me.dt750_022.CivI_IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CivI_Decr() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.CivI_DecrColumn), Me.dt750_022.CivI_DecrColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_022.CivI_DecrColumn), Value, Me.dt750_022.CivI_DecrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CivI_Decr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.CivI_DecrColumn), Me.dt750_022.CivI_DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CivI_ValFin() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.CivI_ValFinColumn), Me.dt750_022.CivI_ValFinColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_022.CivI_ValFinColumn), Value, Me.dt750_022.CivI_ValFinColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CivI_ValFin(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.CivI_ValFinColumn), Me.dt750_022.CivI_ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CivI_ValReal() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.CivI_ValRealColumn), Me.dt750_022.CivI_ValRealColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_022.CivI_ValRealColumn), Value, Me.dt750_022.CivI_ValRealColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CivI_ValReal(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.CivI_ValRealColumn), Me.dt750_022.CivI_ValRealColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FisI_ValIni() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.FisI_ValIniColumn), Me.dt750_022.FisI_ValIniColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_022.FisI_ValIniColumn), Value, Me.dt750_022.FisI_ValIniColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property FisI_ValIni(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.FisI_ValIniColumn), Me.dt750_022.FisI_ValIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FisI_Incr() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.FisI_IncrColumn), Me.dt750_022.FisI_IncrColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_022.FisI_IncrColumn), Value, Me.dt750_022.FisI_IncrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property FisI_Incr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.FisI_IncrColumn), Me.dt750_022.FisI_IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FisI_Decr() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.FisI_DecrColumn), Me.dt750_022.FisI_DecrColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_022.FisI_DecrColumn), Value, Me.dt750_022.FisI_DecrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property FisI_Decr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.FisI_DecrColumn), Me.dt750_022.FisI_DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FisI_ValFin() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.FisI_ValFinColumn), Me.dt750_022.FisI_ValFinColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_022.FisI_ValFinColumn), Value, Me.dt750_022.FisI_ValFinColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property FisI_ValFin(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_022.FisI_ValFinColumn), Me.dt750_022.FisI_ValFinColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IAS() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_022.IASColumn), Me.dt750_022.IASColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Accepted values are 0, 1 and 2. For example, 3 is not found in "0|1|2", so it
                ' triggers the message instead of a write.
                If Not ("0|1|2".Contains(Value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna IAS della tabella 750_022", Value.ToString))
                Else
                    MyBase.SetField(MyBase.Item(Me.dt750_022.IASColumn), Value, Me.dt750_022.IASColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Part of the four-column key, and limited to 3 characters by its column.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_022.Sys_NumArcColumn), Me.dt750_022.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(MyBase.Item(Me.dt750_022.Sys_NumArcColumn), Value, Me.dt750_022.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Although the column generates this value, the setter can still overwrite it. On a row
        ''' already in the table, the new value is checked against the four-column key.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_022.Sys_IdentityColumn), Me.dt750_022.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetField(MyBase.Item(Me.dt750_022.Sys_IdentityColumn), Value, Me.dt750_022.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Must be set through this property before Add_750_022Row, because the column refuses
        ''' nulls and gets no generated value.
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(MyBase.Item(Me.dt750_022.Sys_NumDicColumn), Me.dt750_022.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetField(MyBase.Item(Me.dt750_022.Sys_NumDicColumn), Value, Me.dt750_022.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
