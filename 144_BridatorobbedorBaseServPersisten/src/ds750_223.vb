Option Strict On
Option Explicit On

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

    Private dt750_223 As _750_223DataTable

    Public Sub New()
        MyBase.New()
        InitClass()
    End Sub

    ''' <summary>
    ''' Deserialization constructor. The schema is read first, then the data, because the data
    ''' can only land in tables and columns that already exist. GetValue throws if the stream
    ''' has no "XmlSchema" entry.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New()

        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        ' With no schema in the stream, the default layout is built instead, and the data read
        ' afterwards must fit it.
        If strSchema IsNot Nothing Then
            Dim ds As New DataSet
            ds.ReadXmlSchema(New XmlTextReader(New StringReader(strSchema)))
            ' The typed table is built from the name alone. Bridator columns arrive with the Merge
            ' below. If the schema has no table "750_223", none is added, and the _750_223
            ' property stays Nothing.
            If ds.Tables("750_223") IsNot Nothing Then Me.Tables.Add(New _750_223DataTable(ds.Tables("750_223")))

            Me.DataSetName = ds.DataSetName
            ' This is copied before the Merge, so the merge runs under the same constraint
            ' setting the sender had.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add brings in every table and column the schema declares,
            ' including ones the typed table does not name.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' This must run after the Merge. Before it, the typed table has no columns and
            ' every cached column field would be Nothing.
            Me.InitVars()
        Else
            InitClass()
        End If

        ' Rows are read only now that both paths above have left the tables in place.
        Me.GetSerializationData(info, context)
    End Sub

    ''' <summary>
    ''' Re-binds the cached table field by name after the table set has been rebuilt. A missing
    ''' table leaves the field Nothing and skips the column binding.
    ''' </summary>
    Friend Sub InitVars()
        Me.dt750_223 = CType(Me.Tables("750_223"), _750_223DataTable)
        If Me.dt750_223 IsNot Nothing Then Me.dt750_223.InitVars()
    End Sub

    ''' <summary>
    ''' Default layout: one typed table with constraints enforced.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "ds750_223"
        Me.EnforceConstraints = True

        Me.dt750_223 = New _750_223DataTable
        Me.Tables.Add(Me.dt750_223)
    End Sub

    ''' <summary>
    ''' Returning False keeps the designer from writing out the Tables collection. The tables
    ''' are rebuilt by InitClass or from the serialized schema instead.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns the first table whose runtime type equals objtype exactly; a subclass of objtype
    ''' does not match. Returns Nothing when no table matches. A match whose type does not
    ''' derive from DataTableBase fails the cast.
    ''' </summary>
    Public Function GetTabellaByType(ByVal objtype As Type) As DataTableBase
        Dim t As DataTable
        For Each t In Me.Tables
            If Object.Equals(t.GetType, objtype) Then Return CType(t, DataTableBase)
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _750_223() As _750_223DataTable
        Get
            Return Me.dt750_223
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the schema only, not the rows. InitVars then points the clone's
    ''' cached field at the clone's own table rather than leaving it unset or shared.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_223 = CType(MyBase.Clone, ds750_223)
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
        ''' Column fields are filled only by InitVars. Until it runs, or when a named column is
        ''' absent, they are Nothing.
        ''' </summary>
        Private dcFLAG As DataColumn
        Private dcDatVar As DataColumn
        Private dcOraVar As DataColumn
        Private dcFlagEdit As DataColumn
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
        Private dcImpCriptoIAcc As DataColumn
        Private dcImpCriptoIIAcc As DataColumn
        Private dcSys_Identity As DataColumn

        ''' <summary>
        ''' Used when the data set is built from scratch; InitClass creates the columns here.
        ''' The settings below are repeated in the other constructor and must be kept the same
        ''' in both.
        ''' </summary>
        Friend Sub New()
            MyBase.New("750_223")
            Me.InitClass()
            ' The year also appears in YearForDbUnico below, so the two values change
            ' together.
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub

        ''' <summary>
        ''' Used on deserialization. Only the table name is taken from the argument, so the new
        ''' table starts without columns until the data set merges the schema and calls
        ''' InitVars.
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
        ''' Binds each cached field to the column of the same name. The names must match the
        ''' schema exactly, or the field is left Nothing and fails only when first used.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcFLAG = Me.Columns("FLAG")
            Me.dcDatVar = Me.Columns("DatVar")
            Me.dcOraVar = Me.Columns("OraVar")
            Me.dcFlagEdit = Me.Columns("FlagEdit")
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
            ' The N1 to N6 "_E_" groups each hold Da, A, Importo, Perc and Massimo. Every
            ' group is bound the same way, so adding a group means adding a field and a line
            ' here.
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
            ' The Mov_ and MovFra_ columns cover the same suffixes but are listed in a
            ' different order. Each binding goes by name, so the order does not matter.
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
            ' The second set of bands, N1 to N6, holds Da, A, Minimo, Massimo and Per,
            ' separate from the "_E_" bands above.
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
            Me.dcSys_Identity = Me.Columns("Sys_Identity")
        End Sub

    End Class

#End Region


End Class
