' Defines a typed DataSet with one table named 750_078, plus a typed table class and a typed row
' class, all built on base classes from the imported framework namespace. A new instance builds
' the table's fifteen columns and its five-column key in code. The serialization constructor
' instead rebuilds the schema from a stored XmlSchema string and merges it in. The DataSet and the
' table both cache private references to their table and columns, so any path that takes its
' schema from elsewhere (deserialization, Clone) must call InitVars afterwards to rebind them.
' Each row reaches its values through the owning table's cached column fields.
Imports System
Imports System.Data
Imports System.Collections
Imports System.Diagnostics
Imports Bridator.Framework.Base.Serv_DefBase

''' <summary>
''' Typed DataSet holding the single table "750_078". It is serializable through the protected
''' constructor below. DebuggerStepThrough makes the debugger step over bridator members.
''' </summary>
<Serializable(), DebuggerStepThrough()> _
Public Class ds750_078
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    ''' <summary>
    ''' Cached typed table, returned by the _750_078 property. It is Nothing until InitClass or
    ''' InitVars has set it, and InitVars leaves it Nothing when no table of that name exists.
    ''' </summary>
    Private dt750_078 As _750_078DataTable

    ''' <summary>
    ''' Fresh instance: InitClass names the DataSet, turns on constraint checking and adds a new
    ''' typed table with its full column set and key.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Restores the DataSet from serialized state. The schema comes from the stored XmlSchema
    ''' string when it is present; otherwise the default schema is built as in the public
    ''' constructor. On both paths GetSerializationData is called last, once the table already
    ''' exists.
    ''' </summary>
    Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)
        MyBase.New()

        ' SerializationInfo.GetValue throws a SerializationException when no XmlSchema entry
        ' exists, so the Nothing test only covers an entry stored with a null value.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If Not strSchema Is Nothing Then
            Dim ds As New DataSet
            ' Only the schema is read here, so the temporary DataSet ends up with tables, columns
            ' and constraints but no rows.
            ds.ReadXmlSchema(New Xml.XmlTextReader(New System.IO.StringReader(strSchema)))

            ' If the schema has no table of this name, no typed table is added. Merge then brings
            ' in the schema's tables as plain tables, and InitVars leaves dt750_078 Nothing.
            If Not (ds.Tables("750_078") Is Nothing) Then
                ' The typed table must be in Tables before Merge runs. Merge then fills this
                ' instance instead of adding a plain DataTable, whose cast in InitVars would
                ' throw. The table starts empty and gets bridator columns and constraints from the
                ' merge.
                Me.Tables.Add(New _750_078DataTable(ds.Tables("750_078")))
            End If

            ' The name and constraint setting come from the schema DataSet, because InitClass does
            ' not run on this path.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With preserveChanges False and MissingSchemaAction.Add, the columns, constraints and
            ' tables that the schema has and this instance lacks are added to this instance.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Required because InitClass was skipped: this rebinds dt750_078 and, through the
            ' table's InitVars, its column fields to the merged columns.
            Me.InitVars()
        Else
            InitClass()
        End If

        ' Runs on both branches, after the table is already in Tables.
        Me.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Looks the table up by name. CType throws InvalidCastException if a table named 750_078
    ''' exists but is not the typed class.
    ''' </summary>
    Friend Sub InitVars()
        Me.dt750_078 = CType(Me.Tables("750_078"), _750_078DataTable)
        If Not (Me.dt750_078 Is Nothing) Then Me.dt750_078.InitVars()
    End Sub

    ''' <summary>
    ''' Builds the schema from scratch. It is used by the public constructor and by the
    ''' serialization path when the stored schema is Nothing.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_078"
        Me.EnforceConstraints = True

        Me.dt750_078 = New _750_078DataTable()
        Me.Tables.Add(Me.dt750_078)
    End Sub

    ''' <summary>
    ''' Determina se debba essere serializzato il contenuto delle tabelle di questo DataSet
    ''' </summary>
    ''' <returns>True se va generato XmlSchema e Data, false se va generato solo lo XmlSchema</returns>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Always False, so the Tables collection is reported as not to be serialized, whatever its
        ' contents.
        Return False
    End Function

    ''' <summary>
    ''' Determina se debbano essere serializzate le relazioni inserite nella relationscollection
    ''' </summary>
    ''' <returns>True se vanno serializzate</returns>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        ' Always False, whatever the Relations collection holds.
        Return False
    End Function

    ''' <summary>
    ''' Scans Tables linearly and compares exact runtime types, so a subclass of objtype does not
    ''' match. It returns the first match, or Nothing if none matches. The CType throws when the
    ''' matching table does not derive from DataTableBase.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim tab As DataTable
        For Each tab In MyBase.Tables
            If Object.Equals(tab.GetType, objtype) Then Return CType(tab, DataTableBase)
        Next
        Return Nothing
    End Function


    ''' <summary>
    ''' Returns the cached field rather than looking in Tables, so it reflects the last InitClass or
    ''' InitVars call.
    ''' </summary>
    Public ReadOnly Property _750_078() As _750_078DataTable
        Get
            Return Me.dt750_078
        End Get
    End Property

    ''' <summary>
    ''' The base Clone yields a new ds750_078 whose cached table field does not yet refer to the
    ''' table now in its own Tables. InitVars rebinds it, and without that the clone's _750_078
    ''' property would be wrong or Nothing.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim objDs As ds750_078 = CType(MyBase.Clone, ds750_078)
        objDs.InitVars()
        Return objDs
    End Function


    ''' <summary>
    ''' Typed table. Its column fields are filled either by InitClass, for a table built here, or by
    ''' InitVars, for a table whose columns came from a merge or a clone.
    ''' </summary>
    <DebuggerStepThrough()> Public Class _750_078DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements IEnumerable

        ''' <summary>
        ''' Column fields behind the ...Column properties and, through them, behind every row
        ''' property. A field left Nothing makes the matching row property fail.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadreDic As DataColumn
        Private dcChiavePadreCustom As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcKeyCodFis As DataColumn
        Private dcCodFis As DataColumn
        Private dcReddito As DataColumn
        Private dcImpEst As DataColumn
        Private dcStabOrg As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Used by ds750_078.InitClass. It builds all columns and the key first, then sets the
        ''' base-class settings.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_078")
            Me.InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Only the name is read from the given table, and InitClass is not called. The base-class
        ''' settings match the other constructor, so both construction paths end with the same
        ''' settings.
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
        ''' Rebinds the column fields by name to the columns this instance actually holds. A
        ''' name that is absent leaves bridator field Nothing, and the matching row property then
        ''' fails on first use.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            Me.dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcKeyCodFis = MyBase.Columns("KeyCodFis")
            Me.dcCodFis = MyBase.Columns("CodFis")
            Me.dcReddito = MyBase.Columns("Reddito")
            Me.dcImpEst = MyBase.Columns("ImpEst")
            Me.dcStabOrg = MyBase.Columns("StabOrg")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

        Private Sub InitClass()
            ' Columns are added in this order, which fixes their ordinals for ItemArray and
            ' positional access.
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            ' DataColumn enforces MaxLength on assignment: storing a two-character string in FLAG
            ' throws an ArgumentException.
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadreDic = New DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadreDic.MaxLength = 4
            ' The PK extended property is only a tag stored on the column and does not create a
            ' key. KeyCodFis also carries it but is left out of the unique constraint below, while
            ' Sys_NumArc and Sys_Identity are in the constraint without the tag.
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
            Me.dcKeyCodFis = New DataColumn("KeyCodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcKeyCodFis.MaxLength = 16
            Me.dcKeyCodFis.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcKeyCodFis)
            Me.dcCodFis = New DataColumn("CodFis", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFis.MaxLength = 16
            MyBase.Columns.Add(Me.dcCodFis)
            ' Int64 columns have no MaxLength and accept DBNull. The row properties read them
            ' through GetFieldlong.
            Me.dcReddito = New DataColumn("Reddito", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcReddito)
            Me.dcImpEst = New DataColumn("ImpEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcImpEst)
            Me.dcStabOrg = New DataColumn("StabOrg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcStabOrg.MaxLength = 1
            MyBase.Columns.Add(Me.dcStabOrg)
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            ' AllowDBNull False together with AutoIncrement means every new row gets a value: with
            ' seed 1 and step 1, the first NewRow in this table instance gets 1 and the second
            ' gets 2. The counter advances on each NewRow, even for rows that are never added.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Not auto-incremented, does not allow DBNull and has no default value, so adding a
            ' row fails unless Sys_NumDic was set first.
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)
            ' isPrimaryKey True makes these five columns the table's PrimaryKey, in this
            ' order. FindByKey must pass bridator values in the same order. Because Sys_Identity is
            ' auto-incremented, rows can share the first four values and still stay distinct.
            Dim Uqc750_078 As UniqueConstraint = New UniqueConstraint("Uqc750_078", New DataColumn() {Me.dcChiavePadreDic, Me.dcChiavePadreCustom, Me.dcChiaveCustom, Me.dcSys_NumArc, Me.dcSys_Identity}, True)
            ' Adding a primary-key constraint sets the table's PrimaryKey, which also sets
            ' AllowDBNull False on all five key columns.
            Me.Constraints.Add(Uqc750_078)
        End Sub

        ''' <summary>
        ''' Each ...Column property returns its cached field directly, so it returns Nothing when
        ''' InitVars found no column with that name.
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

        Public ReadOnly Property KeyCodFisColumn() As DataColumn
            Get
                Return Me.dcKeyCodFis
            End Get
        End Property

        Public ReadOnly Property CodFisColumn() As DataColumn
            Get
                Return Me.dcCodFis
            End Get
        End Property

        Public ReadOnly Property RedditoColumn() As DataColumn
            Get
                Return Me.dcReddito
            End Get
        End Property

        Public ReadOnly Property ImpEstColumn() As DataColumn
            Get
                Return Me.dcImpEst
            End Get
        End Property

        Public ReadOnly Property StabOrgColumn() As DataColumn
            Get
                Return Me.dcStabOrg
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
        ''' Counts every row in the collection, including rows marked Deleted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Rows(index) throws IndexOutOfRangeException outside 0 to Count-1. The cast holds because
        ''' NewRowFromBuilder only produces _750_078Row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_078Row
            Get
                Return CType(MyBase.Rows(index), _750_078Row)
            End Get
        End Property

        ''' <summary>
        ''' The base Clone copies the schema but not the rows. InitVars then binds the clone's
        ''' column fields by name to the clone's own columns, so they do not keep pointing at
        ''' columns of the source table.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim objDeep As _750_078DataTable = CType(MyBase.Clone, _750_078DataTable)
            objDeep.InitVars()
            Return objDeep
        End Function

        ''' <summary>
        ''' The row is detached until Add_750_078Row is called. Bridator Sys_Identity is already set.
        ''' </summary>
        Public Function New_750_078Row() As _750_078Row
            ' NewRow builds the row through NewRowFromBuilder below, which is why this cast holds.
            Return CType(Me.NewRow, _750_078Row)
        End Function

        Public Sub Remove_750_078Row(ByVal row As _750_078Row)
            ' Rows.Remove takes the row out of the collection instead of marking it Deleted, so no
            ' pending delete remains for a later update to see.
            MyBase.Rows.Remove(row)
        End Sub

        Public Sub Add_750_078Row(ByVal row As _750_078Row)
            ' Rows.Add checks constraints: it throws if Sys_NumDic is null or if another row
            ' already has the same five key values.
            MyBase.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            ' Yields untyped DataRow items, including rows marked Deleted. Callers cast each item
            ' to _750_078Row.
            Return MyBase.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The DataTable calls this for every row it creates, so every row of this table is a
        ''' _750_078Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As System.Data.DataRow
            Return New _750_078Row(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_078Row)
        End Function

        ''' <summary>
        ''' Rows.Find returns Nothing when no row matches. KeyCodFis plays no part in the search.
        ''' For example, FindByKey("A", "B", "C", "D", 7) returns the row whose five key columns
        ''' hold exactly those values.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As String, ByVal ChiavePadreCustom As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_078Row
            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, Sys_NumArc, Sys_Identity}), _750_078Row)
        End Function

    End Class

    ''' <summary>
    ''' Typed row. Every property follows the same pattern: read the cell into objField, pass it
    ''' with the column name to a base helper, then assign objField back to the cell.
    ''' </summary>
    <DebuggerStepThrough()> Public Class _750_078Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Owning typed table, cached once at construction and used to reach every column field.
        ''' </summary>
        Private dt750_078 As _750_078DataTable

        ''' <summary>
        ''' Caches the typed table so each property can reach bridator column. Rows are built only
        ''' through this table's NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_078 = CType(Me.Table, _750_078DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                Dim objField As Object
                ' Indexing by DataColumn rather than by name depends on FLAGColumn being bound; if
                ' it is Nothing, this line fails.
                objField = Me(Me.dt750_078.FLAGColumn)
                Dim strRet As String = MyBase.GetFieldString(objField, Me.dt750_078.FLAGColumn.ColumnName)
                ' The write-back also happens on a read, so even a getter assigns the cell and
                ' raises the table's ColumnChanging and ColumnChanged events.
                Me(Me.dt750_078.FLAGColumn) = objField
                Return strRet
            End Get
            Set(ByVal Value As String)
                Dim objField As Object
                objField = Me(Me.dt750_078.FLAGColumn)
                ' SetField receives both the current cell value and the new Value. The cell is
                ' then assigned from objField, not directly from Value.
                MyBase.SetField(objField, Value, Me.dt750_078.FLAGColumn.ColumnName)
                Me(Me.dt750_078.FLAGColumn) = objField
            End Set
        End Property

        ''' <summary>
        ''' Same read, helper and write-back pattern as FLAG. Any stored value must fit the
        ''' six-character MaxLength.
        ''' </summary>
        Public Property DatVar() As String
            Get
                Dim objField As Object
                objField = Me(Me.dt750_078.DatVarColumn)
                Dim strRet As String = MyBase.GetFieldString(objField, Me.dt750_078.DatVarColumn.ColumnName)
                Me(Me.dt750_078.DatVarColumn) = objField
                Return strRet
            End Get
            Set(ByVal Value As String)
                Dim objField As Object
                objField = Me(Me.dt750_078.DatVarColumn)
                MyBase.SetField(objField, Value, Me.dt750_078.DatVarColumn.ColumnName)
                Me(Me.dt750_078.DatVarColumn) = objField
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Dim objField As Object
                objField = Me(Me.dt750_078.OraVarColumn)
                Dim strRet As String = MyBase.GetFieldString(objField, Me.dt750_078.OraVarColumn.ColumnName)
                Me(Me.dt750_078.OraVarColumn) = objField
                Return strRet
            End Get
            Set(ByVal Value As String)
                Dim objField As Object
                objField = Me(Me.dt750_078.OraVarColumn)
                MyBase.SetField(objField, Value, Me.dt750_078.OraVarColumn.ColumnName)
                Me(Me.dt750_078.OraVarColumn) = objField
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as FLAG, limited to one character.
        ''' </summary>
        Public Property FlagEdit() As String
            Get
                Dim objField As Object
                objField = Me(Me.dt750_078.FlagEditColumn)
                Dim strRet As String = MyBase.GetFieldString(objField, Me.dt750_078.FlagEditColumn.ColumnName)
                Me(Me.dt750_078.FlagEditColumn) = objField
                Return strRet
            End Get
            Set(ByVal Value As String)
                Dim objField As Object
                objField = Me(Me.dt750_078.FlagEditColumn)
                MyBase.SetField(objField, Value, Me.dt750_078.FlagEditColumn.ColumnName)
                Me(Me.dt750_078.FlagEditColumn) = objField
            End Set
        End Property

        ''' <summary>
        ''' First key column. When constraints are enforced, changing it on an attached row is
        ''' checked against the other rows' key values.
        ''' </summary>
        Public Property ChiavePadreDic() As String
            Get
                Dim objField As Object
                objField = Me(Me.dt750_078.ChiavePadreDicColumn)
                Dim strRet As String = MyBase.GetFieldString(objField, Me.dt750_078.ChiavePadreDicColumn.ColumnName)
                Me(Me.dt750_078.ChiavePadreDicColumn) = objField
                Return strRet
            End Get
            Set(ByVal Value As String)
                Dim objField As Object
                objField = Me(Me.dt750_078.ChiavePadreDicColumn)
                MyBase.SetField(objField, Value, Me.dt750_078.ChiavePadreDicColumn.ColumnName)
                Me(Me.dt750_078.ChiavePadreDicColumn) = objField
            End Set
        End Property

        Public Property ChiavePadreCustom() As String
            Get
                Dim objField As Object
                objField = Me(Me.dt750_078.ChiavePadreCustomColumn)
                Dim strRet As String = MyBase.GetFieldString(objField, Me.dt750_078.ChiavePadreCustomColumn.ColumnName)
                Me(Me.dt750_078.ChiavePadreCustomColumn) = objField
                Return strRet
            End Get
            Set(ByVal Value As String)
                Dim objField As Object
                objField = Me(Me.dt750_078.ChiavePadreCustomColumn)
                MyBase.SetField(objField, Value, Me.dt750_078.ChiavePadreCustomColumn.ColumnName)
                Me(Me.dt750_078.ChiavePadreCustomColumn) = objField
            End Set
        End Property

        Public Property ChiaveCustom() As String
            Get
                Dim objField As Object
                objField = Me(Me.dt750_078.ChiaveCustomColumn)
                Dim strRet As String = MyBase.GetFieldString(objField, Me.dt750_078.ChiaveCustomColumn.ColumnName)
                Me(Me.dt750_078.ChiaveCustomColumn) = objField
                Return strRet
            End Get
            Set(ByVal Value As String)
                Dim objField As Object
                objField = Me(Me.dt750_078.ChiaveCustomColumn)
                MyBase.SetField(objField, Value, Me.dt750_078.ChiaveCustomColumn.ColumnName)
                Me(Me.dt750_078.ChiaveCustomColumn) = objField
            End Set
        End Property

        ''' <summary>
        ''' Carries the PK tag but is not in the unique constraint, so duplicate values are allowed.
        ''' </summary>
        Public Property KeyCodFis() As String
            Get
                Dim objField As Object
                objField = Me(Me.dt750_078.KeyCodFisColumn)
                Dim strRet As String = MyBase.GetFieldString(objField, Me.dt750_078.KeyCodFisColumn.ColumnName)
                Me(Me.dt750_078.KeyCodFisColumn) = objField
                Return strRet
            End Get
            Set(ByVal Value As String)
                Dim objField As Object
                objField = Me(Me.dt750_078.KeyCodFisColumn)
                MyBase.SetField(objField, Value, Me.dt750_078.KeyCodFisColumn.ColumnName)
                Me(Me.dt750_078.KeyCodFisColumn) = objField
            End Set
        End Property

        Public Property CodFis() As String
            Get
                Dim objField As Object
                objField = Me(Me.dt750_078.CodFisColumn)
                Dim strRet As String = MyBase.GetFieldString(objField, Me.dt750_078.CodFisColumn.ColumnName)
                Me(Me.dt750_078.CodFisColumn) = objField
                Return strRet
            End Get
            Set(ByVal Value As String)
                Dim objField As Object
                objField = Me(Me.dt750_078.CodFisColumn)
                MyBase.SetField(objField, Value, Me.dt750_078.CodFisColumn.ColumnName)
                Me(Me.dt750_078.CodFisColumn) = objField
            End Set
        End Property

        Public Property Reddito() As Long
            Get
                Dim objField As Object
                objField = Me(Me.dt750_078.RedditoColumn)
                ' The third argument is fixed to False here; the read-only overload below lets the
                ' caller choose it.
                Dim lngRet As Long = MyBase.GetFieldlong(objField, Me.dt750_078.RedditoColumn.ColumnName, False)
                Me(Me.dt750_078.RedditoColumn) = objField
                Return lngRet
            End Get
            Set(ByVal Value As Long)
                Dim objField As Object
                objField = Me(Me.dt750_078.RedditoColumn)
                MyBase.SetField(objField, Value, Me.dt750_078.RedditoColumn.ColumnName)
                Me(Me.dt750_078.RedditoColumn) = objField
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that passes bolNegative straight to GetFieldlong. With False, it
        ''' returns the same as the parameterless getter.
        ''' </summary>
        Public ReadOnly Property Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Dim objField As Object
                objField = Me(Me.dt750_078.RedditoColumn)
                Dim lngRet As Long = MyBase.GetFieldlong(objField, Me.dt750_078.RedditoColumn.ColumnName, bolNegative)
                Me(Me.dt750_078.RedditoColumn) = objField
                Return lngRet
            End Get
        End Property

        Public Property ImpEst() As Long
            Get
                Dim objField As Object
                objField = Me(Me.dt750_078.ImpEstColumn)
                Dim lngRet As Long = MyBase.GetFieldlong(objField, Me.dt750_078.ImpEstColumn.ColumnName, False)
                Me(Me.dt750_078.ImpEstColumn) = objField
                Return lngRet
            End Get
            Set(ByVal Value As Long)
                Dim objField As Object
                objField = Me(Me.dt750_078.ImpEstColumn)
                MyBase.SetField(objField, Value, Me.dt750_078.ImpEstColumn.ColumnName)
                Me(Me.dt750_078.ImpEstColumn) = objField
            End Set
        End Property

        ''' <summary>
        ''' Same as the Reddito overload, for the ImpEst column.
        ''' </summary>
        Public ReadOnly Property ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Dim objField As Object
                objField = Me(Me.dt750_078.ImpEstColumn)
                Dim lngRet As Long = MyBase.GetFieldlong(objField, Me.dt750_078.ImpEstColumn.ColumnName, bolNegative)
                Me(Me.dt750_078.ImpEstColumn) = objField
                Return lngRet
            End Get
        End Property

        Public Property StabOrg() As String
            Get
                Dim objField As Object
                objField = Me(Me.dt750_078.StabOrgColumn)
                Dim strRet As String = MyBase.GetFieldString(objField, Me.dt750_078.StabOrgColumn.ColumnName)
                Me(Me.dt750_078.StabOrgColumn) = objField
                Return strRet
            End Get
            Set(ByVal Value As String)
                Dim objField As Object
                objField = Me(Me.dt750_078.StabOrgColumn)
                MyBase.SetField(objField, Value, Me.dt750_078.StabOrgColumn.ColumnName)
                Me(Me.dt750_078.StabOrgColumn) = objField
            End Set
        End Property

        ''' <summary>
        ''' Fourth key column. Values longer than three characters throw on assignment.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Dim objField As Object
                objField = Me(Me.dt750_078.Sys_NumArcColumn)
                Dim strRet As String = MyBase.GetFieldString(objField, Me.dt750_078.Sys_NumArcColumn.ColumnName)
                Me(Me.dt750_078.Sys_NumArcColumn) = objField
                Return strRet
            End Get
            Set(ByVal Value As String)
                Dim objField As Object
                objField = Me(Me.dt750_078.Sys_NumArcColumn)
                MyBase.SetField(objField, Value, Me.dt750_078.Sys_NumArcColumn.ColumnName)
                Me(Me.dt750_078.Sys_NumArcColumn) = objField
            End Set
        End Property

        ''' <summary>
        ''' Setting this replaces the auto-assigned value, and the unique constraint rejects any
        ''' value whose five key values already exist in the table.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Dim objField As Object
                objField = Me(Me.dt750_078.Sys_IdentityColumn)
                Dim intRet As Integer = MyBase.GetFieldInt(objField, Me.dt750_078.Sys_IdentityColumn.ColumnName)
                Me(Me.dt750_078.Sys_IdentityColumn) = objField
                Return intRet
            End Get
            Set(ByVal Value As Integer)
                Dim objField As Object
                objField = Me(Me.dt750_078.Sys_IdentityColumn)
                MyBase.SetField(objField, Value, Me.dt750_078.Sys_IdentityColumn.ColumnName)
                Me(Me.dt750_078.Sys_IdentityColumn) = objField
            End Set
        End Property

        ''' <summary>
        ''' Must be set before the row is added, because the column allows no null and has no
        ''' default.
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                Dim objField As Object
                objField = Me(Me.dt750_078.Sys_NumDicColumn)
                Dim intRet As Integer = MyBase.GetFieldInt(objField, Me.dt750_078.Sys_NumDicColumn.ColumnName)
                Me(Me.dt750_078.Sys_NumDicColumn) = objField
                Return intRet
            End Get
            Set(ByVal Value As Integer)
                Dim objField As Object
                objField = Me(Me.dt750_078.Sys_NumDicColumn)
                MyBase.SetField(objField, Value, Me.dt750_078.Sys_NumDicColumn.ColumnName)
                Me(Me.dt750_078.Sys_NumDicColumn) = objField
            End Set
        End Property

    End Class

End Class
