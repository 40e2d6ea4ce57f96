' Defines a typed ADO.NET DataSet that holds one table, "750_292", with sixteen columns and a
' five-column primary key, plus a typed row class whose properties read and write each column. A
' DataSet can be built in two ways: the default constructor creates the schema in code through
' InitClass, while the serialization constructor rebuilds it from an XML schema and then merges
' that schema in. Neither the DataSet nor the table can use its cached column or table fields
' until either InitClass or InitVars has run, so every path that creates tables without InitClass
' (deserialization, Clone) ends with InitVars. The row properties do not touch the column values
' directly; each one goes through the base-class helpers, passing the column name.
Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System
Imports System.Data

''' <summary>
''' Serializable works together with the protected constructor below, which receives the schema and
''' data written at serialization time.
''' </summary>
<System.Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_292
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    ''' <summary>
    ''' Cached typed reference to the single table, set by InitClass or InitVars; it stays Nothing
    ''' when a deserialized schema has no table named "750_292".
    ''' </summary>
    Private dt750_292 As _750_292DataTable


    ''' <summary>
    ''' Builds the schema entirely from code, with no external input.
    ''' </summary>
    Sub New()

        InitClass()

    End Sub

    ''' <summary>
    ''' Deserialization constructor: the typed table is created empty and takes its columns from the
    ''' stored schema, not from InitClass.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)

        ' SerializationInfo.GetValue throws if no "XmlSchema" entry was stored, so a stored
        ' Nothing is the only case the check below handles.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)


        ' With no schema, the Else branch falls back to the code-built schema before the row data
        ' is read.
        If Not (strSchema Is Nothing) Then

            ' A temporary DataSet parses the schema so that its table definitions can be copied
            ' into this typed instance.
            Dim ds As System.Data.DataSet = New System.Data.DataSet

            ' Only the schema is read here; rows are filled later by GetSerializationData.
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))


            ' Only the table named "750_292" is wrapped in the typed class; any other table in the
            ' schema arrives through Merge as a plain DataTable.
            If Not (ds.Tables("750_292") Is Nothing) Then

                ' The table constructor used here copies only the name, so the typed table starts
                ' with no columns or constraints.
                Me.Tables.Add(New _750_292DataTable(ds.Tables("750_292")))

            End If


            ' Name and constraint checking are taken from the stored schema rather than from the
            ' values InitClass would set.
            Me.DataSetName = ds.DataSetName

            Me.EnforceConstraints = ds.EnforceConstraints

            ' MissingSchemaAction.Add adds the columns and constraints of the parsed table to the
            ' typed table of the same name, and adds any other tables whole.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)

            ' InitVars must run after the Merge, because this typed table was built without
            ' InitClass and gets bridator columns only from the merged schema. Until then bridator column
            ' fields are Nothing, and every row property would fail.
            InitVars()

        Else

            ' Same result as the default constructor.
            InitClass()

        End If

        ' Reads the serialized row data into the tables that the schema steps above have just
        ' defined.
        Me.GetSerializationData(info, context)

    End Sub

    ''' <summary>
    ''' Re-points the cached table field, and through the table's own InitVars its column fields, at
    ''' whatever table named "750_292" is present. A table of that name that is a plain DataTable
    ''' would make the cast throw; a missing one leaves the field Nothing.
    ''' </summary>
    Friend Sub InitVars()

        dt750_292 = CType(Me.Tables("750_292"), _750_292DataTable)

        ' Guard for a schema that had no "750_292" table, so nothing is called on Nothing.
        If Not (dt750_292 Is Nothing) Then
            dt750_292.InitVars()
        End If

    End Sub

    ''' <summary>
    ''' Code-built schema: sets the DataSet name, turns on constraint checking and adds one freshly
    ''' built typed table.
    ''' </summary>
    Private Sub InitClass()

        Me.DataSetName = "ds750_292"

        ' With EnforceConstraints True, the table's unique constraint and non-null columns are
        ' checked when a row is added or changed.
        Me.EnforceConstraints = True


        ' The parameterless table constructor runs the table's InitClass, so the columns and
        ' constraint exist before the table is added.
        dt750_292 = New _750_292DataTable
        Me.Tables.Add(dt750_292)

    End Sub

    ''' <summary>
    ''' Returning False stops the Tables collection from being persisted as a property, because
    ''' construction already rebuilds it.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean

        Return False

    End Function

    ''' <summary>
    ''' The DataSet defines no relations, so there is nothing to persist here either.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean

        Return False

    End Function

    ''' <summary>
    ''' Returns the first table whose runtime type is exactly objtype; a derived type does not
    ''' match, because Type objects are compared for equality. For example,
    ''' GetType(_750_292DataTable) returns the typed table, and any type with no table of that exact
    ''' type returns Nothing.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase

        Dim objTable As System.Data.DataTable

        For Each objTable In Tables

            If Object.Equals(objTable.GetType(), objtype) Then

                Return CType(objTable, Bridator.Framework.Base.Serv_DefBase.DataTableBase)

            End If

        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Returns the cached field, so it is only as current as the last InitClass or InitVars call.
    ''' </summary>
    Public ReadOnly Property _750_292() As _750_292DataTable

        Get

            Return dt750_292

        End Get

    End Property

    ''' <summary>
    ''' The base Clone copies the schema into a new instance of this class; InitVars then makes the
    ''' copy's cached fields refer to the copy's own table instead of being left unset.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet

        Dim cln As ds750_292 = CType(MyBase.Clone, ds750_292)
        cln.InitVars()
        Return cln

    End Function

    ''' <summary>
    ''' Typed table: the column fields give direct access without name lookups, and rows are
    ''' produced as _750_292Row through NewRowFromBuilder.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
