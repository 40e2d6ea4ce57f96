' Defines a typed DataSet that holds one table, 750_028, with sixteen columns and a five-column
' primary key, along with typed table and row classes. The schema is built in one of two ways: by
' code in InitClass, or, during deserialization, from an XML schema string that is merged into an
' empty typed table. The typed table and column fields are cached, and the accessors read those
' cached fields. So InitVars must rebind them by name whenever tables or columns are replaced, as
' in deserialization or Clone. Rows are created through NewRowFromBuilder, which is why the casts
' to _750_028Row hold. Row properties route every read and write through the base field helpers,
' and two short columns accept only 0 or 1.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports Microsoft.VisualBasic
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Xml

''' <summary>
''' DebuggerStepThrough makes the debugger step over this class and its nested classes. Serializable
''' pairs with the protected constructor that takes SerializationInfo.
''' </summary>
<Serializable(), System.Diagnostics.DebuggerStepThrough()> Public Class ds750_028
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    ''' <summary>
    ''' Builds the schema from code. After this, the cached table field is already set, so InitVars
    ''' is not needed here.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()

    End Sub

    ''' <summary>
    ''' Deserialization constructor. The schema travels as the "XmlSchema" string. If that entry is
    ''' absent, the schema is built from code instead.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As DataSet = New DataSet
            ' The schema string is read into a scratch data set first, so bridator table name,
            ' constraints setting and columns can be copied over.
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            ' The typed table is added under the same name before Merge. Merge then fills this
            ' instance with the schema's columns and constraints instead of creating a plain
            ' DataTable. If the order were reversed, InitVars would try to cast a plain DataTable
            ' and fail.
            If (Not (ds.Tables("750_028")) Is Nothing) Then
                Me.Tables.Add(New _750_028DataTable(ds.Tables("750_028")))
            End If
            ' The name and the constraint setting are copied before merging, so the merged data is
            ' checked under the schema's EnforceConstraints value.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The typed table from New(table) starts with no columns. MissingSchemaAction.Add
            ' makes Merge supply all of them, along with the key, from the scratch set.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Binds the typed table field and bridator column fields to the merged table. Row accessors
            ' fail with null references if this is skipped.
            InitVars()
        Else
            InitClass()
        End If
        ' Runs after the tables exist, so the base class reads bridator own serialized data into the
        ' rebuilt schema.
        MyBase.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Rebinds the cached table field by name. If no table named 750_028 exists, the field becomes
    ''' Nothing and the column binding is skipped. Callers in this class are Clone and the
    ''' deserialization constructor.
    ''' </summary>
    Friend Sub InitVars()
        Me.dt750_028 = CType(Me.Tables("750_028"), _750_028DataTable)
        If Not (Me.dt750_028 Is Nothing) Then
            Me.dt750_028.InitVars()
        End If
    End Sub
    ''' <summary>
    ''' Default schema path. EnforceConstraints True makes the primary key defined in the table's
    ''' InitClass reject duplicate or null key values on add.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_028"
        Me.EnforceConstraints = True

        dt750_028 = New _750_028DataTable()
        Me.Tables.Add(dt750_028)
    End Sub

    ''' <summary>
    ''' Returning False keeps the Tables collection from being persisted as a property. The tables
    ''' are instead rebuilt by InitClass or from the serialized schema.
    ''' </summary>
    Protected Overloads Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Relations are likewise not persisted as a property. The single table defines no relations.
    ''' </summary>
    Protected Overloads Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Matches on the exact runtime type, so a subclass of objtype does not match. Returns Nothing
    ''' when no table matches. If the matching table does not derive from DataTableBase, the cast
    ''' throws InvalidCastException.
    ''' </summary>
    Public Overloads Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim obj As DataTable
        For Each obj In Me.Tables
            If Object.Equals(obj.GetType, objtype) Then
                Return CType(obj, DataTableBase)
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Cached reference to the single typed table. It is set by InitClass or InitVars and is read
    ''' by the property below.
    ''' </summary>
    Private dt750_028 As _750_028DataTable
    ''' <summary>
    ''' Returns Nothing after deserialization from a schema that has no 750_028 table.
    ''' </summary>
    Public ReadOnly Property _750_028() As _750_028DataTable
        Get
            Return Me.dt750_028
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies only the schema. InitVars then binds the clone's cached field to the
    ''' clone's own table. Without that step, the clone's typed property would not return that
    ''' table.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_028 = CType(MyBase.Clone, ds750_028)
        cln.InitVars()
        Return cln
    End Function


    ''' <summary>
    ''' Typed table. It caches one DataColumn field per column so that row accessors avoid looking
    ''' columns up by name. It also overrides row creation so every row is a _750_028Row.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class _750_028DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements IEnumerable
        ''' <summary>
        ''' These column fields are set either by InitClass, which creates the columns, or by
        ''' InitVars, which finds existing columns by name. Row accessors dereference them directly.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcS45CodFis As DataColumn
        Private dcS45RendAttr As DataColumn
        Private dcRipRendAttr_Ires As DataColumn
        Private dcS45RendAttr_Ires As DataColumn
        Private dcProvenienza As DataColumn
        Private dcProStato As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Parameterless constructor. It creates all columns and the key, then sets the base class
        ''' properties that every instance of this table carries.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_028")
            InitClass()
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub
        ''' <summary>
        ''' Only the source table's name is used. Its columns are not copied, so this instance stays
        ''' empty until the dataset's Merge adds the schema and InitVars binds the fields.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Looks columns up by name. A column missing from the table leaves bridator field Nothing, with
        ''' no error raised here.
        ''' </summary>
        Friend Sub InitVars()
            ' Must run after the columns exist, for example after Merge in the dataset's
            ' deserialization constructor or after Clone. Otherwise the fields still point at
            ' nothing or at another table's columns.
            dcFLAG = MyBase.Columns("FLAG")
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
            dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcS45CodFis = MyBase.Columns("S45CodFis")
            dcS45RendAttr = MyBase.Columns("S45RendAttr")
            dcRipRendAttr_Ires = MyBase.Columns("RipRendAttr_Ires")
            dcS45RendAttr_Ires = MyBase.Columns("S45RendAttr_Ires")
            dcProvenienza = MyBase.Columns("Provenienza")
            dcProStato = MyBase.Columns("ProStato")
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        ''' <summary>
        ''' Creates the sixteen columns in a fixed order and then the key constraint. The primary
        ''' key spans five of these columns.
        ''' </summary>
        Private Sub InitClass()
            dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            ' MaxLength applies to string columns. Storing a longer value raises
            ' ArgumentException. For example, S45CodFis accepts at most 11 characters, so a
            ' 12-character value is rejected.
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
            dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
            dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
            dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreDic.MaxLength = 4
            ' ChiavePadreDic, ChiavePadreCustom and ChiaveCustom carry the "PK" extended property.
            ' Sys_NumArc and Sys_Identity belong to the primary key but are not flagged this way.
            dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreDic)
            dcChiavePadreCustom = New DataColumn("ChiavePadreCustom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreCustom.MaxLength = 3
            dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreCustom)
            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)
            dcS45CodFis = New DataColumn("S45CodFis", GetType(String), Nothing, System.Data.MappingType.Element)
            dcS45CodFis.MaxLength = 11
            MyBase.Columns.Add(dcS45CodFis)
            ' S45RendAttr and S45RendAttr_Ires are Long, while RipRendAttr_Ires, Provenienza and
            ' ProStato are Short. The row properties use matching types.
            dcS45RendAttr = New DataColumn("S45RendAttr", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45RendAttr)
            dcRipRendAttr_Ires = New DataColumn("RipRendAttr_Ires", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcRipRendAttr_Ires)
            dcS45RendAttr_Ires = New DataColumn("S45RendAttr_Ires", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcS45RendAttr_Ires)
            dcProvenienza = New DataColumn("Provenienza", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProvenienza)
            dcProStato = New DataColumn("ProStato", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcProStato)
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
            ' Sys_Identity counts up from 1 in steps of 1 for new rows in this table. An explicit
            ' value may still be assigned through the row property.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            ' Sys_NumDic is non-nullable and has no default value. A row added without it set
            ' raises NoNullAllowedException.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Integer), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)

            ' The final True makes this the table's primary key, which also makes the five columns
            ' non-nullable. With EnforceConstraints on, adding a duplicate key throws
            ' ConstraintException. FindByKey depends on this key and bridator column order.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_028", New DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcSys_NumArc, dcSys_Identity}, True))
        End Sub

        ''' <summary>
        ''' Each of these properties returns the cached column. The result is Nothing if InitVars
        ''' ran against a table that lacks the column.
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

        Public ReadOnly Property S45CodFisColumn() As DataColumn
            Get
                Return Me.dcS45CodFis
            End Get
        End Property

        Public ReadOnly Property S45RendAttrColumn() As DataColumn
            Get
                Return Me.dcS45RendAttr
            End Get
        End Property

        Public ReadOnly Property RipRendAttr_IresColumn() As DataColumn
            Get
                Return Me.dcRipRendAttr_Ires
            End Get
        End Property

        Public ReadOnly Property S45RendAttr_IresColumn() As DataColumn
            Get
                Return Me.dcS45RendAttr_Ires
            End Get
        End Property

        Public ReadOnly Property ProvenienzaColumn() As DataColumn
            Get
                Return Me.dcProvenienza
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
        ''' Counts every row in the collection, including rows whose state is Deleted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Relies on NewRowFromBuilder for the cast to hold. An index outside 0 to Count−1 raises
        ''' IndexOutOfRangeException from the row collection.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_028Row
            Get
                Return CType(MyBase.Rows(index), _750_028Row)
            End Get
        End Property

        ''' <summary>
        ''' Same rebinding step as the dataset's Clone. The clone's column fields must point to the
        ''' clone's own columns, not to this table's columns.
        ''' </summary>
        Public Overloads Overrides Function Clone() As DataTable
            Dim cln As _750_028DataTable = CType(MyBase.Clone, _750_028DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The row is detached until Add_750_028Row is called. Bridator key and Sys_NumDic must be valid
        ''' by then.
        ''' </summary>
        Public Function New_750_028Row() As _750_028Row
            ' NewRow applies column defaults and assigns the next Sys_Identity value. The cast
            ' succeeds because NewRowFromBuilder builds the typed row.
            Return CType(NewRow, _750_028Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection completely, so no Deleted state is kept
        ''' for it. Row.Delete would keep that state instead.
        ''' </summary>
        Public Sub Remove_750_028Row(ByVal row As _750_028Row)
            MyBase.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Key and nullability checks run here. A duplicate five-part key raises
        ''' ConstraintException, and a null Sys_NumDic raises NoNullAllowedException.
        ''' </summary>
        Public Sub Add_750_028Row(ByVal row As _750_028Row)
            MyBase.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' Lets For Each run directly over the table. Each item is a DataRow that can be cast to
        ''' _750_028Row.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Every row this table creates, through NewRow or when loading or merging data, is built
        ''' here as the typed row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_028Row(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which row class to expect, matching NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(_750_028Row)
        End Function

        ''' <summary>
        ''' The values must follow the key's column order: the three custom key parts, then
        ''' Sys_NumArc, then Sys_Identity. Returns Nothing when no row matches.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_028Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_028Row)
        End Function
    End Class

    ''' <summary>
    ''' Typed row. Each accessor goes through the base field helpers using the column fields of bridator
    ''' owning table.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Public Class _750_028Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        ''' <summary>
        ''' The owning table is cached once, at construction. Every accessor reads its column fields
        ''' through it.
        ''' </summary>
        Private dt750_028 As _750_028DataTable

        ''' <summary>
        ''' Me.Table is already set by the builder here, so the cast to the typed table is available
        ''' from the start.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_028 = CType(Me.Table, _750_028DataTable)
        End Sub
        ''' <summary>
        ''' Each getter passes the current cell value and the column name to a base helper. Each
        ''' setter passes the new value and the column name to SetField. The column object comes
        ''' from the table's cached fields.
        ''' </summary>
        Public Property [FLAG]() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_028.FLAGColumn), Me.dt750_028.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_028.FLAGColumn), Value, Me.dt750_028.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property [DatVar]() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_028.DatVarColumn), Me.dt750_028.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_028.DatVarColumn), Value, Me.dt750_028.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property [OraVar]() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_028.OraVarColumn), Me.dt750_028.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_028.OraVarColumn), Value, Me.dt750_028.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property [FlagEdit]() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_028.FlagEditColumn), Me.dt750_028.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_028.FlagEditColumn), Value, Me.dt750_028.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property [ChiavePadreDic]() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_028.ChiavePadreDicColumn), Me.dt750_028.ChiavePadreDicColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_028.ChiavePadreDicColumn), Value, Me.dt750_028.ChiavePadreDicColumn.ColumnName)
            End Set
        End Property

        Public Property [ChiavePadreCustom]() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_028.ChiavePadreCustomColumn), Me.dt750_028.ChiavePadreCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_028.ChiavePadreCustomColumn), Value, Me.dt750_028.ChiavePadreCustomColumn.ColumnName)
            End Set
        End Property

        Public Property [ChiaveCustom]() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_028.ChiaveCustomColumn), Me.dt750_028.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_028.ChiaveCustomColumn), Value, Me.dt750_028.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        Public Property [S45CodFis]() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_028.S45CodFisColumn), Me.dt750_028.S45CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_028.S45CodFisColumn), Value, Me.dt750_028.S45CodFisColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The parameterless getter passes False as the last argument to GetFieldlong. The overload
        ''' below lets the caller choose that flag.
        ''' </summary>
        Public Property [S45RendAttr]() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_028.S45RendAttrColumn), Me.dt750_028.S45RendAttrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_028.S45RendAttrColumn), Value, Me.dt750_028.S45RendAttrColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only companion that forwards bolNegative unchanged to GetFieldlong for the same
        ''' column.
        ''' </summary>
        Public ReadOnly Property [S45RendAttr](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_028.S45RendAttrColumn), Me.dt750_028.S45RendAttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Writes are limited to values listed in a pipe-separated string.
        ''' </summary>
        Public Property [RipRendAttr_Ires]() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_028.RipRendAttr_IresColumn), Me.dt750_028.RipRendAttr_IresColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' The check is a substring test on the decimal text of the value. The string "0|1"
                ' contains only "0" and "1" as numeric substrings, so only 0 and 1 pass. For
                ' example, a value of 2 gives "2", which is not found: a message box appears, the
                ' field is left unchanged, and no exception is raised.
                Dim strStringa As String = "0|1"
                If Not strStringa.Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna RipRendAttr_Ires della tabella 750_028", value.ToString))
                Else
                    SetField(Me(Me.dt750_028.RipRendAttr_IresColumn), value, Me.dt750_028.RipRendAttr_IresColumn.ColumnName)
                End If
            End Set

        End Property

        ''' <summary>
        ''' Follows the same Long pattern as S45RendAttr, with a False flag by default.
        ''' </summary>
        Public Property [S45RendAttr_Ires]() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_028.S45RendAttr_IresColumn), Me.dt750_028.S45RendAttr_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_028.S45RendAttr_IresColumn), Value, Me.dt750_028.S45RendAttr_IresColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards bolNegative to GetFieldlong for S45RendAttr_Ires.
        ''' </summary>
        Public ReadOnly Property [S45RendAttr_Ires](ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_028.S45RendAttr_IresColumn), Me.dt750_028.S45RendAttr_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [Provenienza]() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_028.ProvenienzaColumn), Me.dt750_028.ProvenienzaColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Uses the same "0|1" substring check as RipRendAttr_Ires. Any value other than 0
                ' or 1 shows a message box and is not stored.
                Dim strStringa As String = "0|1"
                If Not strStringa.Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Provenienza della tabella 750_028", value.ToString))
                Else
                    SetField(Me(Me.dt750_028.ProvenienzaColumn), value, Me.dt750_028.ProvenienzaColumn.ColumnName)
                End If
            End Set

        End Property

        ''' <summary>
        ''' ProStato has no allowed-value check, so any Short is passed to SetField.
        ''' </summary>
        Public Property [ProStato]() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_028.ProStatoColumn), Me.dt750_028.ProStatoColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dt750_028.ProStatoColumn), Value, Me.dt750_028.ProStatoColumn.ColumnName)
            End Set
        End Property

        Public Property [Sys_NumArc]() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_028.Sys_NumArcColumn), Me.dt750_028.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_028.Sys_NumArcColumn), Value, Me.dt750_028.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_Identity is part of the primary key. Changing it on a row that is already added is
        ''' checked against the unique key.
        ''' </summary>
        Public Property [Sys_Identity]() As Integer
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_028.Sys_IdentityColumn), Me.dt750_028.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                Me.SetField(Me(Me.dt750_028.Sys_IdentityColumn), Value, Me.dt750_028.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_NumDic must hold a value before the row is added, because the column rejects nulls.
        ''' </summary>
        Public Property [Sys_NumDic]() As Integer
            Get
                Return MyBase.GetFieldInt(Me(Me.dt750_028.Sys_NumDicColumn), Me.dt750_028.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                Me.SetField(Me(Me.dt750_028.Sys_NumDicColumn), Value, Me.dt750_028.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
