' Holds one typed table named "750_223" with 134 columns, plus a typed row class whose properties
' read and write those columns by name. Most columns are Decimal, a few are length-capped strings,
' Codice is the key and Sys_Identity is numbered automatically. A new instance builds the table
' and every column through InitClass. A deserialized instance instead rebuilds the schema from an
' XML string, merges it in, and then binds the column fields by name through InitVars. The
' dataset's table field and the table's column fields are the state every row property goes
' through, so they must be bound before any row property is used, and Clone rebinds them on the
' copy for that reason.
Option Explicit On
Option Strict Off

Imports System
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Xml
Imports System.Runtime.Serialization
Imports System.IO
Imports System.Collections
Imports System.ComponentModel
Imports System.Resources
Imports Bridator.Framework.Base.Serv_DefBase

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Serializable(), _
DebuggerStepThrough()> _
Partial Public Class ds750_223
    Inherits DataSetBase

    ''' <summary>
    ''' The single typed table this dataset exposes through the _750_223 property. InitClass sets it
    ''' on a fresh instance and InitVars sets it after deserialization or cloning. It must always
    ''' refer to the instance actually held in Tables, or typed access and the Tables collection
    ''' would disagree.
    ''' </summary>
    Private dt750_223 As _750_223DataTable

    ''' <summary>
    ''' Builds a fresh, empty dataset. InitClass creates the table with its full column set and key
    ''' constraint, so the instance is usable without any schema input.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' InitClass runs after the base constructor because it sets DataSetName and adds to
        ' Tables, both of which belong to the base DataSet.
        InitClass()
    End Sub

    ''' <summary>
    ''' Called by the formatter when a serialized instance is restored. The schema arrives as an XML
    ''' string under "XmlSchema". SerializationInfo.GetValue throws if that entry is absent, so the
    ''' Else branch only handles a stored Nothing, and then falls back to the default schema.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New()

        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If strSchema IsNot Nothing Then
            ' A throwaway DataSet parses the schema first, so the table name, dataset name and
            ' constraint setting can be read before anything is added to this instance.
            Dim ds As New DataSet
            ds.ReadXmlSchema(New XmlTextReader(New StringReader(strSchema)))
            ' The typed table is built from the name alone. Bridator columns arrive with the Merge
            ' below. If the schema has no table "750_223", none is added, and the _750_223
            ' property stays Nothing.
            If ds.Tables("750_223") IsNot Nothing Then Me.Tables.Add(New _750_223DataTable(ds.Tables("750_223")))

            ' The name and constraint mode come from the parsed schema rather than from InitClass,
            ' so the rebuilt dataset keeps the serialized values instead of the defaults
            ' "ds750_223" and True.
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add copies every column and constraint the target lacks, which
            ' is what fills the empty typed table created above. The parsed DataSet came only from
            ' ReadXmlSchema and holds no rows, so this step transfers schema only.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars must follow Merge. Before Merge the typed table has no columns, so every
            ' name lookup would return Nothing and each row property would later fail.
            Me.InitVars()
        Else
            ' With no schema string, the default table and columns are built exactly as for a new
            ' instance.
            InitClass()
        End If

        ' Row data is read only at this point, once tables and columns exist, so each stored value
        ' has a column to land in. It runs on both branches.
        Me.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Binds the dataset's table field, then the table's column fields, by name. It plays the part
    ''' of InitClass for instances whose table was built elsewhere; the deserialization constructor
    ''' and Clone call it.
    ''' </summary>
    Friend Sub InitVars()
        ' A missing table yields Nothing from the name lookup and from CType. A table stored under
        ' that name but of another class makes the cast throw InvalidCastException.
        Me.dt750_223 = CType(Me.Tables("750_223"), _750_223DataTable)
        ' The guard lets a dataset without this table finish binding; the _750_223 property then
        ' returns Nothing and row access through it is unavailable.
        If Me.dt750_223 IsNot Nothing Then Me.dt750_223.InitVars()
    End Sub

    ''' <summary>
    ''' Builds the default schema. It sets the dataset name, turns constraint checking on so the
    ''' Codice key is enforced on each add, and creates the table through its parameterless
    ''' constructor, which also builds every column.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_223"
        ' With EnforceConstraints True, adding a second row whose Codice matches an existing one
        ' throws ConstraintException at the Add call rather than at a later check.
        Me.EnforceConstraints = True

        ' The field is assigned before the table is added, so the property and the Tables
        ' collection refer to the same instance from the start.
        Me.dt750_223 = New _750_223DataTable
        Me.Tables.Add(Me.dt750_223)
    End Sub

    ''' <summary>
    ''' Returning False reports that the Tables collection has no state to persist separately. The
    ''' table is recreated instead, either by InitClass or from the schema string read in the
    ''' deserialization constructor.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same for Relations. No relation is created anywhere in this class, so nothing is skipped
    ''' that a reader would need.
    ''' </summary>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns the first table whose runtime type is exactly objtype. Object.Equals on two Type
    ''' objects compares identity, so a table of a subclass of objtype does not match. It returns
    ''' Nothing when nothing matches or the dataset has no tables. Passing
    ''' GetType(_750_223DataTable) returns the table InitClass added.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim t As DataTable
        For Each t In Me.Tables
            ' The cast to DataTableBase runs only on a match. It throws if objtype names a
            ' DataTable type that does not derive from DataTableBase.
            If Object.Equals(t.GetType, objtype) Then Return CType(t, DataTableBase)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns whatever InitClass or InitVars last stored. It is Nothing when a deserialized schema
    ''' had no table named "750_223".
    ''' </summary>
    Public ReadOnly Property _750_223() As _750_223DataTable
        Get
            Return Me.dt750_223
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone copies the schema into a new instance of the same runtime type, which is why
    ''' the cast to ds750_223 succeeds.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_223 = CType(MyBase.Clone, ds750_223)
        ' InitVars rebinds the clone's table field and its column fields by name to the tables the
        ' clone itself holds, so typed access on the copy works on the copy's own data structures.
        cln.InitVars()
        Return cln
    End Function