Public Class _750_292DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable


        ''' <summary>
        ''' The sixteen column fields are Nothing until InitClass creates the columns or InitVars
        ''' finds them by name.
        ''' </summary>
        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        Private dcChiavePadreDic As System.Data.DataColumn
        Private dcChiavePadreCustom As System.Data.DataColumn
        Private dcChiaveCustom As System.Data.DataColumn
        Private dcChiaveMov As System.Data.DataColumn
        Private dcCodReg As System.Data.DataColumn
        Private dcCodDeduz As System.Data.DataColumn
        Private dcCodDetr As System.Data.DataColumn
        Private dcCodCred As System.Data.DataColumn
        Private dcDedDetrReg As System.Data.DataColumn
        Private dcSys_NumArc As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
        Private dcSys_NumDic As System.Data.DataColumn


        ''' <summary>
        ''' Used by the DataSet's InitClass and by the framework when it needs a fresh table; this
        ''' is the only constructor that builds columns and the key constraint.
        ''' </summary>
        Friend Sub New()

            MyBase.New("750_292")

            InitClass()


            ' The same five base-class settings are assigned in both constructors, so a table
            ' rebuilt from a schema carries the same settings as one built in code.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0

            Me.ProgramNs = "obbedor"

        End Sub

        ''' <summary>
        ''' Used on the deserialization path; only the name of the given table is used, and its
        ''' columns, constraints and rows are not copied here. Columns arrive later through the
        ''' DataSet's Merge, followed by InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As System.Data.DataTable)

            MyBase.New(table.TableName)

            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0

            Me.ProgramNs = "obbedor"

        End Sub

        ''' <summary>
        ''' Columns are looked up by name, and a missing column leaves bridator field Nothing. This must
        ''' run after the columns exist.
        ''' </summary>
        Friend Sub InitVars()

            dcFLAG = MyBase.Columns("FLAG")
            dcDatVar = MyBase.Columns("DatVar")
            dcOraVar = MyBase.Columns("OraVar")
            dcFlagEdit = MyBase.Columns("FlagEdit")
            dcChiavePadreDic = MyBase.Columns("ChiavePadreDic")
            dcChiavePadreCustom = MyBase.Columns("ChiavePadreCustom")
            dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            dcChiaveMov = MyBase.Columns("ChiaveMov")
            dcCodReg = MyBase.Columns("CodReg")
            dcCodDeduz = MyBase.Columns("CodDeduz")
            dcCodDetr = MyBase.Columns("CodDetr")
            dcCodCred = MyBase.Columns("CodCred")
            dcDedDetrReg = MyBase.Columns("DedDetrReg")
            dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            dcSys_Identity = MyBase.Columns("Sys_Identity")
            dcSys_NumDic = MyBase.Columns("Sys_NumDic")

        End Sub

        ''' <summary>
        ''' Adding the columns in this order sets their ordinals from 0 (FLAG) to 15 (Sys_NumDic),
        ''' which is the order used by positional access and by the row enumerator's rows.
        ''' </summary>
        Private Sub InitClass()

            ' MaxLength is checked whenever a value is stored: FLAG accepts at most one character,
            ' so storing "AB" raises an ArgumentException.
            dcFLAG = New System.Data.DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            MyBase.Columns.Add(dcFLAG)
            ' DatVar accepts up to six characters and OraVar (below) up to four.
            dcDatVar = New System.Data.DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            MyBase.Columns.Add(dcDatVar)
            dcOraVar = New System.Data.DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            MyBase.Columns.Add(dcOraVar)
            dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(dcFlagEdit)
            dcChiavePadreDic = New System.Data.DataColumn("ChiavePadreDic", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreDic.MaxLength = 4
            ' Four columns get a "PK" extended property; each of the four is also one of the key
            ' columns in the unique constraint at the end of this method.
            dcChiavePadreDic.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreDic)
            dcChiavePadreCustom = New System.Data.DataColumn("ChiavePadreCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiavePadreCustom.MaxLength = 3
            dcChiavePadreCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiavePadreCustom)
            dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveCustom)
            ' ChiaveMov is the fourth key column and, like ChiavePadreDic, holds up to four
            ' characters.
            dcChiaveMov = New System.Data.DataColumn("ChiaveMov", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcChiaveMov.MaxLength = 4
            dcChiaveMov.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(dcChiaveMov)
            ' The three columns below CodReg each allow five characters, and CodReg allows two.
            dcCodReg = New System.Data.DataColumn("CodReg", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodReg.MaxLength = 2
            MyBase.Columns.Add(dcCodReg)
            dcCodDeduz = New System.Data.DataColumn("CodDeduz", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodDeduz.MaxLength = 5
            MyBase.Columns.Add(dcCodDeduz)
            dcCodDetr = New System.Data.DataColumn("CodDetr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodDetr.MaxLength = 5
            MyBase.Columns.Add(dcCodDetr)
            dcCodCred = New System.Data.DataColumn("CodCred", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcCodCred.MaxLength = 5
            MyBase.Columns.Add(dcCodCred)
            ' The only Int64 column; numeric columns have no MaxLength.
            dcDedDetrReg = New System.Data.DataColumn("DedDetrReg", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(dcDedDetrReg)
            ' Sys_NumArc is the fifth column of the unique key but has no "PK" extended property.
            dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(dcSys_NumArc)
            ' AutoIncrement with seed 1 and step 1 gives the first new row 1, the second 2, and so
            ' on; NewRow assigns the value, so it never stays DBNull.
            dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            MyBase.Columns.Add(dcSys_Identity)
            ' Sys_NumDic has no default and does not allow DBNull, so it must be set on every new
            ' row before Add_750_292Row, or adding fails.
            dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(dcSys_NumDic)
            ' The True argument makes this constraint the table's primary key, which Rows.Find in
            ' FindByKey depends on and which makes all five columns non-nullable. Two rows with
            ' the same five values, e.g. both ("A","B","C","D","001"), cannot both be in the table
            ' while constraints are enforced.
            Me.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_292", New System.Data.DataColumn() {dcChiavePadreDic, dcChiavePadreCustom, dcChiaveCustom, dcChiaveMov, dcSys_NumArc}, True))

        End Sub

        ''' <summary>
        ''' Each of the column accessors from here down returns its cached field; it is Nothing if
        ''' InitVars ran on a table that lacks a column of that name.
        ''' </summary>
        Public ReadOnly Property FLAGColumn() As System.Data.DataColumn

            Get

                Return dcFLAG

            End Get

        End Property

        Public ReadOnly Property DatVarColumn() As System.Data.DataColumn

            Get

                Return dcDatVar

            End Get

        End Property

        Public ReadOnly Property OraVarColumn() As System.Data.DataColumn

            Get

                Return dcOraVar

            End Get

        End Property

        Public ReadOnly Property FlagEditColumn() As System.Data.DataColumn

            Get

                Return dcFlagEdit

            End Get

        End Property

        Public ReadOnly Property ChiavePadreDicColumn() As System.Data.DataColumn

            Get

                Return dcChiavePadreDic

            End Get

        End Property

        Public ReadOnly Property ChiavePadreCustomColumn() As System.Data.DataColumn

            Get

                Return dcChiavePadreCustom

            End Get

        End Property

        Public ReadOnly Property ChiaveCustomColumn() As System.Data.DataColumn

            Get

                Return dcChiaveCustom

            End Get

        End Property

        Public ReadOnly Property ChiaveMovColumn() As System.Data.DataColumn

            Get

                Return dcChiaveMov

            End Get

        End Property

        Public ReadOnly Property CodRegColumn() As System.Data.DataColumn

            Get

                Return dcCodReg

            End Get

        End Property

        Public ReadOnly Property CodDeduzColumn() As System.Data.DataColumn

            Get

                Return dcCodDeduz

            End Get

        End Property

        Public ReadOnly Property CodDetrColumn() As System.Data.DataColumn

            Get

                Return dcCodDetr

            End Get

        End Property

        Public ReadOnly Property CodCredColumn() As System.Data.DataColumn

            Get

                Return dcCodCred

            End Get

        End Property

        Public ReadOnly Property DedDetrRegColumn() As System.Data.DataColumn

            Get

                Return dcDedDetrReg

            End Get

        End Property

        Public ReadOnly Property Sys_NumArcColumn() As System.Data.DataColumn

            Get

                Return dcSys_NumArc

            End Get

        End Property

        Public ReadOnly Property Sys_IdentityColumn() As System.Data.DataColumn

            Get

                Return dcSys_Identity

            End Get

        End Property

        Public ReadOnly Property Sys_NumDicColumn() As System.Data.DataColumn

            Get

                Return dcSys_NumDic

            End Get

        End Property

        ''' <summary>
        ''' Counts every row in the collection, including rows that are marked deleted but whose
        ''' changes have not yet been accepted.
        ''' </summary>
        Public ReadOnly Property Count() As Integer

            Get

                Return MyBase.Rows.Count

            End Get

        End Property

        ''' <summary>
        ''' Casts the row at the given position; an index outside 0 to Count - 1 throws instead of
        ''' returning Nothing.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_292Row

            Get

                Return CType(MyBase.Rows(index), _750_292Row)

            End Get

        End Property

        ''' <summary>
        ''' The base Clone copies only the structure; InitVars is needed so the copy's column fields
        ''' point at the copy's own columns.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable

            Dim cln As _750_292DataTable = CType(MyBase.Clone, _750_292DataTable)

            cln.InitVars()

            Return cln

        End Function

        ''' <summary>
        ''' The row is created detached and with its Sys_Identity already numbered; it joins the
        ''' table only through Add_750_292Row.
        ''' </summary>
        Public Function New_750_292Row() As _750_292Row

            Return CType(MyBase.NewRow, _750_292Row)

        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection entirely, so unlike Delete it leaves no
        ''' deleted row behind for a later update to find.
        ''' </summary>
        Public Sub Remove_750_292Row(ByVal row As _750_292Row)

            MyBase.Rows.Remove(row)

        End Sub

        ''' <summary>
        ''' Adding a row checks the key constraint and the non-null columns, so a duplicate key or
        ''' an unset Sys_NumDic throws here.
        ''' </summary>
        Public Sub Add_750_292Row(ByVal row As _750_292Row)

            MyBase.Rows.Add(row)

        End Sub

        ''' <summary>
        ''' Enumerates the underlying rows, which lets For Each loop over the table directly;
        ''' deleted rows are included.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator

            Return MyBase.Rows.GetEnumerator()

        End Function

        ''' <summary>
        ''' The framework calls this for every new row, and it is what makes NewRow, Rows.Add and
        ''' Find return _750_292Row instances.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow

            Return New _750_292Row(builder)

        End Function

        ''' <summary>
        ''' Tells the framework which row type to expect, matching NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type

            Return GetType(_750_292Row)

        End Function

        ''' <summary>
        ''' The argument order must match the constraint order (ChiavePadreDic, ChiavePadreCustom,
        ''' ChiaveCustom, ChiaveMov, Sys_NumArc). Nothing is returned when no row matches, and
        ''' Rows.Find throws if the table has no primary key.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadreDic As System.String, ByVal ChiavePadreCustom As System.String, ByVal ChiaveCustom As System.String, ByVal ChiaveMov As System.String, ByVal Sys_NumArc As System.String) As _750_292Row

            Return CType(MyBase.Rows.Find(New Object() {ChiavePadreDic, ChiavePadreCustom, ChiaveCustom, ChiaveMov, Sys_NumArc}), _750_292Row)

        End Function

    End Class

    ''' <summary>
    ''' Typed row: every property follows the same three steps of reading the raw value, passing it
    ''' to a base-class helper with the column name, and writing it back.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
        Public Class _750_292Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


        ''' <summary>
        ''' Owning table, used to reach the column fields; it is cast once, so rows only work inside
        ''' a _750_292DataTable.
        ''' </summary>
        Private dt750_292 As _750_292DataTable


        ''' <summary>
        ''' Called only by NewRowFromBuilder, through the row builder, at which point Me.Table is
        ''' already set.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)

            MyBase.New(rb)

            ' The owning table is cached once, and each property uses it to reach bridator column.
            dt750_292 = CType(Me.Table, _750_292DataTable)

        End Sub

        ''' <summary>
        ''' Reading a row marked deleted throws at the raw read. Because the getter stores objvalue
        ''' back through the row's indexer, a read also goes through a column assignment, with its
        ''' column-change events and checks.
        ''' </summary>
        Public Property FLAG() As String

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.FLAGColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.String = MyBase.GetFieldString(objvalue, dt750_292.FLAGColumn.ColumnName)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get
            Set(ByVal Value As String)

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.FLAGColumn

                objvalue = MyBase.Item(dc)

                MyBase.SetField(objvalue, Value, dt750_292.FLAGColumn.ColumnName)

                MyBase.Item(dc) = objvalue

            End Set
        End Property

        ''' <summary>
        ''' Same read-helper-write pattern; the stored value is checked against DatVar's
        ''' six-character limit when written back.
        ''' </summary>
        Public Property DatVar() As String

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.DatVarColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.String = MyBase.GetFieldString(objvalue, dt750_292.DatVarColumn.ColumnName)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get
            Set(ByVal Value As String)

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.DatVarColumn

                objvalue = MyBase.Item(dc)

                MyBase.SetField(objvalue, Value, dt750_292.DatVarColumn.ColumnName)

                MyBase.Item(dc) = objvalue

            End Set
        End Property

        ''' <summary>
        ''' OraVar follows the same pattern, with a four-character limit checked on write-back.
        ''' </summary>
        Public Property OraVar() As String

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.OraVarColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.String = MyBase.GetFieldString(objvalue, dt750_292.OraVarColumn.ColumnName)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get
            Set(ByVal Value As String)

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.OraVarColumn

                objvalue = MyBase.Item(dc)

                MyBase.SetField(objvalue, Value, dt750_292.OraVarColumn.ColumnName)

                MyBase.Item(dc) = objvalue

            End Set
        End Property

        ''' <summary>
        ''' FlagEdit allows one character, like FLAG.
        ''' </summary>
        Public Property FlagEdit() As String

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.FlagEditColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.String = MyBase.GetFieldString(objvalue, dt750_292.FlagEditColumn.ColumnName)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get
            Set(ByVal Value As String)

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.FlagEditColumn

                objvalue = MyBase.Item(dc)

                MyBase.SetField(objvalue, Value, dt750_292.FlagEditColumn.ColumnName)

                MyBase.Item(dc) = objvalue

            End Set
        End Property

        ''' <summary>
        ''' First key column: a value that duplicates another row's full key is rejected when it is
        ''' written back, if the row is already in the table.
        ''' </summary>
        Public Property ChiavePadreDic() As String

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.ChiavePadreDicColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.String = MyBase.GetFieldString(objvalue, dt750_292.ChiavePadreDicColumn.ColumnName)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get
            Set(ByVal Value As String)

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.ChiavePadreDicColumn

                objvalue = MyBase.Item(dc)

                MyBase.SetField(objvalue, Value, dt750_292.ChiavePadreDicColumn.ColumnName)

                MyBase.Item(dc) = objvalue

            End Set
        End Property

        ''' <summary>
        ''' Second key column, limited to three characters.
        ''' </summary>
        Public Property ChiavePadreCustom() As String

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.ChiavePadreCustomColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.String = MyBase.GetFieldString(objvalue, dt750_292.ChiavePadreCustomColumn.ColumnName)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get
            Set(ByVal Value As String)

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.ChiavePadreCustomColumn

                objvalue = MyBase.Item(dc)

                MyBase.SetField(objvalue, Value, dt750_292.ChiavePadreCustomColumn.ColumnName)

                MyBase.Item(dc) = objvalue

            End Set
        End Property

        ''' <summary>
        ''' Third key column, also limited to three characters.
        ''' </summary>
        Public Property ChiaveCustom() As String

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.ChiaveCustomColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.String = MyBase.GetFieldString(objvalue, dt750_292.ChiaveCustomColumn.ColumnName)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get
            Set(ByVal Value As String)

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.ChiaveCustomColumn

                objvalue = MyBase.Item(dc)

                MyBase.SetField(objvalue, Value, dt750_292.ChiaveCustomColumn.ColumnName)

                MyBase.Item(dc) = objvalue

            End Set
        End Property

        ''' <summary>
        ''' Fourth key column, limited to four characters.
        ''' </summary>
        Public Property ChiaveMov() As String

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.ChiaveMovColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.String = MyBase.GetFieldString(objvalue, dt750_292.ChiaveMovColumn.ColumnName)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get
            Set(ByVal Value As String)

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.ChiaveMovColumn

                objvalue = MyBase.Item(dc)

                MyBase.SetField(objvalue, Value, dt750_292.ChiaveMovColumn.ColumnName)

                MyBase.Item(dc) = objvalue

            End Set
        End Property

        ''' <summary>
        ''' CodReg, limited to two characters.
        ''' </summary>
        Public Property CodReg() As String

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.CodRegColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.String = MyBase.GetFieldString(objvalue, dt750_292.CodRegColumn.ColumnName)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get
            Set(ByVal Value As String)

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.CodRegColumn

                objvalue = MyBase.Item(dc)

                MyBase.SetField(objvalue, Value, dt750_292.CodRegColumn.ColumnName)

                MyBase.Item(dc) = objvalue

            End Set
        End Property

        ''' <summary>
        ''' CodDeduz, CodDetr and CodCred all use the same pattern with a five-character limit.
        ''' </summary>
        Public Property CodDeduz() As String

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.CodDeduzColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.String = MyBase.GetFieldString(objvalue, dt750_292.CodDeduzColumn.ColumnName)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get
            Set(ByVal Value As String)

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.CodDeduzColumn

                objvalue = MyBase.Item(dc)

                MyBase.SetField(objvalue, Value, dt750_292.CodDeduzColumn.ColumnName)

                MyBase.Item(dc) = objvalue

            End Set
        End Property

        Public Property CodDetr() As String

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.CodDetrColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.String = MyBase.GetFieldString(objvalue, dt750_292.CodDetrColumn.ColumnName)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get
            Set(ByVal Value As String)

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.CodDetrColumn

                objvalue = MyBase.Item(dc)

                MyBase.SetField(objvalue, Value, dt750_292.CodDetrColumn.ColumnName)

                MyBase.Item(dc) = objvalue

            End Set
        End Property

        Public Property CodCred() As String

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.CodCredColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.String = MyBase.GetFieldString(objvalue, dt750_292.CodCredColumn.ColumnName)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get
            Set(ByVal Value As String)

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.CodCredColumn

                objvalue = MyBase.Item(dc)

                MyBase.SetField(objvalue, Value, dt750_292.CodCredColumn.ColumnName)

                MyBase.Item(dc) = objvalue

            End Set
        End Property

        ''' <summary>
        ''' Int64 property read through GetFieldlong; the setter passes the Int64 value to the same
        ''' SetField helper the string properties use.
        ''' </summary>
        Public Property DedDetrReg() As System.Int64

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.DedDetrRegColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.Int64 = MyBase.GetFieldlong(objvalue, dt750_292.DedDetrRegColumn.ColumnName)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get
            Set(ByVal Value As System.Int64)

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.DedDetrRegColumn

                objvalue = MyBase.Item(dc)

                MyBase.SetField(objvalue, Value, dt750_292.DedDetrRegColumn.ColumnName)

                MyBase.Item(dc) = objvalue

            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that differs only in passing bolNegative on to GetFieldlong; how that
        ''' flag changes the result is decided in the helper.
        ''' </summary>
        Public ReadOnly Property DedDetrReg(ByVal bolNegative As Boolean) As System.Int64

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.DedDetrRegColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.Int64 = MyBase.GetFieldlong(objvalue, dt750_292.DedDetrRegColumn.ColumnName, bolNegative)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get

        End Property

        ''' <summary>
        ''' Fifth key column, limited to three characters; it takes part in the uniqueness check
        ''' when written back.
        ''' </summary>
        Public Property Sys_NumArc() As String

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.Sys_NumArcColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.String = MyBase.GetFieldString(objvalue, dt750_292.Sys_NumArcColumn.ColumnName)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get
            Set(ByVal Value As String)

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.Sys_NumArcColumn

                objvalue = MyBase.Item(dc)

                MyBase.SetField(objvalue, Value, dt750_292.Sys_NumArcColumn.ColumnName)

                MyBase.Item(dc) = objvalue

            End Set
        End Property

        ''' <summary>
        ''' Normally filled by the auto-increment when the row is created; the setter can replace
        ''' that number.
        ''' </summary>
        Public Property Sys_Identity() As System.Int32

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.Sys_IdentityColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.Int32 = MyBase.GetFieldInt(objvalue, dt750_292.Sys_IdentityColumn.ColumnName)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get
            Set(ByVal Value As System.Int32)

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.Sys_IdentityColumn

                objvalue = MyBase.Item(dc)

                MyBase.SetField(objvalue, Value, dt750_292.Sys_IdentityColumn.ColumnName)

                MyBase.Item(dc) = objvalue

            End Set
        End Property

        ''' <summary>
        ''' Must be set before the row is added, because the column rejects DBNull and has no
        ''' default.
        ''' </summary>
        Public Property Sys_NumDic() As System.Int32

            Get

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.Sys_NumDicColumn

                objvalue = MyBase.Item(dc)

                Dim Result As System.Int32 = MyBase.GetFieldInt(objvalue, dt750_292.Sys_NumDicColumn.ColumnName)

                MyBase.Item(dc) = objvalue

                Return Result

            End Get
            Set(ByVal Value As System.Int32)

                Dim objvalue As Object
                Dim dc As System.Data.DataColumn

                dc = dt750_292.Sys_NumDicColumn

                objvalue = MyBase.Item(dc)

                MyBase.SetField(objvalue, Value, dt750_292.Sys_NumDicColumn.ColumnName)

                MyBase.Item(dc) = objvalue

            End Set
        End Property

    End Class

End Class
