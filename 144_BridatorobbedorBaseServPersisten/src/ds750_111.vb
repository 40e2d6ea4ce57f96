' Defines a typed ADO.NET DataSet that holds one table, 750_111, together with the typed DataTable
' and DataRow classes that describe and expose its columns. The dataset either builds the table
' from code through InitClass or, when deserialized, rebuilds it from an XML schema string carried
' in the SerializationInfo and then binds the cached column fields through InitVars. The table
' class keeps one DataColumn field per column, exposes each through a read-only ...Column
' property, and makes the DataTable machinery create every new row as a _750_111Row. Each row
' property reaches its cell through the owning table's column properties and hands the value and
' the column name to field helpers of the base row class. The column fields have to be bound
' before any row property is used, and each dataset construction path binds them before it
' returns.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Runtime.Serialization
Imports Bridator.Framework.Base.Serv_DefBase


''' <summary>
''' Serializable is paired with the protected (info, context) constructor below, which the formatter
''' calls to rebuild the dataset; DebuggerStepThrough makes the debugger step over the members of
''' this class instead of stopping in them.
''' </summary>
<Serializable(), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ds750_111
    Inherits DataSetBase

    ''' <summary>
    ''' Cached reference to the one typed table, so callers and Clone do not look it up by name each
    ''' time. InitClass sets it to a newly built table and InitVars re-reads it from Tables; it
    ''' stays Nothing when a deserialized schema had no table named 750_111.
    ''' </summary>
    Private dt750_111 As _750_111DataTable

    ' ***************************************************
    '         COSTRUTTORI DELLA CLASSE
    ' ***************************************************
    Public Sub New()
        ' A dataset built in code gets its name, constraint setting and typed table with all
        ' columns from InitClass, so it is usable straight after New.
        InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization path. The structure comes from the XmlSchema entry rather than from
    ''' InitClass, so a schema saved with the data decides which columns the rebuilt table has; when
    ''' there is no schema the dataset falls back to the structure built in code.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)

        ' SerializationInfo.GetValue raises a SerializationException if no XmlSchema entry was
        ' written at all; an entry holding Nothing instead leads to the InitClass branch below.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)

        If strSchema IsNot Nothing Then
            ' A throwaway DataSet is used only to parse the schema; it receives structure from
            ' ReadXmlSchema and never holds rows, so the Merge below copies schema only.
            Dim ds As DataSet = New DataSet()
            ' The schema string is read through a StringReader wrapped in an XmlTextReader;
            ' malformed XML or schema text raises here and the constructor does not complete.
            ds.ReadXmlSchema(New Xml.XmlTextReader(New IO.StringReader(strSchema)))

            ' The typed table is added before the Merge so that the Merge finds a table named
            ' 750_111 already present and fills that typed instance, instead of adding a plain
            ' DataTable that the cast in InitVars could not turn into _750_111DataTable. The table
            ' constructor used here copies only the name, so the table starts without columns.
            If ds.Tables("750_111") IsNot Nothing Then Me.Tables.Add(New _750_111DataTable(ds.Tables("750_111")))

            ' Name and constraint setting are taken from the schema rather than from the values
            ' InitClass would set, so the rebuilt dataset matches what was serialized.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints

            ' MissingSchemaAction.Add lets the Merge add the schema's columns and constraints to
            ' the empty typed table; preserveChanges is False, which matters little here because
            ' the source holds no rows.
            Me.Merge(ds, False, MissingSchemaAction.Add)

            ' InitVars must run after the Merge: before it the typed table has no columns, so
            ' every cached column field would be bound to Nothing and each row property would
            ' fail.
            Me.InitVars()
        Else
            ' Without a schema the dataset is built exactly as by the parameterless constructor.
            Me.InitClass()
        End If

        ' The base class is handed the same info and context after the tables and column fields
        ' are in place, so whatever it restores finds the typed table already bound.
        MyBase.GetSerializationData(info, context)
    End Sub

    ' ***************************************************
    '         PROCEDURE DI INIZIALIZZAZIONE DELL'ACCESSO AL DB
    ' ***************************************************

    Friend Overloads Sub InitVars()
        ' Looked up by name, so the table must be called exactly 750_111. If no such table exists
        ' the cast yields Nothing; if a table of that name is a plain DataTable the cast raises
        ' InvalidCastException.
        Me.dt750_111 = CType(MyBase.Tables("750_111"), _750_111DataTable)

        ' Only a present table has its own column fields bound; an absent table leaves the
        ' dataset's field Nothing and the _750_111 property returns Nothing.
        If Not (Me.dt750_111 Is Nothing) Then Me.dt750_111.InitVars()
    End Sub

    ''' <summary>
    ''' Builds the dataset from code: sets its name and constraint setting, then creates the typed
    ''' table, whose own constructor adds every column and the unique key.
    ''' </summary>
    Private Overloads Sub InitClass()

        MyBase.DataSetName = "ds750_111"
        ' With constraints enforced, the unique key of the table and the non-null columns are
        ' checked as each row is added or changed, not deferred until constraints are switched on
        ' later.
        MyBase.EnforceConstraints = True

        'Definizione della tabella 750_111
        Me.dt750_111 = New _750_111DataTable()
        ' Adding the table makes this dataset its owner; the same table object stays referenced by
        ' the field, so the property and Tables agree.
        MyBase.Tables.Add(Me.dt750_111)

    End Sub

    ' ***************************************************
    '         PROCEDURE OVERRIDE
    ' ***************************************************

    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning False reports that the Tables collection needs no separate persistence; the
        ' table is rebuilt by InitClass or from the serialized schema instead.
        Return False
    End Function

    ''' <summary>
    ''' No relations are defined in this dataset, and False likewise reports nothing to persist for
    ''' the Relations collection.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Finds a table by its exact runtime type. With GetType(_750_111DataTable) it returns the
    ''' 750_111 table; with a base type such as DataTable it returns Nothing, because the comparison
    ''' below is equality and not inheritance.
    ''' </summary>
    Public Function GetTabellaByType(objtype As Type) As DataTableBase
        For Each dt As DataTable In Tables
            ' Type equality, so a subclass or base class of the requested type never matches; the
            ' first table whose type is equal wins.
            If dt.GetType = objtype Then
                ' The match is cast to DataTableBase; asking for a DataTable type that does not
                ' derive from DataTableBase makes this cast raise instead of returning Nothing.
                Return CType(dt, DataTableBase)
            End If
        Next
        ' Reached when no table has exactly the requested type, including the case of an empty
        ' Tables collection.
        Return Nothing
    End Function

    ' ***************************************************
    '         PROPRIETA'
    ' ***************************************************
    Public ReadOnly Property _750_111() As _750_111DataTable
        Get
            ' Returns the cached field, not a fresh lookup, so it is Nothing when a deserialized
            ' schema lacked the table, and it points to the clone's own table after Clone because
            ' Clone rebinds through InitVars.
            Return Me.dt750_111
        End Get
    End Property

    ' ***************************************************
    '         METODI PUBBLICI
    ' ***************************************************
    Public Overrides Function Clone() As DataSet
        ' MyBase.Clone produces a new instance with bridator own tables. InitVars rebinds the cached
        ' field to the clone's table, so the clone never hands out a table it does not contain.
        Dim cln As ds750_111 = CType(MyBase.Clone, ds750_111)
        cln.InitVars()
        Return cln
    End Function

    ' ***************************************************
    '         DEFINIZIONE DELLE CLASSI TableDataTable E TableRow
    ' ***************************************************

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_111DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' One cached DataColumn per table column. InitClass creates and fills them when the table
        ''' is built in code; InitVars binds them by name when the columns came from elsewhere. The
        ''' ...Column properties and, through them, every row property read these fields.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        Private dcChiavePadre As DataColumn
        Private dcChiaveCustom As DataColumn
        Private dcCalc_RJ As DataColumn
        Private dcCodFisCont As DataColumn
        Private dcJ8 As DataColumn
        Private dcJ9PlusEst As DataColumn
        Private dcJ9Plusv As DataColumn
        Private dcJ9 As DataColumn
        Private dcJ10 As DataColumn
        Private dcJ11 As DataColumn
        Private dcJ12 As DataColumn
        Private dcJ14Flag As DataColumn
        Private dcJ14PerLim As DataColumn
        Private dcJ14PerPiena As DataColumn
        Private dcJ14 As DataColumn
        Private dcJ15ACE As DataColumn
        Private dcJ15 As DataColumn
        Private dcJ16 As DataColumn
        Private dcJ17 As DataColumn
        Private dcJ18c1 As DataColumn
        Private dcJ18c2 As DataColumn
        Private dcJ18c3 As DataColumn
        Private dcJ19Civ_Ini As DataColumn
        Private dcJ19Civ_Inc As DataColumn
        Private dcJ19Civ_Dec As DataColumn
        Private dcJ19Civ_Fin As DataColumn
        Private dcJ19Fis_Ini As DataColumn
        Private dcJ19Fis_Inc As DataColumn
        Private dcJ19Fis_Dec As DataColumn
        Private dcJ19Fis_Fin As DataColumn
        Private dcJ20Civ_Ini As DataColumn
        Private dcJ20Civ_Inc As DataColumn
        Private dcJ20Civ_Dec As DataColumn
        Private dcJ20Civ_Fin As DataColumn
        Private dcJ20Fis_Ini As DataColumn
        Private dcJ20Fis_Inc As DataColumn
        Private dcJ20Fis_Dec As DataColumn
        Private dcJ20Fis_Fin As DataColumn
        Private dcJ21Civ_Ini As DataColumn
        Private dcJ21Civ_Inc As DataColumn
        Private dcJ21Civ_Dec As DataColumn
        Private dcJ21Civ_Fin As DataColumn
        Private dcJ21Fis_Ini As DataColumn
        Private dcJ21Fis_Inc As DataColumn
        Private dcJ21Fis_Dec As DataColumn
        Private dcJ21Fis_Fin As DataColumn
        Private dcNumMod_I As DataColumn
        Private dcJ13Flag_Ires As DataColumn
        Private dcJ13_Ires As DataColumn
        Private dcJ14Flag_Ires As DataColumn
        Private dcJ14PerLim_Ires As DataColumn
        Private dcJ14PerPiena_Ires As DataColumn
        Private dcJ14_Ires As DataColumn
        Private dcJ15ACE_Ires As DataColumn
        Private dcJ15_Ires As DataColumn
        ''' <summary>
        ''' These four fields cover the columns that InitClass gives special treatment: a
        ''' one-character string, a three-character key part, an auto-increment number and a
        ''' required number.
        ''' </summary>
        Private dcForzaQuadro As DataColumn
        Private dcSys_NumArc As DataColumn
        Private dcSys_Identity As DataColumn
        Private dcSys_NumDic As DataColumn

        ''' <summary>
        ''' Builds the table from code: the base receives the table name, InitClass adds all columns
        ''' and the unique key, and then the base-class settings are assigned.
        ''' </summary>
        Friend Sub New()
            ' The name 750_111 is the key by which the dataset finds this table in InitVars and in
            ' the deserialization path, so it must stay identical in all three places.
            MyBase.New("750_111")

            ' Columns are created before the settings below, so the column fields are already
            ' bound when the constructor returns.
            Me.InitClass()

            ' These five settings are base-class members whose use is not visible here; the values
            ' are the same literals as in the other constructor, so a change has to be made in
            ' both.
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Used when the structure comes from a schema: only the name of the given table is taken,
        ''' its columns and rows are not copied, and InitClass is not called, so the column fields
        ''' stay Nothing until InitVars runs.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)

            ' Same settings as the parameterless constructor, assigned here because this path
            ' skips it.
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ' ***************************************************
        '         PROCEDURE DI INIZIALIZZAZIONE DELL'ACCESSO AL DB
        ' ***************************************************
        Friend Sub InitVars()
            ' Each lookup is by name. A column missing from the table leaves bridator field Nothing
            ' instead of raising an error here, and the failure surfaces later at the matching
            ' property.
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcCalc_RJ = MyBase.Columns("Calc_RJ")
            Me.dcCodFisCont = MyBase.Columns("CodFisCont")
            Me.dcJ8 = MyBase.Columns("J8")
            Me.dcJ9PlusEst = MyBase.Columns("J9PlusEst")
            Me.dcJ9Plusv = MyBase.Columns("J9Plusv")
            Me.dcJ9 = MyBase.Columns("J9")
            Me.dcJ10 = MyBase.Columns("J10")
            Me.dcJ11 = MyBase.Columns("J11")
            Me.dcJ12 = MyBase.Columns("J12")
            Me.dcJ14Flag = MyBase.Columns("J14Flag")
            Me.dcJ14PerLim = MyBase.Columns("J14PerLim")
            Me.dcJ14PerPiena = MyBase.Columns("J14PerPiena")
            Me.dcJ14 = MyBase.Columns("J14")
            Me.dcJ15ACE = MyBase.Columns("J15ACE")
            Me.dcJ15 = MyBase.Columns("J15")
            Me.dcJ16 = MyBase.Columns("J16")
            Me.dcJ17 = MyBase.Columns("J17")
            Me.dcJ18c1 = MyBase.Columns("J18c1")
            Me.dcJ18c2 = MyBase.Columns("J18c2")
            Me.dcJ18c3 = MyBase.Columns("J18c3")
            Me.dcJ19Civ_Ini = MyBase.Columns("J19Civ_Ini")
            Me.dcJ19Civ_Inc = MyBase.Columns("J19Civ_Inc")
            Me.dcJ19Civ_Dec = MyBase.Columns("J19Civ_Dec")
            Me.dcJ19Civ_Fin = MyBase.Columns("J19Civ_Fin")
            Me.dcJ19Fis_Ini = MyBase.Columns("J19Fis_Ini")
            Me.dcJ19Fis_Inc = MyBase.Columns("J19Fis_Inc")
            Me.dcJ19Fis_Dec = MyBase.Columns("J19Fis_Dec")
            Me.dcJ19Fis_Fin = MyBase.Columns("J19Fis_Fin")
            Me.dcJ20Civ_Ini = MyBase.Columns("J20Civ_Ini")
            Me.dcJ20Civ_Inc = MyBase.Columns("J20Civ_Inc")
            Me.dcJ20Civ_Dec = MyBase.Columns("J20Civ_Dec")
            Me.dcJ20Civ_Fin = MyBase.Columns("J20Civ_Fin")
            Me.dcJ20Fis_Ini = MyBase.Columns("J20Fis_Ini")
            Me.dcJ20Fis_Inc = MyBase.Columns("J20Fis_Inc")
            Me.dcJ20Fis_Dec = MyBase.Columns("J20Fis_Dec")
            Me.dcJ20Fis_Fin = MyBase.Columns("J20Fis_Fin")
            Me.dcJ21Civ_Ini = MyBase.Columns("J21Civ_Ini")
            Me.dcJ21Civ_Inc = MyBase.Columns("J21Civ_Inc")
            Me.dcJ21Civ_Dec = MyBase.Columns("J21Civ_Dec")
            Me.dcJ21Civ_Fin = MyBase.Columns("J21Civ_Fin")
            Me.dcJ21Fis_Ini = MyBase.Columns("J21Fis_Ini")
            Me.dcJ21Fis_Inc = MyBase.Columns("J21Fis_Inc")
            Me.dcJ21Fis_Dec = MyBase.Columns("J21Fis_Dec")
            Me.dcJ21Fis_Fin = MyBase.Columns("J21Fis_Fin")
            Me.dcNumMod_I = MyBase.Columns("NumMod_I")
            Me.dcJ13Flag_Ires = MyBase.Columns("J13Flag_Ires")
            Me.dcJ13_Ires = MyBase.Columns("J13_Ires")
            Me.dcJ14Flag_Ires = MyBase.Columns("J14Flag_Ires")
            Me.dcJ14PerLim_Ires = MyBase.Columns("J14PerLim_Ires")
            Me.dcJ14PerPiena_Ires = MyBase.Columns("J14PerPiena_Ires")
            Me.dcJ14_Ires = MyBase.Columns("J14_Ires")
            Me.dcJ15ACE_Ires = MyBase.Columns("J15ACE_Ires")
            Me.dcJ15_Ires = MyBase.Columns("J15_Ires")
            ' The last three lookups bind the columns that make up most of the unique key together
            ' with ChiavePadre and ChiaveCustom, and the two required system numbers.
            Me.dcForzaQuadro = MyBase.Columns("ForzaQuadro")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

        ''' <summary>
        ''' Creates every column in a fixed order, sets type, maximum length and null rules, adds
        ''' each to the table, and finally adds the unique key over three of them. The column order
        ''' here is the order of Columns and of any untyped positional access.
        ''' </summary>
        Private Sub InitClass()
            ' String columns carry a MaxLength; a value longer than it raises an ArgumentException
            ' when stored. FLAG, for example, accepts "A" but rejects "AB".
            Me.dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            MyBase.Columns.Add(Me.dcFLAG)
            ' DatVar holds at most six characters and OraVar at most four, so a value such as
            ' "12345678" is rejected by DatVar and "12345" by OraVar.
            Me.dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            MyBase.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            MyBase.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            MyBase.Columns.Add(Me.dcFlagEdit)
            ' ChiavePadre holds at most four characters and is the first column of the unique key
            ' added at the end of this method.
            Me.dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadre.MaxLength = 4
            ' The PK marker is stored in ExtendedProperties, a free-form bag that ADO.NET itself
            ' does not act on; it is separate from the unique constraint, which is what actually
            ' enforces uniqueness and lets FindByKey work.
            Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiavePadre)
            ' ChiaveCustom, at most three characters, is the second key column and carries the
            ' same PK marker; Sys_NumArc, the third key column, is added further down without that
            ' marker.
            Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            MyBase.Columns.Add(Me.dcChiaveCustom)
            ' Calc_RJ is a 16-bit column; its row setter accepts only 0 and 1, but the column
            ' itself would hold any Int16 written directly through the row indexer.
            Me.dcCalc_RJ = New DataColumn("Calc_RJ", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcCalc_RJ)
            ' At most eleven characters are stored in CodFisCont; a longer string raises an
            ' ArgumentException on assignment.
            Me.dcCodFisCont = New DataColumn("CodFisCont", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcCodFisCont.MaxLength = 11
            MyBase.Columns.Add(Me.dcCodFisCont)
            ' The numeric J columns are 64-bit integers, so amounts fit without overflow up to
            ' Int64.MaxValue; J18c2 further down is the only Decimal column among them.
            Me.dcJ8 = New DataColumn("J8", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ8)
            Me.dcJ9PlusEst = New DataColumn("J9PlusEst", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ9PlusEst)
            Me.dcJ9Plusv = New DataColumn("J9Plusv", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ9Plusv)
            Me.dcJ9 = New DataColumn("J9", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ9)
            Me.dcJ10 = New DataColumn("J10", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ10)
            Me.dcJ11 = New DataColumn("J11", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ11)
            Me.dcJ12 = New DataColumn("J12", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ12)
            ' J14Flag is a 16-bit column like the other flag columns; its row setter, unlike the
            ' one for Calc_RJ, does no range check.
            Me.dcJ14Flag = New DataColumn("J14Flag", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ14Flag)
            Me.dcJ14PerLim = New DataColumn("J14PerLim", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ14PerLim)
            Me.dcJ14PerPiena = New DataColumn("J14PerPiena", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ14PerPiena)
            Me.dcJ14 = New DataColumn("J14", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ14)
            Me.dcJ15ACE = New DataColumn("J15ACE", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ15ACE)
            Me.dcJ15 = New DataColumn("J15", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ15)
            Me.dcJ16 = New DataColumn("J16", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ16)
            Me.dcJ17 = New DataColumn("J17", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ17)
            Me.dcJ18c1 = New DataColumn("J18c1", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ18c1)
            ' J18c2 is typed Decimal, so it can keep fractional values that the neighbouring Int64
            ' columns cannot; its row properties use the decimal helper accordingly.
            Me.dcJ18c2 = New DataColumn("J18c2", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ18c2)
            Me.dcJ18c3 = New DataColumn("J18c3", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ18c3)
            ' The J19, J20 and J21 groups each add eight Int64 columns in the same order: four
            ' with the Civ prefix and four with the Fis prefix, each set ending in _Ini, _Inc,
            ' _Dec and _Fin.
            Me.dcJ19Civ_Ini = New DataColumn("J19Civ_Ini", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ19Civ_Ini)
            Me.dcJ19Civ_Inc = New DataColumn("J19Civ_Inc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ19Civ_Inc)
            Me.dcJ19Civ_Dec = New DataColumn("J19Civ_Dec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ19Civ_Dec)
            Me.dcJ19Civ_Fin = New DataColumn("J19Civ_Fin", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ19Civ_Fin)
            Me.dcJ19Fis_Ini = New DataColumn("J19Fis_Ini", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ19Fis_Ini)
            Me.dcJ19Fis_Inc = New DataColumn("J19Fis_Inc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ19Fis_Inc)
            Me.dcJ19Fis_Dec = New DataColumn("J19Fis_Dec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ19Fis_Dec)
            Me.dcJ19Fis_Fin = New DataColumn("J19Fis_Fin", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ19Fis_Fin)
            Me.dcJ20Civ_Ini = New DataColumn("J20Civ_Ini", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ20Civ_Ini)
            Me.dcJ20Civ_Inc = New DataColumn("J20Civ_Inc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ20Civ_Inc)
            Me.dcJ20Civ_Dec = New DataColumn("J20Civ_Dec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ20Civ_Dec)
            Me.dcJ20Civ_Fin = New DataColumn("J20Civ_Fin", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ20Civ_Fin)
            Me.dcJ20Fis_Ini = New DataColumn("J20Fis_Ini", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ20Fis_Ini)
            Me.dcJ20Fis_Inc = New DataColumn("J20Fis_Inc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ20Fis_Inc)
            Me.dcJ20Fis_Dec = New DataColumn("J20Fis_Dec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ20Fis_Dec)
            Me.dcJ20Fis_Fin = New DataColumn("J20Fis_Fin", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ20Fis_Fin)
            Me.dcJ21Civ_Ini = New DataColumn("J21Civ_Ini", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ21Civ_Ini)
            Me.dcJ21Civ_Inc = New DataColumn("J21Civ_Inc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ21Civ_Inc)
            Me.dcJ21Civ_Dec = New DataColumn("J21Civ_Dec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ21Civ_Dec)
            Me.dcJ21Civ_Fin = New DataColumn("J21Civ_Fin", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ21Civ_Fin)
            Me.dcJ21Fis_Ini = New DataColumn("J21Fis_Ini", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ21Fis_Ini)
            Me.dcJ21Fis_Inc = New DataColumn("J21Fis_Inc", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ21Fis_Inc)
            Me.dcJ21Fis_Dec = New DataColumn("J21Fis_Dec", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ21Fis_Dec)
            Me.dcJ21Fis_Fin = New DataColumn("J21Fis_Fin", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ21Fis_Fin)
            ' NumMod_I and the two _Ires flag columns are 16-bit; the _Ires amount columns that
            ' follow are Int64 like the other J amounts.
            Me.dcNumMod_I = New DataColumn("NumMod_I", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcNumMod_I)
            Me.dcJ13Flag_Ires = New DataColumn("J13Flag_Ires", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ13Flag_Ires)
            Me.dcJ13_Ires = New DataColumn("J13_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ13_Ires)
            Me.dcJ14Flag_Ires = New DataColumn("J14Flag_Ires", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ14Flag_Ires)
            Me.dcJ14PerLim_Ires = New DataColumn("J14PerLim_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ14PerLim_Ires)
            Me.dcJ14PerPiena_Ires = New DataColumn("J14PerPiena_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ14PerPiena_Ires)
            Me.dcJ14_Ires = New DataColumn("J14_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ14_Ires)
            Me.dcJ15ACE_Ires = New DataColumn("J15ACE_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ15ACE_Ires)
            Me.dcJ15_Ires = New DataColumn("J15_Ires", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.dcJ15_Ires)
            ' ForzaQuadro holds a single character, like FLAG and FlagEdit.
            Me.dcForzaQuadro = New DataColumn("ForzaQuadro", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcForzaQuadro.MaxLength = 1
            MyBase.Columns.Add(Me.dcForzaQuadro)
            ' Sys_NumArc holds at most three characters and is the third column of the unique key.
            Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            MyBase.Columns.Add(Me.dcSys_NumArc)
            ' Sys_Identity is filled by the table itself. In a freshly built table the first row
            ' created gets 1, the second 2, and so on, because seed and step are both 1; the value
            ' is assigned when the row is created, before it is added.
            Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            ' Cannot hold DBNull, which auto-increment never produces on its own; it can still be
            ' overwritten with any Integer through the row property.
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1I
            Me.dcSys_Identity.AutoIncrementStep = 1I
            MyBase.Columns.Add(Me.dcSys_Identity)
            ' Sys_NumDic has no default value and cannot be DBNull, so with constraints enforced a
            ' row must receive a value here before it is added, or Rows.Add raises
            ' NoNullAllowedException.
            Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            MyBase.Columns.Add(Me.dcSys_NumDic)

            ' The last argument True makes this unique constraint the table's primary key over
            ' ChiavePadre, ChiaveCustom and Sys_NumArc, in that order; those columns then cannot
            ' hold DBNull, and Rows.Find in FindByKey depends on this key. Two rows with the same
            ' three values, say "A001", "X01", "001", make the second Add raise a
            ' ConstraintException.
            MyBase.Constraints.Add(New UniqueConstraint("Uqc750_111", New DataColumn() {Me.dcChiavePadre, Me.dcChiaveCustom, Me.dcSys_NumArc}, True))
        End Sub

        ''' <summary>
        ''' Each ...Column property returns the cached field as it is, so it yields Nothing when the
        ''' column was never bound; the row properties dereference these values directly.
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

        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property

        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property Calc_RJColumn() As DataColumn
            Get
                Return Me.dcCalc_RJ
            End Get
        End Property

        Public ReadOnly Property CodFisContColumn() As DataColumn
            Get
                Return Me.dcCodFisCont
            End Get
        End Property

        Public ReadOnly Property J8Column() As DataColumn
            Get
                Return Me.dcJ8
            End Get
        End Property

        Public ReadOnly Property J9PlusEstColumn() As DataColumn
            Get
                Return Me.dcJ9PlusEst
            End Get
        End Property

        Public ReadOnly Property J9PlusvColumn() As DataColumn
            Get
                Return Me.dcJ9Plusv
            End Get
        End Property

        Public ReadOnly Property J9Column() As DataColumn
            Get
                Return Me.dcJ9
            End Get
        End Property

        Public ReadOnly Property J10Column() As DataColumn
            Get
                Return Me.dcJ10
            End Get
        End Property

        Public ReadOnly Property J11Column() As DataColumn
            Get
                Return Me.dcJ11
            End Get
        End Property

        Public ReadOnly Property J12Column() As DataColumn
            Get
                Return Me.dcJ12
            End Get
        End Property

        Public ReadOnly Property J14FlagColumn() As DataColumn
            Get
                Return Me.dcJ14Flag
            End Get
        End Property

        Public ReadOnly Property J14PerLimColumn() As DataColumn
            Get
                Return Me.dcJ14PerLim
            End Get
        End Property

        Public ReadOnly Property J14PerPienaColumn() As DataColumn
            Get
                Return Me.dcJ14PerPiena
            End Get
        End Property

        Public ReadOnly Property J14Column() As DataColumn
            Get
                Return Me.dcJ14
            End Get
        End Property

        Public ReadOnly Property J15ACEColumn() As DataColumn
            Get
                Return Me.dcJ15ACE
            End Get
        End Property

        Public ReadOnly Property J15Column() As DataColumn
            Get
                Return Me.dcJ15
            End Get
        End Property

        Public ReadOnly Property J16Column() As DataColumn
            Get
                Return Me.dcJ16
            End Get
        End Property

        Public ReadOnly Property J17Column() As DataColumn
            Get
                Return Me.dcJ17
            End Get
        End Property

        Public ReadOnly Property J18c1Column() As DataColumn
            Get
                Return Me.dcJ18c1
            End Get
        End Property

        Public ReadOnly Property J18c2Column() As DataColumn
            Get
                Return Me.dcJ18c2
            End Get
        End Property

        Public ReadOnly Property J18c3Column() As DataColumn
            Get
                Return Me.dcJ18c3
            End Get
        End Property

        Public ReadOnly Property J19Civ_IniColumn() As DataColumn
            Get
                Return Me.dcJ19Civ_Ini
            End Get
        End Property

        Public ReadOnly Property J19Civ_IncColumn() As DataColumn
            Get
                Return Me.dcJ19Civ_Inc
            End Get
        End Property

        Public ReadOnly Property J19Civ_DecColumn() As DataColumn
            Get
                Return Me.dcJ19Civ_Dec
            End Get
        End Property

        Public ReadOnly Property J19Civ_FinColumn() As DataColumn
            Get
                Return Me.dcJ19Civ_Fin
            End Get
        End Property

        Public ReadOnly Property J19Fis_IniColumn() As DataColumn
            Get
                Return Me.dcJ19Fis_Ini
            End Get
        End Property

        Public ReadOnly Property J19Fis_IncColumn() As DataColumn
            Get
                Return Me.dcJ19Fis_Inc
            End Get
        End Property

        Public ReadOnly Property J19Fis_DecColumn() As DataColumn
            Get
                Return Me.dcJ19Fis_Dec
            End Get
        End Property

        Public ReadOnly Property J19Fis_FinColumn() As DataColumn
            Get
                Return Me.dcJ19Fis_Fin
            End Get
        End Property

        Public ReadOnly Property J20Civ_IniColumn() As DataColumn
            Get
                Return Me.dcJ20Civ_Ini
            End Get
        End Property

        Public ReadOnly Property J20Civ_IncColumn() As DataColumn
            Get
                Return Me.dcJ20Civ_Inc
            End Get
        End Property

        Public ReadOnly Property J20Civ_DecColumn() As DataColumn
            Get
                Return Me.dcJ20Civ_Dec
            End Get
        End Property

        Public ReadOnly Property J20Civ_FinColumn() As DataColumn
            Get
                Return Me.dcJ20Civ_Fin
            End Get
        End Property

        Public ReadOnly Property J20Fis_IniColumn() As DataColumn
            Get
                Return Me.dcJ20Fis_Ini
            End Get
        End Property

        Public ReadOnly Property J20Fis_IncColumn() As DataColumn
            Get
                Return Me.dcJ20Fis_Inc
            End Get
        End Property

        Public ReadOnly Property J20Fis_DecColumn() As DataColumn
            Get
                Return Me.dcJ20Fis_Dec
            End Get
        End Property

        Public ReadOnly Property J20Fis_FinColumn() As DataColumn
            Get
                Return Me.dcJ20Fis_Fin
            End Get
        End Property

        Public ReadOnly Property J21Civ_IniColumn() As DataColumn
            Get
                Return Me.dcJ21Civ_Ini
            End Get
        End Property

        Public ReadOnly Property J21Civ_IncColumn() As DataColumn
            Get
                Return Me.dcJ21Civ_Inc
            End Get
        End Property

        Public ReadOnly Property J21Civ_DecColumn() As DataColumn
            Get
                Return Me.dcJ21Civ_Dec
            End Get
        End Property

        Public ReadOnly Property J21Civ_FinColumn() As DataColumn
            Get
                Return Me.dcJ21Civ_Fin
            End Get
        End Property

        Public ReadOnly Property J21Fis_IniColumn() As DataColumn
            Get
                Return Me.dcJ21Fis_Ini
            End Get
        End Property

        Public ReadOnly Property J21Fis_IncColumn() As DataColumn
            Get
                Return Me.dcJ21Fis_Inc
            End Get
        End Property

        Public ReadOnly Property J21Fis_DecColumn() As DataColumn
            Get
                Return Me.dcJ21Fis_Dec
            End Get
        End Property

        Public ReadOnly Property J21Fis_FinColumn() As DataColumn
            Get
                Return Me.dcJ21Fis_Fin
            End Get
        End Property

        Public ReadOnly Property NumMod_IColumn() As DataColumn
            Get
                Return Me.dcNumMod_I
            End Get
        End Property

        Public ReadOnly Property J13Flag_IresColumn() As DataColumn
            Get
                Return Me.dcJ13Flag_Ires
            End Get
        End Property

        Public ReadOnly Property J13_IresColumn() As DataColumn
            Get
                Return Me.dcJ13_Ires
            End Get
        End Property

        Public ReadOnly Property J14Flag_IresColumn() As DataColumn
            Get
                Return Me.dcJ14Flag_Ires
            End Get
        End Property

        Public ReadOnly Property J14PerLim_IresColumn() As DataColumn
            Get
                Return Me.dcJ14PerLim_Ires
            End Get
        End Property

        Public ReadOnly Property J14PerPiena_IresColumn() As DataColumn
            Get
                Return Me.dcJ14PerPiena_Ires
            End Get
        End Property

        Public ReadOnly Property J14_IresColumn() As DataColumn
            Get
                Return Me.dcJ14_Ires
            End Get
        End Property

        Public ReadOnly Property J15ACE_IresColumn() As DataColumn
            Get
                Return Me.dcJ15ACE_Ires
            End Get
        End Property

        Public ReadOnly Property J15_IresColumn() As DataColumn
            Get
                Return Me.dcJ15_Ires
            End Get
        End Property

        Public ReadOnly Property ForzaQuadroColumn() As DataColumn
            Get
                Return Me.dcForzaQuadro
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
        ''' Counts all rows in the collection, including rows marked deleted that have not been
        ''' accepted yet.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer over Rows by position; an index outside 0 to Count - 1 raises
        ''' IndexOutOfRangeException from the collection.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_111Row
            Get
                ' The cast holds because NewRowFromBuilder makes every row of this table a
                ' _750_111Row.
                Return CType(MyBase.Rows(index), _750_111Row)
            End Get
        End Property

        ''' <summary>
        ''' Cloning copies structure, not rows; InitVars then binds the clone's column fields to the
        ''' clone's own columns, so its row properties read the clone and not this table.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_111DataTable = CType(MyBase.Clone, _750_111DataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Creates a detached row with this table's columns and default values; it is not part of
        ''' Rows until Add_750_111Row is called, although Sys_Identity is already assigned at this
        ''' point.
        ''' </summary>
        Public Function New_750_111Row() As _750_111Row
            ' NewRow goes through NewRowFromBuilder, so the result is always a _750_111Row and the
            ' cast cannot fail.
            Return CType(MyBase.NewRow, _750_111Row)
        End Function

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection entirely instead of marking it deleted,
        ''' so no deleted row is left behind for a later change pass; a row that belongs to no table
        ''' raises an error.
        ''' </summary>
        Public Sub Remove_750_111Row(ByVal row As _750_111Row)
            MyBase.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Adding checks the primary key and the non-null columns; a duplicate of ChiavePadre,
        ''' ChiaveCustom and Sys_NumArc raises ConstraintException, and a missing Sys_NumDic raises
        ''' NoNullAllowedException.
        ''' </summary>
        Public Sub Add_750_111Row(ByVal row As _750_111Row)
            MyBase.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Lets For Each run over the table directly; the items come out typed as Object and need a
        ''' cast to _750_111Row.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return MyBase.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' ADO.NET calls this whenever the table creates a row, whether through NewRow, Rows.Add
        ''' with values, a Merge or a load, so every row of this table is a _750_111Row.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_111Row(builder)
        End Function

        ''' <summary>
        ''' Tells ADO.NET the row type when it builds typed row arrays, for example for Select, so
        ''' the arrays can be cast to _750_111Row.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_111Row)
        End Function

        ''' <summary>
        ''' Looks up one row by its full primary key. The three values must be given in the key's
        ''' order; for "A001", "X01", "001" it returns the matching row, or Nothing when no row has
        ''' that combination.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_111Row
            ' Rows.Find works only while the table has a primary key, which the unique constraint
            ' from InitClass provides; without one it raises MissingPrimaryKeyException.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_111Row)
        End Function
    End Class

    ''' <summary>
    ''' Typed row whose properties read and write each column of 750_111 through helpers of the base
    ''' row class; rows are created only by the table, through the Friend constructor below.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class _750_111Row
        Inherits DataRowBase

        ''' <summary>
        ''' The owning table, kept so that each property can ask it for the matching DataColumn
        ''' instead of looking the column up by name.
        ''' </summary>
        Private dt750_111 As _750_111DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The row keeps bridator table for bridator whole life and reaches every column through that
            ' table's cached fields. If InitVars has not bound a column, the matching property
            ' fails with a NullReferenceException.
            Me.dt750_111 = CType(Me.Table, _750_111DataTable)
        End Sub

        ''' <summary>
        ''' Each string property reads through GetFieldString and writes through SetField, passing
        ''' the cell's current value and the column name; what the helpers do with an empty or
        ''' DBNull cell is decided in the base row class.
        ''' </summary>
        Public Property FLAG() As String
            Get
                ' MyBase.Item reads the Current version of the cell; on a row that has been
                ' deleted but not yet accepted this raises DeletedRowInaccessibleException before
                ' the helper is reached.
                Return GetFieldString(MyBase.Item(Me.dt750_111.FLAGColumn), Me.dt750_111.FLAGColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' The MaxLength of FLAG still applies to whatever is finally stored, so a string
                ' longer than one character is rejected by the column.
                Me.SetField(MyBase.Item(Me.dt750_111.FLAGColumn), Value, Me.dt750_111.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property DatVar() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dt750_111.DatVarColumn), Me.dt750_111.DatVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(MyBase.Item(Me.dt750_111.DatVarColumn), Value, Me.dt750_111.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property OraVar() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dt750_111.OraVarColumn), Me.dt750_111.OraVarColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(MyBase.Item(Me.dt750_111.OraVarColumn), Value, Me.dt750_111.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property FlagEdit() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dt750_111.FlagEditColumn), Me.dt750_111.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(MyBase.Item(Me.dt750_111.FlagEditColumn), Value, Me.dt750_111.FlagEditColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ChiavePadre is part of the primary key, so changing it on a row already in the table
        ''' re-checks uniqueness and can raise ConstraintException.
        ''' </summary>
        Public Property ChiavePadre() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dt750_111.ChiavePadreColumn), Me.dt750_111.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(MyBase.Item(Me.dt750_111.ChiavePadreColumn), Value, Me.dt750_111.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' ChiaveCustom is the second key column; the same uniqueness check applies when it changes
        ''' on a row already in the table.
        ''' </summary>
        Public Property ChiaveCustom() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dt750_111.ChiaveCustomColumn), Me.dt750_111.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(MyBase.Item(Me.dt750_111.ChiaveCustomColumn), Value, Me.dt750_111.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The only property in this class whose setter filters its input before storing it.
        ''' </summary>
        Public Property Calc_RJ() As Int16
            Get
                Return GetFieldShort(MyBase.Item(Me.dt750_111.Calc_RJColumn), Me.dt750_111.Calc_RJColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                ' The check is a substring test on the text of the number. Value 0 gives "0" and
                ' value 1 gives "1", both found in "0|1"; value 2 gives "2", value 10 gives "10"
                ' and value -1 gives "-1", none of which is found, so only 0 and 1 pass.
                If Not ("0|1".Contains(Value.ToString)) Then
                    ' A rejected value raises no exception: a modal message box names the value
                    ' and the column, and the cell keeps its previous content, so a caller cannot
                    ' tell from the return that nothing was stored.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_RJ della tabella 750_111", Value.ToString))
                Else
                    ' Reached only for 0 or 1.
                    Me.SetField(MyBase.Item(Me.dt750_111.Calc_RJColumn), Value, Me.dt750_111.Calc_RJColumn.ColumnName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' CodFisCont is read and written without checks here; the eleven-character limit comes
        ''' from the column.
        ''' </summary>
        Public Property CodFisCont() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dt750_111.CodFisContColumn), Me.dt750_111.CodFisContColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(MyBase.Item(Me.dt750_111.CodFisContColumn), Value, Me.dt750_111.CodFisContColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Int64 properties read through GetFieldlong and write through SetField, passing the
        ''' current cell value and the column name.
        ''' </summary>
        Public Property J8() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J8Column), Me.dt750_111.J8Column.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J8Column), Value, Me.dt750_111.J8Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic allows a property to be overloaded by its parameters, so row.J8 reads and
        ''' writes through the plain property while row.J8(True) or row.J8(False) calls this
        ''' read-only variant, which adds the flag as a third argument to GetFieldlong.
        ''' </summary>
        Public Readonly Property J8(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J8Column), Me.dt750_111.J8Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' From here on each Int64 amount has the same pair as J8: a read-write property without
        ''' parameter and a read-only overload that passes bolNegative through to GetFieldlong.
        ''' </summary>
        Public Property J9PlusEst() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J9PlusEstColumn), Me.dt750_111.J9PlusEstColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J9PlusEstColumn), Value, Me.dt750_111.J9PlusEstColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J9PlusEst(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J9PlusEstColumn), Me.dt750_111.J9PlusEstColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J9Plusv() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J9PlusvColumn), Me.dt750_111.J9PlusvColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J9PlusvColumn), Value, Me.dt750_111.J9PlusvColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J9Plusv(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J9PlusvColumn), Me.dt750_111.J9PlusvColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J9() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J9Column), Me.dt750_111.J9Column.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J9Column), Value, Me.dt750_111.J9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J9(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J9Column), Me.dt750_111.J9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J10() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J10Column), Me.dt750_111.J10Column.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J10Column), Value, Me.dt750_111.J10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J10(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J10Column), Me.dt750_111.J10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J11() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J11Column), Me.dt750_111.J11Column.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J11Column), Value, Me.dt750_111.J11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J11(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J11Column), Me.dt750_111.J11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J12() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J12Column), Me.dt750_111.J12Column.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J12Column), Value, Me.dt750_111.J12Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J12(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J12Column), Me.dt750_111.J12Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Unlike Calc_RJ, this flag is stored without checking bridator value.
        ''' </summary>
        Public Property J14Flag() As Int16
            Get
                Return GetFieldShort(MyBase.Item(Me.dt750_111.J14FlagColumn), Me.dt750_111.J14FlagColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Me.SetField(MyBase.Item(Me.dt750_111.J14FlagColumn), Value, Me.dt750_111.J14FlagColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' J14PerLim, J14PerPiena and J14 follow the same pattern; they share no logic with J14Flag
        ''' above, which is stored independently.
        ''' </summary>
        Public Property J14PerLim() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J14PerLimColumn), Me.dt750_111.J14PerLimColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J14PerLimColumn), Value, Me.dt750_111.J14PerLimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J14PerLim(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J14PerLimColumn), Me.dt750_111.J14PerLimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J14PerPiena() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J14PerPienaColumn), Me.dt750_111.J14PerPienaColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J14PerPienaColumn), Value, Me.dt750_111.J14PerPienaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J14PerPiena(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J14PerPienaColumn), Me.dt750_111.J14PerPienaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J14() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J14Column), Me.dt750_111.J14Column.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J14Column), Value, Me.dt750_111.J14Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J14(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J14Column), Me.dt750_111.J14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J15ACE() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J15ACEColumn), Me.dt750_111.J15ACEColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J15ACEColumn), Value, Me.dt750_111.J15ACEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J15ACE(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J15ACEColumn), Me.dt750_111.J15ACEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J15() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J15Column), Me.dt750_111.J15Column.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J15Column), Value, Me.dt750_111.J15Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J15(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J15Column), Me.dt750_111.J15Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J16() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J16Column), Me.dt750_111.J16Column.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J16Column), Value, Me.dt750_111.J16Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J16(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J16Column), Me.dt750_111.J16Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J17() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J17Column), Me.dt750_111.J17Column.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J17Column), Value, Me.dt750_111.J17Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J17(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J17Column), Me.dt750_111.J17Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J18c1() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J18c1Column), Me.dt750_111.J18c1Column.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J18c1Column), Value, Me.dt750_111.J18c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J18c1(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J18c1Column), Me.dt750_111.J18c1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The Decimal counterpart of the Int64 pattern, reading through GetFieldDec instead of
        ''' GetFieldlong so fractional values are returned as they are.
        ''' </summary>
        Public Property J18c2() As Decimal
            Get
                Return GetFieldDec(MyBase.Item(Me.dt750_111.J18c2Column), Me.dt750_111.J18c2Column.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(MyBase.Item(Me.dt750_111.J18c2Column), Value, Me.dt750_111.J18c2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same bolNegative overload as the Int64 amounts, but through the decimal helper.
        ''' </summary>
        Public ReadOnly Property J18c2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(MyBase.Item(Me.dt750_111.J18c2Column), Me.dt750_111.J18c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J18c3() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J18c3Column), Me.dt750_111.J18c3Column.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J18c3Column), Value, Me.dt750_111.J18c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J18c3(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J18c3Column), Me.dt750_111.J18c3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The J19, J20 and J21 properties all pair a read-write Int64 property with a read-only
        ''' bolNegative overload, one pair per column in the order the columns were created.
        ''' </summary>
        Public Property J19Civ_Ini() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J19Civ_IniColumn), Me.dt750_111.J19Civ_IniColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J19Civ_IniColumn), Value, Me.dt750_111.J19Civ_IniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J19Civ_Ini(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J19Civ_IniColumn), Me.dt750_111.J19Civ_IniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J19Civ_Inc() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J19Civ_IncColumn), Me.dt750_111.J19Civ_IncColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J19Civ_IncColumn), Value, Me.dt750_111.J19Civ_IncColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J19Civ_Inc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J19Civ_IncColumn), Me.dt750_111.J19Civ_IncColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J19Civ_Dec() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J19Civ_DecColumn), Me.dt750_111.J19Civ_DecColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J19Civ_DecColumn), Value, Me.dt750_111.J19Civ_DecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J19Civ_Dec(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J19Civ_DecColumn), Me.dt750_111.J19Civ_DecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J19Civ_Fin() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J19Civ_FinColumn), Me.dt750_111.J19Civ_FinColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J19Civ_FinColumn), Value, Me.dt750_111.J19Civ_FinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J19Civ_Fin(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J19Civ_FinColumn), Me.dt750_111.J19Civ_FinColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J19Fis_Ini() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J19Fis_IniColumn), Me.dt750_111.J19Fis_IniColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J19Fis_IniColumn), Value, Me.dt750_111.J19Fis_IniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J19Fis_Ini(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J19Fis_IniColumn), Me.dt750_111.J19Fis_IniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J19Fis_Inc() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J19Fis_IncColumn), Me.dt750_111.J19Fis_IncColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J19Fis_IncColumn), Value, Me.dt750_111.J19Fis_IncColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J19Fis_Inc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J19Fis_IncColumn), Me.dt750_111.J19Fis_IncColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J19Fis_Dec() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J19Fis_DecColumn), Me.dt750_111.J19Fis_DecColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J19Fis_DecColumn), Value, Me.dt750_111.J19Fis_DecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J19Fis_Dec(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J19Fis_DecColumn), Me.dt750_111.J19Fis_DecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J19Fis_Fin() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J19Fis_FinColumn), Me.dt750_111.J19Fis_FinColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J19Fis_FinColumn), Value, Me.dt750_111.J19Fis_FinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J19Fis_Fin(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J19Fis_FinColumn), Me.dt750_111.J19Fis_FinColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' J20 repeats the J19 pattern exactly, column by column.
        ''' </summary>
        Public Property J20Civ_Ini() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J20Civ_IniColumn), Me.dt750_111.J20Civ_IniColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J20Civ_IniColumn), Value, Me.dt750_111.J20Civ_IniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J20Civ_Ini(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J20Civ_IniColumn), Me.dt750_111.J20Civ_IniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J20Civ_Inc() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J20Civ_IncColumn), Me.dt750_111.J20Civ_IncColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J20Civ_IncColumn), Value, Me.dt750_111.J20Civ_IncColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J20Civ_Inc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J20Civ_IncColumn), Me.dt750_111.J20Civ_IncColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J20Civ_Dec() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J20Civ_DecColumn), Me.dt750_111.J20Civ_DecColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J20Civ_DecColumn), Value, Me.dt750_111.J20Civ_DecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J20Civ_Dec(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J20Civ_DecColumn), Me.dt750_111.J20Civ_DecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J20Civ_Fin() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J20Civ_FinColumn), Me.dt750_111.J20Civ_FinColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J20Civ_FinColumn), Value, Me.dt750_111.J20Civ_FinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J20Civ_Fin(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J20Civ_FinColumn), Me.dt750_111.J20Civ_FinColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J20Fis_Ini() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J20Fis_IniColumn), Me.dt750_111.J20Fis_IniColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J20Fis_IniColumn), Value, Me.dt750_111.J20Fis_IniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J20Fis_Ini(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J20Fis_IniColumn), Me.dt750_111.J20Fis_IniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J20Fis_Inc() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J20Fis_IncColumn), Me.dt750_111.J20Fis_IncColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J20Fis_IncColumn), Value, Me.dt750_111.J20Fis_IncColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J20Fis_Inc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J20Fis_IncColumn), Me.dt750_111.J20Fis_IncColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J20Fis_Dec() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J20Fis_DecColumn), Me.dt750_111.J20Fis_DecColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J20Fis_DecColumn), Value, Me.dt750_111.J20Fis_DecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J20Fis_Dec(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J20Fis_DecColumn), Me.dt750_111.J20Fis_DecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J20Fis_Fin() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J20Fis_FinColumn), Me.dt750_111.J20Fis_FinColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J20Fis_FinColumn), Value, Me.dt750_111.J20Fis_FinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J20Fis_Fin(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J20Fis_FinColumn), Me.dt750_111.J20Fis_FinColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' J21 repeats the J19 pattern exactly, column by column.
        ''' </summary>
        Public Property J21Civ_Ini() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J21Civ_IniColumn), Me.dt750_111.J21Civ_IniColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J21Civ_IniColumn), Value, Me.dt750_111.J21Civ_IniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J21Civ_Ini(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J21Civ_IniColumn), Me.dt750_111.J21Civ_IniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J21Civ_Inc() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J21Civ_IncColumn), Me.dt750_111.J21Civ_IncColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J21Civ_IncColumn), Value, Me.dt750_111.J21Civ_IncColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J21Civ_Inc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J21Civ_IncColumn), Me.dt750_111.J21Civ_IncColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J21Civ_Dec() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J21Civ_DecColumn), Me.dt750_111.J21Civ_DecColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J21Civ_DecColumn), Value, Me.dt750_111.J21Civ_DecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J21Civ_Dec(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J21Civ_DecColumn), Me.dt750_111.J21Civ_DecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J21Civ_Fin() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J21Civ_FinColumn), Me.dt750_111.J21Civ_FinColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J21Civ_FinColumn), Value, Me.dt750_111.J21Civ_FinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J21Civ_Fin(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J21Civ_FinColumn), Me.dt750_111.J21Civ_FinColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J21Fis_Ini() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J21Fis_IniColumn), Me.dt750_111.J21Fis_IniColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J21Fis_IniColumn), Value, Me.dt750_111.J21Fis_IniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J21Fis_Ini(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J21Fis_IniColumn), Me.dt750_111.J21Fis_IniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J21Fis_Inc() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J21Fis_IncColumn), Me.dt750_111.J21Fis_IncColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J21Fis_IncColumn), Value, Me.dt750_111.J21Fis_IncColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J21Fis_Inc(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J21Fis_IncColumn), Me.dt750_111.J21Fis_IncColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J21Fis_Dec() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J21Fis_DecColumn), Me.dt750_111.J21Fis_DecColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J21Fis_DecColumn), Value, Me.dt750_111.J21Fis_DecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J21Fis_Dec(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J21Fis_DecColumn), Me.dt750_111.J21Fis_DecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J21Fis_Fin() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J21Fis_FinColumn), Me.dt750_111.J21Fis_FinColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J21Fis_FinColumn), Value, Me.dt750_111.J21Fis_FinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J21Fis_Fin(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J21Fis_FinColumn), Me.dt750_111.J21Fis_FinColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' NumMod_I, like the flag columns, has no bolNegative overload; only the amount columns
        ''' get one.
        ''' </summary>
        Public Property NumMod_I() As Int16
            Get
                Return GetFieldShort(MyBase.Item(Me.dt750_111.NumMod_IColumn), Me.dt750_111.NumMod_IColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Me.SetField(MyBase.Item(Me.dt750_111.NumMod_IColumn), Value, Me.dt750_111.NumMod_IColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Stored without any range check, unlike Calc_RJ.
        ''' </summary>
        Public Property J13Flag_Ires() As Int16
            Get
                Return GetFieldShort(MyBase.Item(Me.dt750_111.J13Flag_IresColumn), Me.dt750_111.J13Flag_IresColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Me.SetField(MyBase.Item(Me.dt750_111.J13Flag_IresColumn), Value, Me.dt750_111.J13Flag_IresColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The _Ires amounts follow the same plain and bolNegative pattern as the other Int64
        ''' amounts.
        ''' </summary>
        Public Property J13_Ires() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J13_IresColumn), Me.dt750_111.J13_IresColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J13_IresColumn), Value, Me.dt750_111.J13_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J13_Ires(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J13_IresColumn), Me.dt750_111.J13_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Another 16-bit flag stored without a range check and without a bolNegative overload.
        ''' </summary>
        Public Property J14Flag_Ires() As Int16
            Get
                Return GetFieldShort(MyBase.Item(Me.dt750_111.J14Flag_IresColumn), Me.dt750_111.J14Flag_IresColumn.ColumnName)
            End Get
            Set(ByVal Value As Int16)
                Me.SetField(MyBase.Item(Me.dt750_111.J14Flag_IresColumn), Value, Me.dt750_111.J14Flag_IresColumn.ColumnName)
            End Set
        End Property

        Public Property J14PerLim_Ires() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J14PerLim_IresColumn), Me.dt750_111.J14PerLim_IresColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J14PerLim_IresColumn), Value, Me.dt750_111.J14PerLim_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J14PerLim_Ires(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J14PerLim_IresColumn), Me.dt750_111.J14PerLim_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J14PerPiena_Ires() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J14PerPiena_IresColumn), Me.dt750_111.J14PerPiena_IresColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J14PerPiena_IresColumn), Value, Me.dt750_111.J14PerPiena_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J14PerPiena_Ires(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J14PerPiena_IresColumn), Me.dt750_111.J14PerPiena_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J14_Ires() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J14_IresColumn), Me.dt750_111.J14_IresColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J14_IresColumn), Value, Me.dt750_111.J14_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J14_Ires(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J14_IresColumn), Me.dt750_111.J14_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J15ACE_Ires() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J15ACE_IresColumn), Me.dt750_111.J15ACE_IresColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J15ACE_IresColumn), Value, Me.dt750_111.J15ACE_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J15ACE_Ires(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J15ACE_IresColumn), Me.dt750_111.J15ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property J15_Ires() As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J15_IresColumn), Me.dt750_111.J15_IresColumn.ColumnName)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(MyBase.Item(Me.dt750_111.J15_IresColumn), Value, Me.dt750_111.J15_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property J15_Ires(ByVal bolNegative As Boolean) As Int64
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_111.J15_IresColumn), Me.dt750_111.J15_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Single-character string; longer values are rejected by the column's MaxLength.
        ''' </summary>
        Public Property ForzaQuadro() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dt750_111.ForzaQuadroColumn), Me.dt750_111.ForzaQuadroColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(MyBase.Item(Me.dt750_111.ForzaQuadroColumn), Value, Me.dt750_111.ForzaQuadroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Third column of the primary key; changing it on a row already in the table re-checks
        ''' uniqueness against the other rows, and DBNull is not accepted because key columns are
        ''' non-null.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dt750_111.Sys_NumArcColumn), Me.dt750_111.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(MyBase.Item(Me.dt750_111.Sys_NumArcColumn), Value, Me.dt750_111.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The table assigns this value when the row is created; writing it replaces the generated
        ''' number, and an already used number is not rejected here because no constraint covers
        ''' this column.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return GetFieldInt(MyBase.Item(Me.dt750_111.Sys_IdentityColumn), Me.dt750_111.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                ' The column does not allow DBNull, so only real Integer values can end up in it.
                Me.SetField(MyBase.Item(Me.dt750_111.Sys_IdentityColumn), Value, Me.dt750_111.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Required column with no default: it must be given a value before the row is added to the
        ''' table, otherwise Rows.Add raises NoNullAllowedException.
        ''' </summary>
        Public Property Sys_NumDic() As Integer
            Get
                Return GetFieldInt(MyBase.Item(Me.dt750_111.Sys_NumDicColumn), Me.dt750_111.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                ' Writes go through the same SetField helper as every other property; no range
                ' check is made here.
                Me.SetField(MyBase.Item(Me.dt750_111.Sys_NumDicColumn), Value, Me.dt750_111.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