#Region "Datatable"

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <DebuggerStepThrough()> _
    Partial Public Class _750_223DataTable
        Inherits DataTableBase
        Implements IEnumerable

        ''' <summary>
        ''' Column fields. Each is set either by InitClass, which creates the column, or by
        ''' InitVars, which looks it up by name. Until one of them runs, every field is Nothing, and
        ''' so is the matching ...Column property.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
        ''' <summary>
        ''' Codice is the key column. The unique constraint added at the end of InitClass covers
        ''' this field alone.
        ''' </summary>
        Private dcCodice As DataColumn
        Private dcDescrizione As DataColumn
        Private dcMaxComp As DataColumn
        Private dcBase As DataColumn
        Private dcImpQuadroCompilato As DataColumn
        Private dcQuoFissa_Studi As DataColumn
        Private dcImpInvioDichRedd As DataColumn
        Private dcImpInvioDichIrap As DataColumn
        Private dcIrapIAcc As DataColumn
        Private dcIrapIIAcc As DataColumn
        Private dcEticaIAcc As DataColumn
        Private dcEticaIIAcc As DataColumn
        Private dcImpIVAFEIAcc As DataColumn
        Private dcImpIVAFEIIAcc As DataColumn
        Private dcImpIVIEIAcc As DataColumn
        Private dcImpIVIEIIAcc As DataColumn
        ''' <summary>
        ''' The first bracket family, N1 to N6 with E_ in the name, has five fields per group. It is
        ''' separate from the second family further down, whose N1 to N6 fields have no E_.
        ''' </summary>
        Private dcN1_E_Da As DataColumn
        Private dcN1_E_A As DataColumn
        Private dcN1_E_Importo As DataColumn
        Private dcN1_Perc As DataColumn
        Private dcN1_E_Massimo As DataColumn
        Private dcN2_E_Da As DataColumn
        Private dcN2_E_A As DataColumn
        Private dcN2_E_Importo As DataColumn
        Private dcN2_Perc As DataColumn
        Private dcN2_E_Massimo As DataColumn
        Private dcN3_E_Da As DataColumn
        Private dcN3_E_A As DataColumn
        Private dcN3_E_Importo As DataColumn
        Private dcN3_Perc As DataColumn
        Private dcN3_E_Massimo As DataColumn
        Private dcN4_E_Da As DataColumn
        Private dcN4_E_A As DataColumn
        Private dcN4_E_Importo As DataColumn
        Private dcN4_Perc As DataColumn
        Private dcN4_E_Massimo As DataColumn
        Private dcN5_E_Da As DataColumn
        Private dcN5_E_A As DataColumn
        Private dcN5_E_Importo As DataColumn
        Private dcN5_Perc As DataColumn
        Private dcN5_E_Massimo As DataColumn
        Private dcN6_E_Da As DataColumn
        Private dcN6_E_A As DataColumn
        Private dcN6_E_Importo As DataColumn
        Private dcN6_Perc As DataColumn
        Private dcN6_E_Massimo As DataColumn
        ''' <summary>
        ''' Mov and MovFra families have nine fields each with the same suffixes, declared in
        ''' different orders. Ordinals follow the order in InitClass, not this list.
        ''' </summary>
        Private dcMov_RA As DataColumn
        Private dcMov_RB As DataColumn
        Private dcMov_RH As DataColumn
        Private dcMov_RL As DataColumn
        Private dcMov_RM As DataColumn
        Private dcMov_RO_I As DataColumn
        Private dcMov_RO_II As DataColumn
        Private dcMov_RW As DataColumn
        Private dcMov_RP As DataColumn
        Private dcMovFra_RA As DataColumn
        Private dcMovFra_RB As DataColumn
        Private dcMovFra_RM As DataColumn
        Private dcMovFra_RL As DataColumn
        Private dcMovFra_RO_I As DataColumn
        Private dcMovFra_RO_II As DataColumn
        Private dcMovFra_RW As DataColumn
        Private dcMovFra_RH As DataColumn
        Private dcMovFra_RP As DataColumn
        ''' <summary>
        ''' The Comp family has 30 fields, from Comp_AC to Comp_Studi.
        ''' </summary>
        Private dcComp_AC As DataColumn
        Private dcComp_DI As DataColumn
        Private dcComp_FC As DataColumn
        Private dcComp_IQ As DataColumn
        Private dcComp_IS As DataColumn
        Private dcComp_IR As DataColumn
        Private dcComp_OP As DataColumn
        Private dcComp_RA As DataColumn
        Private dcComp_RB As DataColumn
        Private dcComp_RD As DataColumn
        Private dcComp_RE As DataColumn
        Private dcComp_RF As DataColumn
        Private dcComp_RG As DataColumn
        Private dcComp_RH As DataColumn
        Private dcComp_RJ As DataColumn
        Private dcComp_RL As DataColumn
        Private dcComp_RM As DataColumn
        Private dcComp_RN As DataColumn
        Private dcComp_RO As DataColumn
        Private dcComp_RP As DataColumn
        Private dcComp_RQ As DataColumn
        Private dcComp_RS As DataColumn
        Private dcComp_RT As DataColumn
        Private dcComp_RU As DataColumn
        Private dcComp_RV As DataColumn
        Private dcComp_RW As DataColumn
        Private dcComp_RX As DataColumn
        Private dcComp_TR As DataColumn
        Private dcComp_VO As DataColumn
        Private dcComp_Studi As DataColumn
        ''' <summary>
        ''' The second bracket family has five fields per group: Da, A, Minimo, Massimo and Per.
        ''' </summary>
        Private dcN1_Da As DataColumn
        Private dcN1_A As DataColumn
        Private dcN1_Minimo As DataColumn
        Private dcN1_Massimo As DataColumn
        Private dcN1_Per As DataColumn
        Private dcN2_Da As DataColumn
        Private dcN2_A As DataColumn
        Private dcN2_Minimo As DataColumn
        Private dcN2_Massimo As DataColumn
        Private dcN2_Per As DataColumn
        Private dcN3_Da As DataColumn
        Private dcN3_A As DataColumn
        Private dcN3_Minimo As DataColumn
        Private dcN3_Massimo As DataColumn
        Private dcN3_Per As DataColumn
        Private dcN4_Da As DataColumn
        Private dcN4_A As DataColumn
        Private dcN4_Minimo As DataColumn
        Private dcN4_Massimo As DataColumn
        Private dcN4_Per As DataColumn
        Private dcN5_Da As DataColumn
        Private dcN5_A As DataColumn
        Private dcN5_Minimo As DataColumn
        Private dcN5_Massimo As DataColumn
        Private dcN5_Per As DataColumn
        Private dcN6_Da As DataColumn
        Private dcN6_A As DataColumn
        Private dcN6_Minimo As DataColumn
        Private dcN6_Massimo As DataColumn
        Private dcN6_Per As DataColumn
        Private dcDescr1 As DataColumn
        Private dcDescr2 As DataColumn
        Private dcDescr3 As DataColumn
        ''' <summary>
        ''' ImpCripto pair, kept apart from the other IAcc and IIAcc pairs near the top of the
        ''' table.
        ''' </summary>
        Private dcImpCriptoIAcc As DataColumn
        Private dcImpCriptoIIAcc As DataColumn
        ''' <summary>
        ''' Sys_Identity is the only Int32 column and the only one the table numbers itself.
        ''' </summary>
        Private dcSys_Identity As DataColumn

        ''' <summary>
        ''' Constructor for a fresh table. The base receives the name InitVars later looks up, and
        ''' InitClass adds every column before the fixed settings below are assigned.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_223")
            Me.InitClass()
            ' These five settings belong to DataTableBase. Both constructors assign the same
            ' values, so a change to one must be repeated in the other or the two ways of building
            ' the table will differ.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Constructor used on deserialization. It takes only TableName from the parsed table and
        ''' creates no columns, so the column fields stay Nothing until the dataset merges the
        ''' schema and calls InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            ' A table argument of Nothing would make table.TableName throw NullReferenceException;
            ' the deserialization constructor checks for the table before calling here.
            MyBase.New(table.TableName)
            ' Only the fixed settings are assigned here. Column settings and constraints from the
            ' parsed table reach this table only through the dataset's Merge.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Binds each field to the column of that name. DataColumnCollection returns Nothing for a
        ''' name it lacks, so a schema without, say, Comp_RX leaves dcComp_RX as Nothing with no
        ''' error. The failure appears only when a row property later uses that column.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcFLAG = Me.Columns("FLAG")
            Me.dcDatVar = Me.Columns("DatVar")
            Me.dcOraVar = Me.Columns("OraVar")
            Me.dcFlagEdit = Me.Columns("FlagEdit")
            ' Binding is by name, not ordinal, so a merged schema that orders columns differently
            ' still binds each field to the right column.
            Me.dcCodice = Me.Columns("Codice")
            Me.dcDescrizione = Me.Columns("Descrizione")
            Me.dcMaxComp = Me.Columns("MaxComp")
            Me.dcBase = Me.Columns("Base")
            Me.dcImpQuadroCompilato = Me.Columns("ImpQuadroCompilato")
            Me.dcQuoFissa_Studi = Me.Columns("QuoFissa_Studi")
            Me.dcImpInvioDichRedd = Me.Columns("ImpInvioDichRedd")
            Me.dcImpInvioDichIrap = Me.Columns("ImpInvioDichIrap")
            Me.dcIrapIAcc = Me.Columns("IrapIAcc")
            Me.dcIrapIIAcc = Me.Columns("IrapIIAcc")
            Me.dcEticaIAcc = Me.Columns("EticaIAcc")
            Me.dcEticaIIAcc = Me.Columns("EticaIIAcc")
            Me.dcImpIVAFEIAcc = Me.Columns("ImpIVAFEIAcc")
            Me.dcImpIVAFEIIAcc = Me.Columns("ImpIVAFEIIAcc")
            Me.dcImpIVIEIAcc = Me.Columns("ImpIVIEIAcc")
            Me.dcImpIVIEIIAcc = Me.Columns("ImpIVIEIIAcc")
            ' The E_ bracket fields and the plain bracket fields further down are distinct
            ' columns. Binding N1_E_Da to "N1_Da" by mistake would compile and run without
            ' complaint, yet read the wrong data.
            Me.dcN1_E_Da = Me.Columns("N1_E_Da")
            Me.dcN1_E_A = Me.Columns("N1_E_A")
            Me.dcN1_E_Importo = Me.Columns("N1_E_Importo")
            Me.dcN1_Perc = Me.Columns("N1_Perc")
            Me.dcN1_E_Massimo = Me.Columns("N1_E_Massimo")
            Me.dcN2_E_Da = Me.Columns("N2_E_Da")
            Me.dcN2_E_A = Me.Columns("N2_E_A")
            Me.dcN2_E_Importo = Me.Columns("N2_E_Importo")
            Me.dcN2_Perc = Me.Columns("N2_Perc")
            Me.dcN2_E_Massimo = Me.Columns("N2_E_Massimo")
            Me.dcN3_E_Da = Me.Columns("N3_E_Da")
            Me.dcN3_E_A = Me.Columns("N3_E_A")
            Me.dcN3_E_Importo = Me.Columns("N3_E_Importo")
            Me.dcN3_Perc = Me.Columns("N3_Perc")
            Me.dcN3_E_Massimo = Me.Columns("N3_E_Massimo")
            Me.dcN4_E_Da = Me.Columns("N4_E_Da")
            Me.dcN4_E_A = Me.Columns("N4_E_A")
            Me.dcN4_E_Importo = Me.Columns("N4_E_Importo")
            Me.dcN4_Perc = Me.Columns("N4_Perc")
            Me.dcN4_E_Massimo = Me.Columns("N4_E_Massimo")
            Me.dcN5_E_Da = Me.Columns("N5_E_Da")
            Me.dcN5_E_A = Me.Columns("N5_E_A")
            Me.dcN5_E_Importo = Me.Columns("N5_E_Importo")
            Me.dcN5_Perc = Me.Columns("N5_Perc")
            Me.dcN5_E_Massimo = Me.Columns("N5_E_Massimo")
            Me.dcN6_E_Da = Me.Columns("N6_E_Da")
            Me.dcN6_E_A = Me.Columns("N6_E_A")
            Me.dcN6_E_Importo = Me.Columns("N6_E_Importo")
            Me.dcN6_Perc = Me.Columns("N6_Perc")
            Me.dcN6_E_Massimo = Me.Columns("N6_E_Massimo")
            ' Mov and MovFra fields are bound by name, so their differing column orders in
            ' InitClass do not matter here.
            Me.dcMov_RA = Me.Columns("Mov_RA")
            Me.dcMov_RB = Me.Columns("Mov_RB")
            Me.dcMov_RH = Me.Columns("Mov_RH")
            Me.dcMov_RL = Me.Columns("Mov_RL")
            Me.dcMov_RM = Me.Columns("Mov_RM")
            Me.dcMov_RO_I = Me.Columns("Mov_RO_I")
            Me.dcMov_RO_II = Me.Columns("Mov_RO_II")
            Me.dcMov_RW = Me.Columns("Mov_RW")
            Me.dcMov_RP = Me.Columns("Mov_RP")
            Me.dcMovFra_RA = Me.Columns("MovFra_RA")
            Me.dcMovFra_RB = Me.Columns("MovFra_RB")
            Me.dcMovFra_RM = Me.Columns("MovFra_RM")
            Me.dcMovFra_RL = Me.Columns("MovFra_RL")
            Me.dcMovFra_RO_I = Me.Columns("MovFra_RO_I")
            Me.dcMovFra_RO_II = Me.Columns("MovFra_RO_II")
            Me.dcMovFra_RW = Me.Columns("MovFra_RW")
            Me.dcMovFra_RH = Me.Columns("MovFra_RH")
            Me.dcMovFra_RP = Me.Columns("MovFra_RP")
            Me.dcComp_AC = Me.Columns("Comp_AC")
            Me.dcComp_DI = Me.Columns("Comp_DI")
            Me.dcComp_FC = Me.Columns("Comp_FC")
            Me.dcComp_IQ = Me.Columns("Comp_IQ")
            Me.dcComp_IS = Me.Columns("Comp_IS")
            Me.dcComp_IR = Me.Columns("Comp_IR")
            Me.dcComp_OP = Me.Columns("Comp_OP")
            Me.dcComp_RA = Me.Columns("Comp_RA")
            Me.dcComp_RB = Me.Columns("Comp_RB")
            Me.dcComp_RD = Me.Columns("Comp_RD")
            Me.dcComp_RE = Me.Columns("Comp_RE")
            Me.dcComp_RF = Me.Columns("Comp_RF")
            Me.dcComp_RG = Me.Columns("Comp_RG")
            Me.dcComp_RH = Me.Columns("Comp_RH")
            Me.dcComp_RJ = Me.Columns("Comp_RJ")
            Me.dcComp_RL = Me.Columns("Comp_RL")
            Me.dcComp_RM = Me.Columns("Comp_RM")
            Me.dcComp_RN = Me.Columns("Comp_RN")
            Me.dcComp_RO = Me.Columns("Comp_RO")
            Me.dcComp_RP = Me.Columns("Comp_RP")
            Me.dcComp_RQ = Me.Columns("Comp_RQ")
            Me.dcComp_RS = Me.Columns("Comp_RS")
            Me.dcComp_RT = Me.Columns("Comp_RT")
            Me.dcComp_RU = Me.Columns("Comp_RU")
            Me.dcComp_RV = Me.Columns("Comp_RV")
            Me.dcComp_RW = Me.Columns("Comp_RW")
            Me.dcComp_RX = Me.Columns("Comp_RX")
            Me.dcComp_TR = Me.Columns("Comp_TR")
            Me.dcComp_VO = Me.Columns("Comp_VO")
            Me.dcComp_Studi = Me.Columns("Comp_Studi")
            ' The second bracket family starts here; each field name must match its own column
            ' name exactly.
            Me.dcN1_Da = Me.Columns("N1_Da")
            Me.dcN1_A = Me.Columns("N1_A")
            Me.dcN1_Minimo = Me.Columns("N1_Minimo")
            Me.dcN1_Massimo = Me.Columns("N1_Massimo")
            Me.dcN1_Per = Me.Columns("N1_Per")
            Me.dcN2_Da = Me.Columns("N2_Da")
            Me.dcN2_A = Me.Columns("N2_A")
            Me.dcN2_Minimo = Me.Columns("N2_Minimo")
            Me.dcN2_Massimo = Me.Columns("N2_Massimo")
            Me.dcN2_Per = Me.Columns("N2_Per")
            Me.dcN3_Da = Me.Columns("N3_Da")
            Me.dcN3_A = Me.Columns("N3_A")
            Me.dcN3_Minimo = Me.Columns("N3_Minimo")
            Me.dcN3_Massimo = Me.Columns("N3_Massimo")
            Me.dcN3_Per = Me.Columns("N3_Per")
            Me.dcN4_Da = Me.Columns("N4_Da")
            Me.dcN4_A = Me.Columns("N4_A")
            Me.dcN4_Minimo = Me.Columns("N4_Minimo")
            Me.dcN4_Massimo = Me.Columns("N4_Massimo")
            Me.dcN4_Per = Me.Columns("N4_Per")
            Me.dcN5_Da = Me.Columns("N5_Da")
            Me.dcN5_A = Me.Columns("N5_A")
            Me.dcN5_Minimo = Me.Columns("N5_Minimo")
            Me.dcN5_Massimo = Me.Columns("N5_Massimo")
            Me.dcN5_Per = Me.Columns("N5_Per")
            Me.dcN6_Da = Me.Columns("N6_Da")
            Me.dcN6_A = Me.Columns("N6_A")
            Me.dcN6_Minimo = Me.Columns("N6_Minimo")
            Me.dcN6_Massimo = Me.Columns("N6_Massimo")
            Me.dcN6_Per = Me.Columns("N6_Per")
            Me.dcDescr1 = Me.Columns("Descr1")
            Me.dcDescr2 = Me.Columns("Descr2")
            Me.dcDescr3 = Me.Columns("Descr3")
            Me.dcImpCriptoIAcc = Me.Columns("ImpCriptoIAcc")
            Me.dcImpCriptoIIAcc = Me.Columns("ImpCriptoIIAcc")
            ' Sys_Identity is bound last. Its auto-numbering settings come with the column itself,
            ' from InitClass or from the merged schema, not from this lookup.
            Me.dcSys_Identity = Me.Columns("Sys_Identity")
        End Sub

    End Class

#End Region


End Class

Partial Public Class ds750_223
    Inherits DataSetBase

#Region "750_223DataTable"

#Region " Table Creation "
	Partial Public Class _750_223DataTable
		Inherits DataTableBase
		Implements IEnumerable

        ''' <summary>
        ''' Builds the schema by creating every column, storing it in bridator field and adding it in a
        ''' fixed order. The order of Columns.Add sets each column's ordinal. Code that reads
        ''' ItemArray or indexes columns by position depends on that order, so new columns belong at
        ''' the end rather than in the middle.
        ''' </summary>
        Private Sub InitClass()
            ' FLAG is a one-character string at ordinal 0. The column checks MaxLength itself, so
            ' storing "AB" in it throws ArgumentException.
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, MappingType.Element)
            dcFLAG.MaxLength = 1
            Me.Columns.Add(dcFLAG)
            ' DatVar takes up to six characters and OraVar up to four. Being plain strings, their
            ' contents are checked only for length.
            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, MappingType.Element)
            dcDatVar.MaxLength = 6
            Me.Columns.Add(dcDatVar)
            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, MappingType.Element)
            dcOraVar.MaxLength = 4
            Me.Columns.Add(dcOraVar)
            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Me.Columns.Add(dcFlagEdit)
            ' Codice sits at ordinal 4 and holds up to 10 characters. The "PK" entry in
            ' ExtendedProperties is plain metadata that DataTable itself enforces nothing from;
            ' uniqueness comes from the constraint at the end of this method.
            dcCodice = New DataColumn("Codice", GetType(System.String), Nothing, MappingType.Element)
            dcCodice.MaxLength = 10
            dcCodice.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcCodice)
            ' Descrizione carries the same "PK" mark but is not in the unique constraint. Two rows
            ' may share a description; only duplicate Codice values are refused.
            dcDescrizione = New DataColumn("Descrizione", GetType(System.String), Nothing, MappingType.Element)
            dcDescrizione.MaxLength = 50
            dcDescrizione.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcDescrizione)
            ' Decimal columns have no length limit and keep the default AllowDBNull of True. A row
            ' added without a value leaves the cell DBNull, and what a row getter reports for it
            ' is decided by GetFieldDec.
            dcMaxComp = New DataColumn("MaxComp", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMaxComp)
            dcBase = New DataColumn("Base", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcBase)
            dcImpQuadroCompilato = New DataColumn("ImpQuadroCompilato", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpQuadroCompilato)
            dcQuoFissa_Studi = New DataColumn("QuoFissa_Studi", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQuoFissa_Studi)
            dcImpInvioDichRedd = New DataColumn("ImpInvioDichRedd", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpInvioDichRedd)
            dcImpInvioDichIrap = New DataColumn("ImpInvioDichIrap", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpInvioDichIrap)
            ' IrapIAcc is at ordinal 12 and IrapIIAcc at 13. The Etica, ImpIVAFE and ImpIVIE pairs
            ' continue the same I-then-II pattern up to ordinal 19.
            dcIrapIAcc = New DataColumn("IrapIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcIrapIAcc)
            dcIrapIIAcc = New DataColumn("IrapIIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcIrapIIAcc)
            dcEticaIAcc = New DataColumn("EticaIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcEticaIAcc)
            dcEticaIIAcc = New DataColumn("EticaIIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcEticaIIAcc)
            dcImpIVAFEIAcc = New DataColumn("ImpIVAFEIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpIVAFEIAcc)
            dcImpIVAFEIIAcc = New DataColumn("ImpIVAFEIIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpIVAFEIIAcc)
            dcImpIVIEIAcc = New DataColumn("ImpIVIEIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpIVIEIAcc)
            dcImpIVIEIIAcc = New DataColumn("ImpIVIEIIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpIVIEIIAcc)
            ' Six bracket groups follow, N1 to N6, each with E_Da, E_A, E_Importo, Perc and
            ' E_Massimo. The table checks nothing across them: a lower bound above bridator upper
            ' bound, overlapping brackets or a missing Perc are all stored as given.
            dcN1_E_Da = New DataColumn("N1_E_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_E_Da)
            dcN1_E_A = New DataColumn("N1_E_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_E_A)
            dcN1_E_Importo = New DataColumn("N1_E_Importo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_E_Importo)
            dcN1_Perc = New DataColumn("N1_Perc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_Perc)
            dcN1_E_Massimo = New DataColumn("N1_E_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_E_Massimo)
            ' Each bracket group takes five ordinals. N1_E fields sit at 20 to 24, N2_E at 25 to
            ' 29, and so on up to N6_E at 45 to 49. Code that steps through groups by position
            ' relies on this stride of five.
            dcN2_E_Da = New DataColumn("N2_E_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_E_Da)
            dcN2_E_A = New DataColumn("N2_E_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_E_A)
            dcN2_E_Importo = New DataColumn("N2_E_Importo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_E_Importo)
            dcN2_Perc = New DataColumn("N2_Perc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_Perc)
            dcN2_E_Massimo = New DataColumn("N2_E_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_E_Massimo)
            dcN3_E_Da = New DataColumn("N3_E_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_E_Da)
            dcN3_E_A = New DataColumn("N3_E_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_E_A)
            dcN3_E_Importo = New DataColumn("N3_E_Importo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_E_Importo)
            dcN3_Perc = New DataColumn("N3_Perc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_Perc)
            dcN3_E_Massimo = New DataColumn("N3_E_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_E_Massimo)
            dcN4_E_Da = New DataColumn("N4_E_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_E_Da)
            dcN4_E_A = New DataColumn("N4_E_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_E_A)
            dcN4_E_Importo = New DataColumn("N4_E_Importo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_E_Importo)
            dcN4_Perc = New DataColumn("N4_Perc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_Perc)
            dcN4_E_Massimo = New DataColumn("N4_E_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_E_Massimo)
            dcN5_E_Da = New DataColumn("N5_E_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_E_Da)
            dcN5_E_A = New DataColumn("N5_E_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_E_A)
            dcN5_E_Importo = New DataColumn("N5_E_Importo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_E_Importo)
            dcN5_Perc = New DataColumn("N5_Perc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_Perc)
            dcN5_E_Massimo = New DataColumn("N5_E_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_E_Massimo)
            dcN6_E_Da = New DataColumn("N6_E_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_E_Da)
            dcN6_E_A = New DataColumn("N6_E_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_E_A)
            dcN6_E_Importo = New DataColumn("N6_E_Importo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_E_Importo)
            dcN6_Perc = New DataColumn("N6_Perc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_Perc)
            dcN6_E_Massimo = New DataColumn("N6_E_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_E_Massimo)
            ' The Mov family occupies ordinals 50 to 58 in the order RA, RB, RH, RL, RM, RO_I,
            ' RO_II, RW, RP.
            dcMov_RA = New DataColumn("Mov_RA", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RA)
            dcMov_RB = New DataColumn("Mov_RB", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RB)
            dcMov_RH = New DataColumn("Mov_RH", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RH)
            dcMov_RL = New DataColumn("Mov_RL", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RL)
            dcMov_RM = New DataColumn("Mov_RM", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RM)
            dcMov_RO_I = New DataColumn("Mov_RO_I", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RO_I)
            dcMov_RO_II = New DataColumn("Mov_RO_II", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RO_II)
            dcMov_RW = New DataColumn("Mov_RW", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RW)
            dcMov_RP = New DataColumn("Mov_RP", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMov_RP)
            ' MovFra takes ordinals 59 to 67 but orders its suffixes differently from Mov. Mov_RH
            ' is at 52 while MovFra_RH is at 66, so pairing the two families by offset would match
            ' the wrong columns.
            dcMovFra_RA = New DataColumn("MovFra_RA", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RA)
            dcMovFra_RB = New DataColumn("MovFra_RB", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RB)
            dcMovFra_RM = New DataColumn("MovFra_RM", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RM)
            dcMovFra_RL = New DataColumn("MovFra_RL", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RL)
            dcMovFra_RO_I = New DataColumn("MovFra_RO_I", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RO_I)
            dcMovFra_RO_II = New DataColumn("MovFra_RO_II", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RO_II)
            dcMovFra_RW = New DataColumn("MovFra_RW", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RW)
            dcMovFra_RH = New DataColumn("MovFra_RH", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RH)
            dcMovFra_RP = New DataColumn("MovFra_RP", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcMovFra_RP)
            ' The Comp family spans ordinals 68 to 97, with Comp_Studi last.
            dcComp_AC = New DataColumn("Comp_AC", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_AC)
            dcComp_DI = New DataColumn("Comp_DI", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_DI)
            dcComp_FC = New DataColumn("Comp_FC", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_FC)
            dcComp_IQ = New DataColumn("Comp_IQ", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_IQ)
            dcComp_IS = New DataColumn("Comp_IS", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_IS)
            dcComp_IR = New DataColumn("Comp_IR", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_IR)
            dcComp_OP = New DataColumn("Comp_OP", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_OP)
            dcComp_RA = New DataColumn("Comp_RA", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RA)
            dcComp_RB = New DataColumn("Comp_RB", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RB)
            dcComp_RD = New DataColumn("Comp_RD", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RD)
            dcComp_RE = New DataColumn("Comp_RE", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RE)
            dcComp_RF = New DataColumn("Comp_RF", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RF)
            dcComp_RG = New DataColumn("Comp_RG", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RG)
            dcComp_RH = New DataColumn("Comp_RH", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RH)
            dcComp_RJ = New DataColumn("Comp_RJ", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RJ)
            dcComp_RL = New DataColumn("Comp_RL", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RL)
            dcComp_RM = New DataColumn("Comp_RM", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RM)
            dcComp_RN = New DataColumn("Comp_RN", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RN)
            dcComp_RO = New DataColumn("Comp_RO", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RO)
            dcComp_RP = New DataColumn("Comp_RP", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RP)
            dcComp_RQ = New DataColumn("Comp_RQ", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RQ)
            dcComp_RS = New DataColumn("Comp_RS", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RS)
            dcComp_RT = New DataColumn("Comp_RT", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RT)
            dcComp_RU = New DataColumn("Comp_RU", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RU)
            dcComp_RV = New DataColumn("Comp_RV", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RV)
            dcComp_RW = New DataColumn("Comp_RW", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RW)
            dcComp_RX = New DataColumn("Comp_RX", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_RX)
            dcComp_TR = New DataColumn("Comp_TR", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_TR)
            dcComp_VO = New DataColumn("Comp_VO", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_VO)
            dcComp_Studi = New DataColumn("Comp_Studi", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcComp_Studi)
            ' The second bracket family spans ordinals 98 to 127: N1 at 98 to 102, N3 at 108 to
            ' 112, N6 at 123 to 127. As with the E_ family, nothing ties one field of a group to
            ' another.
            dcN1_Da = New DataColumn("N1_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_Da)
            dcN1_A = New DataColumn("N1_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_A)
            dcN1_Minimo = New DataColumn("N1_Minimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_Minimo)
            dcN1_Massimo = New DataColumn("N1_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_Massimo)
            dcN1_Per = New DataColumn("N1_Per", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN1_Per)
            dcN2_Da = New DataColumn("N2_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_Da)
            dcN2_A = New DataColumn("N2_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_A)
            dcN2_Minimo = New DataColumn("N2_Minimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_Minimo)
            dcN2_Massimo = New DataColumn("N2_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_Massimo)
            dcN2_Per = New DataColumn("N2_Per", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN2_Per)
            dcN3_Da = New DataColumn("N3_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_Da)
            dcN3_A = New DataColumn("N3_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_A)
            dcN3_Minimo = New DataColumn("N3_Minimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_Minimo)
            dcN3_Massimo = New DataColumn("N3_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_Massimo)
            dcN3_Per = New DataColumn("N3_Per", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN3_Per)
            dcN4_Da = New DataColumn("N4_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_Da)
            dcN4_A = New DataColumn("N4_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_A)
            dcN4_Minimo = New DataColumn("N4_Minimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_Minimo)
            dcN4_Massimo = New DataColumn("N4_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_Massimo)
            dcN4_Per = New DataColumn("N4_Per", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN4_Per)
            dcN5_Da = New DataColumn("N5_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_Da)
            dcN5_A = New DataColumn("N5_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_A)
            dcN5_Minimo = New DataColumn("N5_Minimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_Minimo)
            dcN5_Massimo = New DataColumn("N5_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_Massimo)
            dcN5_Per = New DataColumn("N5_Per", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN5_Per)
            dcN6_Da = New DataColumn("N6_Da", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_Da)
            dcN6_A = New DataColumn("N6_A", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_A)
            dcN6_Minimo = New DataColumn("N6_Minimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_Minimo)
            dcN6_Massimo = New DataColumn("N6_Massimo", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_Massimo)
            dcN6_Per = New DataColumn("N6_Per", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcN6_Per)
            ' Three description strings at ordinals 128 to 130, each capped at 74 characters by
            ' the column.
            dcDescr1 = New DataColumn("Descr1", GetType(System.String), Nothing, MappingType.Element)
            dcDescr1.MaxLength = 74
            Me.Columns.Add(dcDescr1)
            dcDescr2 = New DataColumn("Descr2", GetType(System.String), Nothing, MappingType.Element)
            dcDescr2.MaxLength = 74
            Me.Columns.Add(dcDescr2)
            dcDescr3 = New DataColumn("Descr3", GetType(System.String), Nothing, MappingType.Element)
            dcDescr3.MaxLength = 74
            Me.Columns.Add(dcDescr3)
            dcImpCriptoIAcc = New DataColumn("ImpCriptoIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpCriptoIAcc)
            dcImpCriptoIIAcc = New DataColumn("ImpCriptoIIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcImpCriptoIIAcc)
            ' Sys_Identity is the last column, at ordinal 133, and the table numbers it. With seed
            ' 1 and step 1, the first three rows added to an empty table get 1, 2 and 3. With
            ' AllowDBNull False, no row can keep DBNull here.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(dcSys_Identity)

            ' Passing True makes Codice the table's PrimaryKey as well as unique. Its AllowDBNull
            ' turns False and Rows.Find looks rows up by Codice. Adding two rows with Codice "A"
            ' throws on the second while EnforceConstraints is True. A table built from a schema
            ' gets this constraint only if the schema carried it through Merge.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_223", New DataColumn() {dcCodice}, True))
        End Sub

        ''' <summary>
        ''' Each ...Column property returns its stored field unchanged. The result is Nothing until
        ''' InitClass or InitVars has run, and after InitVars it is Nothing for any column the
        ''' schema lacked.
        ''' </summary>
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

        ''' <summary>
        ''' Returns the PrimaryKey column set up by the constraint in InitClass; Rows.Find matches
        ''' its argument against this column's values.
        ''' </summary>
        Public ReadOnly Property CodiceColumn() As DataColumn
            Get
                Return dcCodice
            End Get
        End Property

        ''' <summary>
        ''' Returns a column that carries the "PK" mark but no constraint, so sorting or searching
        ''' on it may yield several rows.
        ''' </summary>
        Public ReadOnly Property DescrizioneColumn() As DataColumn
            Get
                Return dcDescrizione
            End Get
        End Property

        Public ReadOnly Property MaxCompColumn() As DataColumn
            Get
                Return dcMaxComp
            End Get
        End Property

        Public ReadOnly Property BaseColumn() As DataColumn
            Get
                Return dcBase
            End Get
        End Property

        Public ReadOnly Property ImpQuadroCompilatoColumn() As DataColumn
            Get
                Return dcImpQuadroCompilato
            End Get
        End Property

        Public ReadOnly Property QuoFissa_StudiColumn() As DataColumn
            Get
                Return dcQuoFissa_Studi
            End Get
        End Property

        Public ReadOnly Property ImpInvioDichReddColumn() As DataColumn
            Get
                Return dcImpInvioDichRedd
            End Get
        End Property

        Public ReadOnly Property ImpInvioDichIrapColumn() As DataColumn
            Get
                Return dcImpInvioDichIrap
            End Get
        End Property

        Public ReadOnly Property IrapIAccColumn() As DataColumn
            Get
                Return dcIrapIAcc
            End Get
        End Property

        Public ReadOnly Property IrapIIAccColumn() As DataColumn
            Get
                Return dcIrapIIAcc
            End Get
        End Property

        Public ReadOnly Property EticaIAccColumn() As DataColumn
            Get
                Return dcEticaIAcc
            End Get
        End Property

        Public ReadOnly Property EticaIIAccColumn() As DataColumn
            Get
                Return dcEticaIIAcc
            End Get
        End Property

        Public ReadOnly Property ImpIVAFEIAccColumn() As DataColumn
            Get
                Return dcImpIVAFEIAcc
            End Get
        End Property

        Public ReadOnly Property ImpIVAFEIIAccColumn() As DataColumn
            Get
                Return dcImpIVAFEIIAcc
            End Get
        End Property

        Public ReadOnly Property ImpIVIEIAccColumn() As DataColumn
            Get
                Return dcImpIVIEIAcc
            End Get
        End Property

        Public ReadOnly Property ImpIVIEIIAccColumn() As DataColumn
            Get
                Return dcImpIVIEIIAcc
            End Get
        End Property

        ''' <summary>
        ''' Accessors for the E_ bracket family follow in group order. Each returns its own group's
        ''' field, and a copy-paste slip here would silently point one group at another's column.
        ''' </summary>
        Public ReadOnly Property N1_E_DaColumn() As DataColumn
            Get
                Return dcN1_E_Da
            End Get
        End Property

        Public ReadOnly Property N1_E_AColumn() As DataColumn
            Get
                Return dcN1_E_A
            End Get
        End Property

        Public ReadOnly Property N1_E_ImportoColumn() As DataColumn
            Get
                Return dcN1_E_Importo
            End Get
        End Property

        Public ReadOnly Property N1_PercColumn() As DataColumn
            Get
                Return dcN1_Perc
            End Get
        End Property

        Public ReadOnly Property N1_E_MassimoColumn() As DataColumn
            Get
                Return dcN1_E_Massimo
            End Get
        End Property

        Public ReadOnly Property N2_E_DaColumn() As DataColumn
            Get
                Return dcN2_E_Da
            End Get
        End Property

        Public ReadOnly Property N2_E_AColumn() As DataColumn
            Get
                Return dcN2_E_A
            End Get
        End Property

        Public ReadOnly Property N2_E_ImportoColumn() As DataColumn
            Get
                Return dcN2_E_Importo
            End Get
        End Property

        Public ReadOnly Property N2_PercColumn() As DataColumn
            Get
                Return dcN2_Perc
            End Get
        End Property

        Public ReadOnly Property N2_E_MassimoColumn() As DataColumn
            Get
                Return dcN2_E_Massimo
            End Get
        End Property

        Public ReadOnly Property N3_E_DaColumn() As DataColumn
            Get
                Return dcN3_E_Da
            End Get
        End Property

        Public ReadOnly Property N3_E_AColumn() As DataColumn
            Get
                Return dcN3_E_A
            End Get
        End Property

        Public ReadOnly Property N3_E_ImportoColumn() As DataColumn
            Get
                Return dcN3_E_Importo
            End Get
        End Property

        Public ReadOnly Property N3_PercColumn() As DataColumn
            Get
                Return dcN3_Perc
            End Get
        End Property

        Public ReadOnly Property N3_E_MassimoColumn() As DataColumn
            Get
                Return dcN3_E_Massimo
            End Get
        End Property

        Public ReadOnly Property N4_E_DaColumn() As DataColumn
            Get
                Return dcN4_E_Da
            End Get
        End Property

        Public ReadOnly Property N4_E_AColumn() As DataColumn
            Get
                Return dcN4_E_A
            End Get
        End Property

        Public ReadOnly Property N4_E_ImportoColumn() As DataColumn
            Get
                Return dcN4_E_Importo
            End Get
        End Property

        Public ReadOnly Property N4_PercColumn() As DataColumn
            Get
                Return dcN4_Perc
            End Get
        End Property

        Public ReadOnly Property N4_E_MassimoColumn() As DataColumn
            Get
                Return dcN4_E_Massimo
            End Get
        End Property

        Public ReadOnly Property N5_E_DaColumn() As DataColumn
            Get
                Return dcN5_E_Da
            End Get
        End Property

        Public ReadOnly Property N5_E_AColumn() As DataColumn
            Get
                Return dcN5_E_A
            End Get
        End Property

        Public ReadOnly Property N5_E_ImportoColumn() As DataColumn
            Get
                Return dcN5_E_Importo
            End Get
        End Property

        Public ReadOnly Property N5_PercColumn() As DataColumn
            Get
                Return dcN5_Perc
            End Get
        End Property

        Public ReadOnly Property N5_E_MassimoColumn() As DataColumn
            Get
                Return dcN5_E_Massimo
            End Get
        End Property

        Public ReadOnly Property N6_E_DaColumn() As DataColumn
            Get
                Return dcN6_E_Da
            End Get
        End Property

        Public ReadOnly Property N6_E_AColumn() As DataColumn
            Get
                Return dcN6_E_A
            End Get
        End Property

        Public ReadOnly Property N6_E_ImportoColumn() As DataColumn
            Get
                Return dcN6_E_Importo
            End Get
        End Property

        ''' <summary>
        ''' Returns dcN6_Perc, at ordinal 49, the last column of the E_ bracket family.
        ''' </summary>
        Public ReadOnly Property N6_PercColumn() As DataColumn
            Get
                Return dcN6_Perc
            End Get
        End Property

    End Class

#End Region

#End Region

End Class

Partial Public Class ds750_223

    Inherits DataSetBase

    Partial Public Class _750_223Row

        Inherits DataRowBase

        ''' <summary>
        ''' Reads and writes MovFra_RM through the column object reached via dt750_223. The getter
        ''' hands GetFieldDec the raw cell and the column name and returns what it yields, so
        ''' conversion and DBNull handling happen there rather than here.
        ''' </summary>
        Public Property MovFra_RM() As Decimal
            Get
                ' This plain getter calls the two-argument GetFieldDec, while the plain getters in
                ' the N2 to N6 block pass False explicitly. Whether MovFra_RM and MovFra_RM(False)
                ' agree therefore depends on how those two GetFieldDec overloads relate.
                Return GetFieldDec(Me(dt750_223.MovFra_RMColumn), dt750_223.MovFra_RMColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                ' SetField receives the current cell value, the new value and the column name.
                ' This setter makes no assignment of its own, so any storing, conversion or
                ' rejection happens inside SetField.
                SetField(Me(dt750_223.MovFra_RMColumn), Value, dt750_223.MovFra_RMColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read-only flagged form: bolNegative goes to GetFieldDec unchanged. VB picks it over the
        ''' plain property by argument count, so MovFra_RM(True) lands here.
        ''' </summary>
        Public ReadOnly Property MovFra_RM(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RMColumn), dt750_223.MovFra_RMColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The column object and the ColumnName passed alongside it must name the same column,
        ''' because GetFieldDec and SetField receive both and nothing checks that they agree.
        ''' </summary>
        Public Property MovFra_RL() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RLColumn), dt750_223.MovFra_RLColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.MovFra_RLColumn), Value, dt750_223.MovFra_RLColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property MovFra_RL(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RLColumn), dt750_223.MovFra_RLColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' MovFra_RO_I and MovFra_RO_II are separate columns, at ordinals 63 and 64. Each property
        ''' must keep its own suffix in both the column reference and the name argument.
        ''' </summary>
        Public Property MovFra_RO_I() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RO_IColumn), dt750_223.MovFra_RO_IColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.MovFra_RO_IColumn), Value, dt750_223.MovFra_RO_IColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property MovFra_RO_I(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RO_IColumn), dt750_223.MovFra_RO_IColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property MovFra_RO_II() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RO_IIColumn), dt750_223.MovFra_RO_IIColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.MovFra_RO_IIColumn), Value, dt750_223.MovFra_RO_IIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property MovFra_RO_II(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RO_IIColumn), dt750_223.MovFra_RO_IIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' MovFra_RW, at ordinal 65, follows the same pattern. A dt750_223 that is not bound makes
        ''' the property access throw before GetFieldDec is reached.
        ''' </summary>
        Public Property MovFra_RW() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RWColumn), dt750_223.MovFra_RWColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.MovFra_RWColumn), Value, dt750_223.MovFra_RWColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property MovFra_RW(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RWColumn), dt750_223.MovFra_RWColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' MovFra_RH sits at ordinal 66, not beside Mov_RH. Access by column object is unaffected
        ''' by that position.
        ''' </summary>
        Public Property MovFra_RH() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RHColumn), dt750_223.MovFra_RHColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.MovFra_RHColumn), Value, dt750_223.MovFra_RHColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property MovFra_RH(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RHColumn), dt750_223.MovFra_RHColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' MovFra_RP is the last MovFra column, at ordinal 67. Its flagged form below is read-only,
        ''' so writes always go through this plain property.
        ''' </summary>
        Public Property MovFra_RP() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RPColumn), dt750_223.MovFra_RPColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.MovFra_RPColumn), Value, dt750_223.MovFra_RPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property MovFra_RP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.MovFra_RPColumn), dt750_223.MovFra_RPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The Comp_ properties start here with the same shape as the MovFra block: a plain
        ''' read/write form using the two-argument GetFieldDec and a flagged read-only form.
        ''' </summary>
        Public Property Comp_AC() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_ACColumn), dt750_223.Comp_ACColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_ACColumn), Value, dt750_223.Comp_ACColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_AC(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_ACColumn), dt750_223.Comp_ACColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_DI() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_DIColumn), dt750_223.Comp_DIColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_DIColumn), Value, dt750_223.Comp_DIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_DI(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_DIColumn), dt750_223.Comp_DIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_FC() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_FCColumn), dt750_223.Comp_FCColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_FCColumn), Value, dt750_223.Comp_FCColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_FC(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_FCColumn), dt750_223.Comp_FCColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Comp_IQ and Comp_IS differ by one letter, as do several neighbours. The getter and
        ''' setter must both name the same column, or a value written through one would be read back
        ''' from another.
        ''' </summary>
        Public Property Comp_IQ() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_IQColumn), dt750_223.Comp_IQColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_IQColumn), Value, dt750_223.Comp_IQColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_IQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_IQColumn), dt750_223.Comp_IQColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_IS() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_ISColumn), dt750_223.Comp_ISColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_ISColumn), Value, dt750_223.Comp_ISColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_IS(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_ISColumn), dt750_223.Comp_ISColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_IR() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_IRColumn), dt750_223.Comp_IRColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_IRColumn), Value, dt750_223.Comp_IRColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_IR(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_IRColumn), dt750_223.Comp_IRColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_OP() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_OPColumn), dt750_223.Comp_OPColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_OPColumn), Value, dt750_223.Comp_OPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_OP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_OPColumn), dt750_223.Comp_OPColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Comp_RA is a different column from Mov_RA and MovFra_RA. The three families share
        ''' suffixes, so a property copied from another family needs every column reference renamed.
        ''' </summary>
        Public Property Comp_RA() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RAColumn), dt750_223.Comp_RAColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_RAColumn), Value, dt750_223.Comp_RAColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_RA(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RAColumn), dt750_223.Comp_RAColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_RB() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RBColumn), dt750_223.Comp_RBColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_RBColumn), Value, dt750_223.Comp_RBColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_RB(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RBColumn), dt750_223.Comp_RBColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_RD() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RDColumn), dt750_223.Comp_RDColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_RDColumn), Value, dt750_223.Comp_RDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_RD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RDColumn), dt750_223.Comp_RDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_RE() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_REColumn), dt750_223.Comp_REColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_REColumn), Value, dt750_223.Comp_REColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_RE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_REColumn), dt750_223.Comp_REColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Comp_RF continues the block; its plain getter and setter both go through
        ''' dt750_223.Comp_RFColumn, so a column absent after InitVars makes both fail.
        ''' </summary>
        Public Property Comp_RF() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RFColumn), dt750_223.Comp_RFColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_RFColumn), Value, dt750_223.Comp_RFColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_RF(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RFColumn), dt750_223.Comp_RFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_RG() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RGColumn), dt750_223.Comp_RGColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_RGColumn), Value, dt750_223.Comp_RGColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_RG(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RGColumn), dt750_223.Comp_RGColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Comp_RH() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RHColumn), dt750_223.Comp_RHColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_RHColumn), Value, dt750_223.Comp_RHColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_RH(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RHColumn), dt750_223.Comp_RHColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Comp_RJ ends this block. Every Comp_ getter goes through dt750_223, so none of them work
        ''' until the table and its column fields are bound.
        ''' </summary>
        Public Property Comp_RJ() As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RJColumn), dt750_223.Comp_RJColumn.ColumnName)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_223.Comp_RJColumn), Value, dt750_223.Comp_RJColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Comp_RJ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_223.Comp_RJColumn), dt750_223.Comp_RJColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_223
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_223Row
        Inherits DataRowBase

        ''' <summary>
        ''' Only the flagged form of N2_Minimo appears here. From this point to N6_Per, each plain
        ''' getter passes False explicitly, which makes it the same call as its flagged form with
        ''' bolNegative False.
        ''' </summary>
        Public ReadOnly Property N2_Minimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N2_MinimoColumn), Me.dt750_223.N2_MinimoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This plain form reads and writes. Bridator getter is the flagged overload with False fixed,
        ''' so N2_Massimo and N2_Massimo(False) must return the same value. Keep the two getters in
        ''' step if the GetFieldDec arguments change.
        ''' </summary>
        Public Property N2_Massimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N2_MassimoColumn), Me.dt750_223.N2_MassimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N2_MassimoColumn), Value, Me.dt750_223.N2_MassimoColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' VB allows this overload beside the plain property because bridator parameter list differs. A
        ''' use with no argument resolves to the plain property above.
        ''' </summary>
        Public ReadOnly Property N2_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N2_MassimoColumn), Me.dt750_223.N2_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' N2_Per is column 107, the last of group N2. The setter writes the value as given, and
        ''' this property does not relate it to any other column.
        ''' </summary>
        Public Property N2_Per() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N2_PerColumn), Me.dt750_223.N2_PerColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N2_PerColumn), Value, Me.dt750_223.N2_PerColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N2_Per(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N2_PerColumn), Me.dt750_223.N2_PerColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' N3_Da reads the second-family column at ordinal 108, not N3_E_Da at ordinal 30. The two
        ''' live in separate families despite the similar names.
        ''' </summary>
        Public Property N3_Da() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_DaColumn), Me.dt750_223.N3_DaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N3_DaColumn), Value, Me.dt750_223.N3_DaColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N3_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_DaColumn), Me.dt750_223.N3_DaColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' N3_A is stored on its own, so setting it below N3_Da is accepted as far as this property
        ''' is concerned.
        ''' </summary>
        Public Property N3_A() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_AColumn), Me.dt750_223.N3_AColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N3_AColumn), Value, Me.dt750_223.N3_AColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N3_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_AColumn), Me.dt750_223.N3_AColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' N3_Minimo and N3_Massimo are set independently. Writing a Minimo above the Massimo is
        ''' not checked by either property.
        ''' </summary>
        Public Property N3_Minimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_MinimoColumn), Me.dt750_223.N3_MinimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N3_MinimoColumn), Value, Me.dt750_223.N3_MinimoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N3_Minimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_MinimoColumn), Me.dt750_223.N3_MinimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N3_Massimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_MassimoColumn), Me.dt750_223.N3_MassimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N3_MassimoColumn), Value, Me.dt750_223.N3_MassimoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N3_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_MassimoColumn), Me.dt750_223.N3_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' N3_Per ends group N3, at ordinal 112. The next group's properties follow the same
        ''' five-name pattern.
        ''' </summary>
        Public Property N3_Per() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_PerColumn), Me.dt750_223.N3_PerColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N3_PerColumn), Value, Me.dt750_223.N3_PerColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N3_Per(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N3_PerColumn), Me.dt750_223.N3_PerColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Tier 4 repeats tier 3's layout field for field. Each property must name bridator own tier's
        ''' column, because the compiler cannot notice a property reading another tier's column.
        ''' </summary>
        Public Property N4_Da() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_DaColumn), Me.dt750_223.N4_DaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N4_DaColumn), Value, Me.dt750_223.N4_DaColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N4_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_DaColumn), Me.dt750_223.N4_DaColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' N4_A is at ordinal 114. Like the rest of tier 4, it mirrors tier 3 with only the tier
        ''' number changed in the column and name arguments.
        ''' </summary>
        Public Property N4_A() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_AColumn), Me.dt750_223.N4_AColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N4_AColumn), Value, Me.dt750_223.N4_AColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N4_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_AColumn), Me.dt750_223.N4_AColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' N4_Minimo reads ordinal 115. Passing False here keeps the plain getter identical to
        ''' N4_Minimo(False).
        ''' </summary>
        Public Property N4_Minimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_MinimoColumn), Me.dt750_223.N4_MinimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N4_MinimoColumn), Value, Me.dt750_223.N4_MinimoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N4_Minimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_MinimoColumn), Me.dt750_223.N4_MinimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N4_Massimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_MassimoColumn), Me.dt750_223.N4_MassimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N4_MassimoColumn), Value, Me.dt750_223.N4_MassimoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N4_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_MassimoColumn), Me.dt750_223.N4_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' N4_Per closes group N4, at ordinal 117.
        ''' </summary>
        Public Property N4_Per() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_PerColumn), Me.dt750_223.N4_PerColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N4_PerColumn), Value, Me.dt750_223.N4_PerColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N4_Per(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N4_PerColumn), Me.dt750_223.N4_PerColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Group N5 covers ordinals 118 to 122, starting with N5_Da.
        ''' </summary>
        Public Property N5_Da() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_DaColumn), Me.dt750_223.N5_DaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N5_DaColumn), Value, Me.dt750_223.N5_DaColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N5_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_DaColumn), Me.dt750_223.N5_DaColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N5_A() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_AColumn), Me.dt750_223.N5_AColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N5_AColumn), Value, Me.dt750_223.N5_AColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N5_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_AColumn), Me.dt750_223.N5_AColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' N5_Minimo uses the same explicit-False getter; any change to the GetFieldDec arguments
        ''' must be made in both forms.
        ''' </summary>
        Public Property N5_Minimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_MinimoColumn), Me.dt750_223.N5_MinimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N5_MinimoColumn), Value, Me.dt750_223.N5_MinimoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N5_Minimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_MinimoColumn), Me.dt750_223.N5_MinimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N5_Massimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_MassimoColumn), Me.dt750_223.N5_MassimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N5_MassimoColumn), Value, Me.dt750_223.N5_MassimoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N5_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_MassimoColumn), Me.dt750_223.N5_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' N5_Per, at ordinal 122, is the last field of group N5.
        ''' </summary>
        Public Property N5_Per() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_PerColumn), Me.dt750_223.N5_PerColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N5_PerColumn), Value, Me.dt750_223.N5_PerColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N5_Per(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N5_PerColumn), Me.dt750_223.N5_PerColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' Group N6 is the last group of the second family, at ordinals 123 to 127.
        ''' </summary>
        Public Property N6_Da() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_DaColumn), Me.dt750_223.N6_DaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N6_DaColumn), Value, Me.dt750_223.N6_DaColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N6_Da(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_DaColumn), Me.dt750_223.N6_DaColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N6_A() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_AColumn), Me.dt750_223.N6_AColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N6_AColumn), Value, Me.dt750_223.N6_AColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N6_A(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_AColumn), Me.dt750_223.N6_AColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' N6_Minimo and N6_Massimo, at 125 and 126, are set independently, as in the other groups.
        ''' </summary>
        Public Property N6_Minimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_MinimoColumn), Me.dt750_223.N6_MinimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N6_MinimoColumn), Value, Me.dt750_223.N6_MinimoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N6_Minimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_MinimoColumn), Me.dt750_223.N6_MinimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property N6_Massimo() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_MassimoColumn), Me.dt750_223.N6_MassimoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N6_MassimoColumn), Value, Me.dt750_223.N6_MassimoColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N6_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_MassimoColumn), Me.dt750_223.N6_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' N6_Per, at ordinal 127, is the final bracket column. After it come the description
        ''' strings and the ImpCripto pair.
        ''' </summary>
        Public Property N6_Per() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_PerColumn), Me.dt750_223.N6_PerColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(Me.dt750_223.N6_PerColumn), Value, Me.dt750_223.N6_PerColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property N6_Per(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_223.N6_PerColumn), Me.dt750_223.N6_PerColumn.ColumnName, bolNegative)
            End Get
        End Property


    End Class

End Class

Partial Public Class ds750_223

    Inherits DataSetBase

    Partial Public Class _750_223Row
        Inherits DataRowBase

#Region " Properties "

        ''' <summary>
        ''' Descr1 returns its value by assigning to the property name, which VB treats the same as
        ''' Return. GetFieldString decides what a DBNull cell yields.
        ''' </summary>
        Public Property Descr1() As String
            Get
                Descr1 = Me.GetFieldString(Me(Me.dt750_223.Descr1Column), Me.dt750_223.Descr1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' A value longer than 74 characters that reaches the column is refused by its
                ' MaxLength with ArgumentException.
                Me.SetField(Me(Me.dt750_223.Descr1Column), Value, Me.dt750_223.Descr1Column.ColumnName)
            End Set
        End Property

        Public Property Descr2() As String
            Get
                Descr2 = Me.GetFieldString(Me(Me.dt750_223.Descr2Column), Me.dt750_223.Descr2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_223.Descr2Column), Value, Me.dt750_223.Descr2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Descr3 follows the same pattern as Descr1 and Descr2, with its own 74-character column
        ''' at ordinal 130.
        ''' </summary>
        Public Property Descr3() As String
            Get
                Descr3 = Me.GetFieldString(Me(Me.dt750_223.Descr3Column), Me.dt750_223.Descr3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dt750_223.Descr3Column), Value, Me.dt750_223.Descr3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The ImpCriptoIAcc getter passes False explicitly, like the N2 to N6 block and unlike the
        ''' MovFra and Comp getters, so the plain form and ImpCriptoIAcc(False) make the same call.
        ''' </summary>
        Public Property ImpCriptoIAcc() As Decimal
            Get
                ImpCriptoIAcc = Me.GetFieldDec(Me(Me.dt750_223.ImpCriptoIAccColumn), Me.dt750_223.ImpCriptoIAccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dt750_223.ImpCriptoIAccColumn), Value, Me.dt750_223.ImpCriptoIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Flagged read-only form: bolNegative is passed through unchanged, so ImpCriptoIAcc(True)
        ''' differs from the plain form only in that argument.
        ''' </summary>
        Public ReadOnly Property ImpCriptoIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                ImpCriptoIAcc = Me.GetFieldDec(Me(Me.dt750_223.ImpCriptoIAccColumn), Me.dt750_223.ImpCriptoIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpCriptoIIAcc() As Decimal
            Get
                ImpCriptoIIAcc = Me.GetFieldDec(Me(Me.dt750_223.ImpCriptoIIAccColumn), Me.dt750_223.ImpCriptoIIAccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me(Me.dt750_223.ImpCriptoIIAccColumn), Value, Me.dt750_223.ImpCriptoIIAccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpCriptoIIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                ImpCriptoIIAcc = Me.GetFieldDec(Me(Me.dt750_223.ImpCriptoIIAccColumn), Me.dt750_223.ImpCriptoIIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Sys_Identity is read as Integer through GetFieldInt. Because the column disallows DBNull
        ''' and the table numbers it on add, a row already in the table always has a value here.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Sys_Identity = Me.GetFieldInt(Me(Me.dt750_223.Sys_IdentityColumn), Me.dt750_223.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                ' The setter lets code overwrite the table-assigned number. Only Codice is
                ' constrained, so nothing in this table stops two rows from holding the same
                ' Sys_Identity.
                Me.SetField(Me(Me.dt750_223.Sys_IdentityColumn), Value, Me.dt750_223.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

#End Region

    End Class

End Class
