' Defines the column layout of a typed 750_089 table and the typed row properties that read and
' write it. InitClass builds the columns in a fixed order, keeps each in a dc field and ends by
' adding a three-column primary-key constraint. The table's *Column properties hand out those same
' field objects. Each row property finds its column through dt750_089, reads the raw cell with the
' row indexer, and passes it with the column name to a typed GetField or SetField helper of
' DataRowBase. Nothing here computes totals or cross-checks columns, and CalcTot is the only
' setter that filters what it writes.
Option Explicit On
Option Strict Off

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Data.SqlTypes

Partial Public Class ds750_089
    Inherits DataSetBase

    Partial Public Class _750_089DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

#Region "Column Definitions"
        ''' <summary>
        ''' Each column is created and added to Columns before the next one, so the order of the Add
        ''' calls is the column order. The third constructor argument, the column expression, is
        ''' Nothing for every column, so the DataTable computes nothing: each total holds whatever
        ''' was last written to it. The *Column properties only return the dc fields, so they yield
        ''' Nothing if read before this method has run. A second call on the same table would try to
        ''' add columns whose names already exist, which DataColumnCollection rejects with
        ''' DuplicateNameException.
        ''' </summary>
        Private Sub InitClass()
            ' FLAG holds one character. MaxLength makes the DataColumn refuse a longer string with
            ' an exception rather than cutting it, so assigning a two-character flag to a row
            ' fails.
            dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFLAG.MaxLength = 1
            Columns.Add(dcFLAG)

            ' DatVar and OraVar are capped at six and four characters. Seven characters written to
            ' DatVar, or five to OraVar, are refused by the column rather than stored.
            dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            Columns.Add(dcDatVar)

            dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            Columns.Add(dcOraVar)

            ' FlagEdit is a single-character column, like FLAG, ForzaQuadro, Scaricato and the
            ' five Comp_ columns.
            dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Columns.Add(dcFlagEdit)

            ' ChiavePadre (four characters) and ChiaveCustom (three) are the only columns tagged
            ' with the extended property PK. That tag is plain metadata for other code to read and
            ' enforces nothing. Uniqueness comes from the constraint added at the end of this
            ' method, whose key also includes Sys_NumArc, a column that carries no PK tag. Code
            ' that builds a key from the PK tags finds two columns, while the table's PrimaryKey
            ' has three.
            dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadre)

            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveCustom)

            ' Calcolo, B_CalcTotale, E_CalTotale and CalcTot are all Short columns, holding -32768
            ' to 32767. The CalcTot row setter limits its writes to 0, 1 or 2, but the E_CalTotale
            ' setter writes any Short it is given.
            dcCalcolo = New DataColumn("Calcolo", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCalcolo)

            dcForzaQuadro = New DataColumn("ForzaQuadro", GetType(String), Nothing, System.Data.MappingType.Element)
            dcForzaQuadro.MaxLength = 1
            Columns.Add(dcForzaQuadro)

            ' CodComp takes up to ten characters, the widest string column in this table.
            dcCodComp = New DataColumn("CodComp", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodComp.MaxLength = 10
            Columns.Add(dcCodComp)

            dcScaricato = New DataColumn("Scaricato", GetType(String), Nothing, System.Data.MappingType.Element)
            dcScaricato.MaxLength = 1
            Columns.Add(dcScaricato)

            ' Amounts use Decimal rather than Double, so sums such as 0.1 plus 0.2 come to exactly
            ' 0.3 with no binary rounding drift. This matters when the separate total columns are
            ' later compared with their parts.
            dcCompensoPrec = New DataColumn("CompensoPrec", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCompensoPrec)

            ' The A block runs from A_Base to A_Totale. A_NumTotQuaComp is the only Short among
            ' its Decimal columns. Because no column has an expression, A_Totale does not follow
            ' A_Base or the other A values on its own.
            dcA_Base = New DataColumn("A_Base", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_Base)

            ' The Short type limits A_NumTotQuaComp to 32767. A wider value converted into it
            ' overflows instead of being stored.
            dcA_NumTotQuaComp = New DataColumn("A_NumTotQuaComp", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_NumTotQuaComp)

            dcA_Tariffa = New DataColumn("A_Tariffa", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_Tariffa)

            dcA_Compenso = New DataColumn("A_Compenso", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_Compenso)

            dcA_QuoFissa_Studi = New DataColumn("A_QuoFissa_Studi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_QuoFissa_Studi)

            dcA_ImpQuoInvioDicRed = New DataColumn("A_ImpQuoInvioDicRed", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_ImpQuoInvioDicRed)

            dcA_ImpQuoInvioDicIrap = New DataColumn("A_ImpQuoInvioDicIrap", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_ImpQuoInvioDicIrap)

            ' The IAcc and IIAcc columns come in pairs: Irap, Etica, IVAFE and IVIE. A fifth pair
            ' of the same shape, A_CriptoIAcc and A_CriptoIIAcc, is added much later, after
            ' Pagato. Code that walks the A columns by position therefore finds the Cripto pair
            ' near the end of the table, not here.
            dcA_IrapIAcc = New DataColumn("A_IrapIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_IrapIAcc)

            dcA_IrapIIAcc = New DataColumn("A_IrapIIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_IrapIIAcc)

            dcA_EticaIAcc = New DataColumn("A_EticaIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_EticaIAcc)

            dcA_EticaIIAcc = New DataColumn("A_EticaIIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_EticaIIAcc)

            dcA_IVAFEIAcc = New DataColumn("A_IVAFEIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_IVAFEIAcc)

            dcA_IVAFEIIAcc = New DataColumn("A_IVAFEIIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_IVAFEIIAcc)

            dcA_IVIEIAcc = New DataColumn("A_IVIEIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_IVIEIAcc)

            dcA_IVIEIIAcc = New DataColumn("A_IVIEIIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_IVIEIIAcc)

            ' A_Totale is the last A column. The B block starts right after it, so a new A column
            ' placed later would land among the B columns in position.
            dcA_Totale = New DataColumn("A_Totale", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_Totale)

            ' B_ReddEuro, B_Perc, B_Minimo, B_Massimo, the Short B_CalcTotale and B_Totale line up
            ' one to one with E_TotCompPos, E_Perc, E_Minimo, E_Massimo, E_CalTotale and E_Totale
            ' further down. No code here relates the two blocks or checks the minimum against the
            ' maximum.
            dcB_ReddEuro = New DataColumn("B_ReddEuro", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcB_ReddEuro)

            dcB_Perc = New DataColumn("B_Perc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcB_Perc)

            dcB_Minimo = New DataColumn("B_Minimo", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcB_Minimo)

            dcB_Massimo = New DataColumn("B_Massimo", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcB_Massimo)

            ' B_CalcTotale is a Short switch column. It shares its role in the pattern with
            ' E_CalTotale, whose name is spelled without the c.
            dcB_CalcTotale = New DataColumn("B_CalcTotale", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcB_CalcTotale)

            dcB_Totale = New DataColumn("B_Totale", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcB_Totale)

            ' The C block is built as triples of a count, an amount and a Fra amount for Ter, Fab,
            ' RH, RL, RM, RO_I, RO_II, RW and RP, followed by C_Totale. Every count is Long, up to
            ' 9,223,372,036,854,775,807, except C_Num_RH.
            dcC_Num_Ter = New DataColumn("C_Num_Ter", GetType(Long), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_Num_Ter)

            dcC_Ter = New DataColumn("C_Ter", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_Ter)

            dcC_FraTer = New DataColumn("C_FraTer", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_FraTer)

            dcC_Num_Fab = New DataColumn("C_Num_Fab", GetType(Long), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_Num_Fab)

            dcC_Fab = New DataColumn("C_Fab", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_Fab)

            dcC_FraFab = New DataColumn("C_FraFab", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_FraFab)

            ' C_Num_RH breaks the pattern as a Short. Its row accessor uses GetFieldShort and has
            ' no Boolean overload, while the other C counts use GetFieldlong with one. Widening
            ' this column to Long would mean changing that accessor too, because its property type
            ' is Short.
            dcC_Num_RH = New DataColumn("C_Num_RH", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_Num_RH)

            dcC_RH = New DataColumn("C_RH", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_RH)

            dcC_FraRH = New DataColumn("C_FraRH", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_FraRH)

            dcC_Num_RL = New DataColumn("C_Num_RL", GetType(Long), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_Num_RL)

            dcC_RL = New DataColumn("C_RL", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_RL)

            dcC_FraRL = New DataColumn("C_FraRL", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_FraRL)

            dcC_Num_RM = New DataColumn("C_Num_RM", GetType(Long), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_Num_RM)

            dcC_RM = New DataColumn("C_RM", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_RM)

            dcC_FraRM = New DataColumn("C_FraRM", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_FraRM)

            ' Box O appears twice, as RO_I and RO_II, each with its own count, amount and Fra
            ' column. They are six independent columns, and writing one leaves the other five
            ' unchanged.
            dcC_Num_RO_I = New DataColumn("C_Num_RO_I", GetType(Long), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_Num_RO_I)

            dcC_RO_I = New DataColumn("C_RO_I", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_RO_I)

            dcC_FraRO_I = New DataColumn("C_FraRO_I", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_FraRO_I)

            dcC_Num_RO_II = New DataColumn("C_Num_RO_II", GetType(Long), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_Num_RO_II)

            dcC_RO_II = New DataColumn("C_RO_II", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_RO_II)

            dcC_FraRO_II = New DataColumn("C_FraRO_II", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_FraRO_II)

            dcC_Num_RW = New DataColumn("C_Num_RW", GetType(Long), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_Num_RW)

            dcC_RW = New DataColumn("C_RW", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_RW)

            dcC_FraRW = New DataColumn("C_FraRW", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_FraRW)

            dcC_Num_RP = New DataColumn("C_Num_RP", GetType(Long), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_Num_RP)

            dcC_RP = New DataColumn("C_RP", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_RP)

            dcC_FraRP = New DataColumn("C_FraRP", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_FraRP)

            ' C_Totale closes the C block and is stored on its own. With no expression set, it is
            ' not tied to the nine amounts or nine fractions before it.
            dcC_Totale = New DataColumn("C_Totale", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_Totale)

            ' The D block repeats one pattern: a Short *NumMod column followed by bridator Decimal
            ' amount column. Any pair added later should keep that adjacency so that positional
            ' code stays aligned.
            dcD_ACNumMod = New DataColumn("D_ACNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            ' D_ACNumMod opens thirty NumMod and amount pairs, AC through Studi. The single
            ' D_Totale follows them and has no NumMod partner.
            Columns.Add(dcD_ACNumMod)

            dcD_AC = New DataColumn("D_AC", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_AC)

            dcD_DINumMod = New DataColumn("D_DINumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_DINumMod)

            dcD_DI = New DataColumn("D_DI", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_DI)

            dcD_FCNumMod = New DataColumn("D_FCNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_FCNumMod)

            dcD_FC = New DataColumn("D_FC", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_FC)

            dcD_IQNumMod = New DataColumn("D_IQNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_IQNumMod)

            dcD_IQ = New DataColumn("D_IQ", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_IQ)

            dcD_IRNumMod = New DataColumn("D_IRNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_IRNumMod)

            dcD_IR = New DataColumn("D_IR", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_IR)

            dcD_ISNumMod = New DataColumn("D_ISNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_ISNumMod)

            dcD_IS = New DataColumn("D_IS", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_IS)

            dcD_OPNumMod = New DataColumn("D_OPNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_OPNumMod)

            dcD_OP = New DataColumn("D_OP", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_OP)

            dcD_RANumMod = New DataColumn("D_RANumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RANumMod)

            dcD_RA = New DataColumn("D_RA", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RA)

            dcD_RBNumMod = New DataColumn("D_RBNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RBNumMod)

            dcD_RB = New DataColumn("D_RB", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RB)

            dcD_RDNumMod = New DataColumn("D_RDNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RDNumMod)

            dcD_RD = New DataColumn("D_RD", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RD)

            dcD_RENumMod = New DataColumn("D_RENumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RENumMod)

            dcD_RE = New DataColumn("D_RE", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RE)

            dcD_RFNumMod = New DataColumn("D_RFNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RFNumMod)

            dcD_RF = New DataColumn("D_RF", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RF)

            dcD_RGNumMod = New DataColumn("D_RGNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RGNumMod)

            dcD_RG = New DataColumn("D_RG", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RG)

            dcD_RHNumMod = New DataColumn("D_RHNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RHNumMod)

            dcD_RH = New DataColumn("D_RH", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RH)

            dcD_RJNumMod = New DataColumn("D_RJNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RJNumMod)

            dcD_RJ = New DataColumn("D_RJ", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RJ)

            dcD_RLNumMod = New DataColumn("D_RLNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RLNumMod)

            dcD_RL = New DataColumn("D_RL", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RL)

            dcD_RMNumMod = New DataColumn("D_RMNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RMNumMod)

            dcD_RM = New DataColumn("D_RM", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RM)

            dcD_RNNumMod = New DataColumn("D_RNNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RNNumMod)

            dcD_RN = New DataColumn("D_RN", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RN)

            dcD_RONumMod = New DataColumn("D_RONumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RONumMod)

            dcD_RO = New DataColumn("D_RO", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RO)

            dcD_RPNumMod = New DataColumn("D_RPNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RPNumMod)

            dcD_RP = New DataColumn("D_RP", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RP)

            dcD_RQNumMod = New DataColumn("D_RQNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RQNumMod)

            dcD_RQ = New DataColumn("D_RQ", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RQ)

            dcD_RSNumMod = New DataColumn("D_RSNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RSNumMod)

            dcD_RS = New DataColumn("D_RS", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RS)

            dcD_RTNumMod = New DataColumn("D_RTNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RTNumMod)

            dcD_RT = New DataColumn("D_RT", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            ' RT, RU, RV, RW and RX continue the letter pairs. The D column names are distinct
            ' from the C ones, so D_RW and C_RW, for example, are unrelated cells.
            Columns.Add(dcD_RT)

            dcD_RUNumMod = New DataColumn("D_RUNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RUNumMod)

            dcD_RU = New DataColumn("D_RU", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RU)

            dcD_RVNumMod = New DataColumn("D_RVNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RVNumMod)

            dcD_RV = New DataColumn("D_RV", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RV)

            dcD_RWNumMod = New DataColumn("D_RWNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RWNumMod)

            dcD_RW = New DataColumn("D_RW", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RW)

            dcD_RXNumMod = New DataColumn("D_RXNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RXNumMod)

            dcD_RX = New DataColumn("D_RX", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_RX)

            ' TR, VO and Studi are the last three pairs. Code that steps through the pairs two
            ' columns at a time must stop before D_Totale, the first column after them with no
            ' count.
            dcD_TRNumMod = New DataColumn("D_TRNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_TRNumMod)

            dcD_TR = New DataColumn("D_TR", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_TR)

            dcD_VONumMod = New DataColumn("D_VONumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_VONumMod)

            dcD_VO = New DataColumn("D_VO", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_VO)

            dcD_StudiNumMod = New DataColumn("D_StudiNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_StudiNumMod)

            dcD_Studi = New DataColumn("D_Studi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_Studi)

            ' D_Totale is a plain Decimal. Like the other totals, it is not computed from the
            ' thirty D amounts.
            dcD_Totale = New DataColumn("D_Totale", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_Totale)

            ' The E block mirrors the B block column for column. Only the switch name differs, as
            ' noted on E_CalTotale below.
            dcE_TotCompPos = New DataColumn("E_TotCompPos", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcE_TotCompPos)

            dcE_Perc = New DataColumn("E_Perc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcE_Perc)

            dcE_Minimo = New DataColumn("E_Minimo", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcE_Minimo)

            dcE_Massimo = New DataColumn("E_Massimo", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcE_Massimo)

            ' This column is named "E_CalTotale", not "E_CalcTotale" like bridator B counterpart.
            ' Lookups by name must use this exact spelling, or Columns returns Nothing.
            dcE_CalTotale = New DataColumn("E_CalTotale", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcE_CalTotale)

            dcE_Totale = New DataColumn("E_Totale", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcE_Totale)

            ' CalcTot accepts only 0, 1 and 2 through its row property. The column itself has no
            ' such rule, so writing 7 straight through the row indexer still stores 7.
            dcCalcTot = New DataColumn("CalcTot", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCalcTot)

            ' MaxComp is a separate Decimal. Nothing here compares Compenso or any total against
            ' it.
            dcMaxComp = New DataColumn("MaxComp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcMaxComp)

            ' Comp_A to Comp_E are five one-character strings whose letters match the A to E block
            ' prefixes. No code here reads them when the block values are set or read.
            dcComp_A = New DataColumn("Comp_A", GetType(String), Nothing, System.Data.MappingType.Element)
            dcComp_A.MaxLength = 1
            Columns.Add(dcComp_A)

            dcComp_B = New DataColumn("Comp_B", GetType(String), Nothing, System.Data.MappingType.Element)
            dcComp_B.MaxLength = 1
            Columns.Add(dcComp_B)

            dcComp_C = New DataColumn("Comp_C", GetType(String), Nothing, System.Data.MappingType.Element)
            dcComp_C.MaxLength = 1
            Columns.Add(dcComp_C)

            dcComp_D = New DataColumn("Comp_D", GetType(String), Nothing, System.Data.MappingType.Element)
            dcComp_D.MaxLength = 1
            Columns.Add(dcComp_D)

            dcComp_E = New DataColumn("Comp_E", GetType(String), Nothing, System.Data.MappingType.Element)
            dcComp_E.MaxLength = 1
            Columns.Add(dcComp_E)

            ' Compenso and Pagato are independent Decimal columns. Neither is derived from the
            ' other or from the block totals.
            dcCompenso = New DataColumn("Compenso", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCompenso)

            dcPagato = New DataColumn("Pagato", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcPagato)

            ' The Cripto pair is added here, after Pagato, rather than beside the other IAcc/IIAcc
            ' pairs of the A block. That affects any ordinal-based access but not lookups by name
            ' or by these dc fields.
            dcA_CriptoIAcc = New DataColumn("A_CriptoIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_CriptoIAcc)

            dcA_CriptoIIAcc = New DataColumn("A_CriptoIIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_CriptoIIAcc)

            ' Sys_NumArc is a three-character string that belongs to the primary key although it
            ' has no PK tag. Two rows with equal ChiavePadre and ChiaveCustom can coexist only if
            ' their Sys_NumArc values differ.
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            Columns.Add(dcSys_NumArc)

            ' AutoIncrement with seed 1 and step 1 gives each new row of this table instance the
            ' next number, 1, 2, 3 and so on, so callers need not set it. Sys_Identity is not part
            ' of the key, so the unique constraint does not check its values.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Columns.Add(dcSys_Identity)

            ' Sys_NumDic has no default value and refuses DBNull. Every row must get a value
            ' through the Sys_NumDic property before it is added to the table, or the add raises
            ' NoNullAllowedException.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Integer), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            Columns.Add(dcSys_NumDic)

            ' The final True makes this constraint the table's primary key, so PrimaryKey becomes
            ' ChiavePadre, ChiaveCustom, Sys_NumArc in that order, and Rows.Find needs three
            ' values in that order. Adding a second row whose three values all equal an existing
            ' row's, such as "0001", "001", "001" twice, raises ConstraintException while
            ' constraints are enforced. The constraint comes after every Columns.Add because each
            ' listed column must already belong to this table. Adding another constraint under the
            ' same name would be rejected as a duplicate.
            Constraints.Add(New UniqueConstraint("Uqc750_089", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))

        End Sub 'InitClass

        ''' <summary>
        ''' Each *Column property returns the field InitClass filled, the same DataColumn object on
        ''' every call. Callers can therefore index rows with it directly and skip a lookup by name,
        ''' including for names spelled as unusually as E_CalTotale.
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
        ''' This returns the first column of the PrimaryKey. Renaming it or changing bridator type
        ''' affects the unique constraint and any lookup through Rows.Find.
        ''' </summary>
        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return dcChiavePadre
            End Get
        End Property

        ''' <summary>
        ''' ChiaveCustom is the second part of the three-column key, so a Rows.Find call must pass
        ''' its value between the ChiavePadre and Sys_NumArc values.
        ''' </summary>
        Public ReadOnly Property ChiaveCustomColumn() As DataColumn
            Get
                Return dcChiaveCustom
            End Get
        End Property

        Public ReadOnly Property CalcoloColumn() As DataColumn
            Get
                Return dcCalcolo
            End Get
        End Property

        Public ReadOnly Property ForzaQuadroColumn() As DataColumn
            Get
                Return dcForzaQuadro
            End Get
        End Property

        Public ReadOnly Property CodCompColumn() As DataColumn
            Get
                Return dcCodComp
            End Get
        End Property

        Public ReadOnly Property ScaricatoColumn() As DataColumn
            Get
                Return dcScaricato
            End Get
        End Property

        Public ReadOnly Property CompensoPrecColumn() As DataColumn
            Get
                Return dcCompensoPrec
            End Get
        End Property

        Public ReadOnly Property A_BaseColumn() As DataColumn
            Get
                Return dcA_Base
            End Get
        End Property

        Public ReadOnly Property A_NumTotQuaCompColumn() As DataColumn
            Get
                Return dcA_NumTotQuaComp
            End Get
        End Property

        Public ReadOnly Property A_TariffaColumn() As DataColumn
            Get
                Return dcA_Tariffa
            End Get
        End Property

        Public ReadOnly Property A_CompensoColumn() As DataColumn
            Get
                Return dcA_Compenso
            End Get
        End Property

        Public ReadOnly Property A_QuoFissa_StudiColumn() As DataColumn
            Get
                Return dcA_QuoFissa_Studi
            End Get
        End Property

        Public ReadOnly Property A_ImpQuoInvioDicRedColumn() As DataColumn
            Get
                Return dcA_ImpQuoInvioDicRed
            End Get
        End Property

        Public ReadOnly Property A_ImpQuoInvioDicIrapColumn() As DataColumn
            Get
                Return dcA_ImpQuoInvioDicIrap
            End Get
        End Property

        Public ReadOnly Property A_IrapIAccColumn() As DataColumn
            Get
                Return dcA_IrapIAcc
            End Get
        End Property

        Public ReadOnly Property A_IrapIIAccColumn() As DataColumn
            Get
                Return dcA_IrapIIAcc
            End Get
        End Property

        Public ReadOnly Property A_EticaIAccColumn() As DataColumn
            Get
                Return dcA_EticaIAcc
            End Get
        End Property

        Public ReadOnly Property A_EticaIIAccColumn() As DataColumn
            Get
                Return dcA_EticaIIAcc
            End Get
        End Property

        Public ReadOnly Property A_IVAFEIAccColumn() As DataColumn
            Get
                Return dcA_IVAFEIAcc
            End Get
        End Property

        Public ReadOnly Property A_IVAFEIIAccColumn() As DataColumn
            Get
                Return dcA_IVAFEIIAcc
            End Get
        End Property

        Public ReadOnly Property A_IVIEIAccColumn() As DataColumn
            Get
                Return dcA_IVIEIAcc
            End Get
        End Property

        Public ReadOnly Property A_IVIEIIAccColumn() As DataColumn
            Get
                Return dcA_IVIEIIAcc
            End Get
        End Property

        Public ReadOnly Property A_TotaleColumn() As DataColumn
            Get
                Return dcA_Totale
            End Get
        End Property

        Public ReadOnly Property B_ReddEuroColumn() As DataColumn
            Get
                Return dcB_ReddEuro
            End Get
        End Property

        Public ReadOnly Property B_PercColumn() As DataColumn
            Get
                Return dcB_Perc
            End Get
        End Property

        Public ReadOnly Property B_MinimoColumn() As DataColumn
            Get
                Return dcB_Minimo
            End Get
        End Property

        Public ReadOnly Property B_MassimoColumn() As DataColumn
            Get
                Return dcB_Massimo
            End Get
        End Property

        ''' <summary>
        ''' The B switch is exposed as B_CalcTotaleColumn, while its E counterpart's column is named
        ''' E_CalTotale. Taking the column from these properties avoids depending on either
        ''' spelling.
        ''' </summary>
        Public ReadOnly Property B_CalcTotaleColumn() As DataColumn
            Get
                Return dcB_CalcTotale
            End Get
        End Property

        Public ReadOnly Property B_TotaleColumn() As DataColumn
            Get
                Return dcB_Totale
            End Get
        End Property

        Public ReadOnly Property C_Num_TerColumn() As DataColumn
            Get
                Return dcC_Num_Ter
            End Get
        End Property

#End Region

    End Class    '_750_089DataTable

End Class   'ds750_089

Partial Public Class ds750_089
    Inherits DataSetBase

    Partial Public Class _750_089Row
        Inherits DataRowBase

        '* Numero Rigo
        Public Property C_Num_RH() As Short
            Get
                ' Me(column) reads the cell through the DataRow indexer that takes a DataColumn,
                ' so the value may be DBNull, and GetFieldShort receives it together with the
                ' column name. dt750_089 must be the table that owns this row, or the indexer
                ' throws ArgumentException. On a deleted row, the indexer throws
                ' DeletedRowInaccessibleException before the helper runs.
                Return GetFieldShort(Me(dt750_089.C_Num_RHColumn), dt750_089.C_Num_RHColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The current cell value is passed first, so SetField has the old and the new
                ' value side by side when it writes the column named by the third argument.
                SetField(Me(dt750_089.C_Num_RHColumn), Value, dt750_089.C_Num_RHColumn.ColumnName)
            End Set
        End Property

        '* Riquadro H
        Public Property C_RH() As Decimal
            Get
                ' The parameterless getter always passes False as the third argument, so row.C_RH
                ' and row.C_RH(False) return the same value. Only C_RH(True) can differ.
                Return GetFieldDec(Me(dt750_089.C_RHColumn), dt750_089.C_RHColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_RHColumn), Value, dt750_089.C_RHColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Visual Basic lets this read-only property share the name C_RH because its parameter list
        ''' differs. The caller's Boolean is forwarded unchanged to GetFieldDec in place of the
        ''' fixed False.
        ''' </summary>
        Public ReadOnly Property C_RH(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RHColumn), dt750_089.C_RHColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Importo Frazione Riquadro H
        Public Property C_FraRH() As Decimal
            Get
                ' The fractional amount sits in bridator own column, separate from C_RH. Writing either
                ' one never changes the other.
                Return GetFieldDec(Me(dt750_089.C_FraRHColumn), dt750_089.C_FraRHColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_FraRHColumn), Value, dt750_089.C_FraRHColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_FraRH(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRHColumn), dt750_089.C_FraRHColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Numero Riquadro L
        Public Property C_Num_RL() As Long
            Get
                ' GetFieldlong is a helper separate from GetFieldShort and also takes the Boolean
                ' flag. In these row properties, the Long counts are the only non-Decimal columns
                ' read with that flag.
                Return GetFieldlong(Me(dt750_089.C_Num_RLColumn), dt750_089.C_Num_RLColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The property and the column are both Int64, so no narrowing happens between the
                ' value passed here and the value stored.
                SetField(Me(dt750_089.C_Num_RLColumn), Value, dt750_089.C_Num_RLColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' C_Num_RL(True) hands True to GetFieldlong where the plain getter hands False. The same
        ''' pairing applies to every Long count after this one.
        ''' </summary>
        Public ReadOnly Property C_Num_RL(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RLColumn), dt750_089.C_Num_RLColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Riquadro L
        Public Property C_RL() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RLColumn), dt750_089.C_RLColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_RLColumn), Value, dt750_089.C_RLColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_RL(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RLColumn), dt750_089.C_RLColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Importo Frazione Riquadro L
        Public Property C_FraRL() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRLColumn), dt750_089.C_FraRLColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_FraRLColumn), Value, dt750_089.C_FraRLColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_FraRL(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRLColumn), dt750_089.C_FraRLColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Numero Riquadro M
        Public Property C_Num_RM() As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RMColumn), dt750_089.C_Num_RMColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_089.C_Num_RMColumn), Value, dt750_089.C_Num_RMColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_Num_RM(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RMColumn), dt750_089.C_Num_RMColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Riquadro M
        Public Property C_RM() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RMColumn), dt750_089.C_RMColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_RMColumn), Value, dt750_089.C_RMColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_RM(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RMColumn), dt750_089.C_RMColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Importo Frazione Riquadro M
        Public Property C_FraRM() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRMColumn), dt750_089.C_FraRMColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_FraRMColumn), Value, dt750_089.C_FraRMColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_FraRM(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRMColumn), dt750_089.C_FraRMColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* NUMERO riquadro O (I)
        Public Property C_Num_RO_I() As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RO_IColumn), dt750_089.C_Num_RO_IColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_089.C_Num_RO_IColumn), Value, dt750_089.C_Num_RO_IColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_Num_RO_I(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RO_IColumn), dt750_089.C_Num_RO_IColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Riquadro O (I)
        Public Property C_RO_I() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RO_IColumn), dt750_089.C_RO_IColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_RO_IColumn), Value, dt750_089.C_RO_IColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_RO_I(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RO_IColumn), dt750_089.C_RO_IColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Importo Frazione riquadro O (I)
        Public Property C_FraRO_I() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRO_IColumn), dt750_089.C_FraRO_IColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_FraRO_IColumn), Value, dt750_089.C_FraRO_IColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_FraRO_I(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRO_IColumn), dt750_089.C_FraRO_IColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* NUMERO riquadro O (II)
        Public Property C_Num_RO_II() As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RO_IIColumn), dt750_089.C_Num_RO_IIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_089.C_Num_RO_IIColumn), Value, dt750_089.C_Num_RO_IIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_Num_RO_II(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RO_IIColumn), dt750_089.C_Num_RO_IIColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Riquadro O (II)
        Public Property C_RO_II() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RO_IIColumn), dt750_089.C_RO_IIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_RO_IIColumn), Value, dt750_089.C_RO_IIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_RO_II(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RO_IIColumn), dt750_089.C_RO_IIColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Importo Frazione riquadro O (II)
        Public Property C_FraRO_II() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRO_IIColumn), dt750_089.C_FraRO_IIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_FraRO_IIColumn), Value, dt750_089.C_FraRO_IIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_FraRO_II(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRO_IIColumn), dt750_089.C_FraRO_IIColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* NUMERO Riquadro W
        Public Property C_Num_RW() As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RWColumn), dt750_089.C_Num_RWColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_089.C_Num_RWColumn), Value, dt750_089.C_Num_RWColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_Num_RW(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RWColumn), dt750_089.C_Num_RWColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Riquadro W
        Public Property C_RW() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RWColumn), dt750_089.C_RWColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_RWColumn), Value, dt750_089.C_RWColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_RW(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RWColumn), dt750_089.C_RWColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Importo Frazione Riquadro W
        Public Property C_FraRW() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRWColumn), dt750_089.C_FraRWColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_FraRWColumn), Value, dt750_089.C_FraRWColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_FraRW(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRWColumn), dt750_089.C_FraRWColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* NUMERO Riquadro P
        Public Property C_Num_RP() As Long
            Get
                ' C_Num_RP is the last of the Long counts read through GetFieldlong. Its amount
                ' and fraction below follow the same getter, setter and overload pattern.
                Return GetFieldlong(Me(dt750_089.C_Num_RPColumn), dt750_089.C_Num_RPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dt750_089.C_Num_RPColumn), Value, dt750_089.C_Num_RPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_Num_RP(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_089.C_Num_RPColumn), dt750_089.C_Num_RPColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Riquadro P
        Public Property C_RP() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RPColumn), dt750_089.C_RPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_RPColumn), Value, dt750_089.C_RPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_RP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_RPColumn), dt750_089.C_RPColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Importo Frazione Riquadro P
        Public Property C_FraRP() As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRPColumn), dt750_089.C_FraRPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_FraRPColumn), Value, dt750_089.C_FraRPColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property C_FraRP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_FraRPColumn), dt750_089.C_FraRPColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Riquadro Totale
        Public Property C_Totale() As Decimal
            Get
                ' The total has bridator own column and nothing in this row sums the boxes. Setting a
                ' box amount or fraction leaves this value unchanged until it is set here.
                Return GetFieldDec(Me(dt750_089.C_TotaleColumn), dt750_089.C_TotaleColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                SetField(Me(dt750_089.C_TotaleColumn), Value, dt750_089.C_TotaleColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The flag overload of C_Totale only changes the third argument to GetFieldDec. It does
        ''' not recompute the total from the boxes.
        ''' </summary>
        Public ReadOnly Property C_Totale(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_089.C_TotaleColumn), dt750_089.C_TotaleColumn.ColumnName, bolNegative)
            End Get
        End Property

        '* Numero Modulo
        Public Property D_ACNumMod() As Short
            Get
                ' The NumMod counts are Short. Under Option Strict Off, assigning a wider value
                ' such as an Integer 40000 compiles, but the implicit conversion throws
                ' OverflowException at run time instead of storing a wrapped number.
                Return GetFieldShort(Me(dt750_089.D_ACNumModColumn), dt750_089.D_ACNumModColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' A count written here is stored whatever the paired D_AC amount holds. A count of
                ' 0 beside a non-zero amount, or the reverse, is kept as given.
                SetField(Me(dt750_089.D_ACNumModColumn), Value, dt750_089.D_ACNumModColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_089
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_089Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property D_AC() As Decimal
            Get
                ' These accessors qualify each call with Me, but they resolve to the same
                ' GetFieldDec and SetField helpers as the unqualified calls in the C block.
                Return Me.GetFieldDec(Me(Me.dt750_089.D_ACColumn), Me.dt750_089.D_ACColumn.ColumnName, false)
            End Get
            Set
                ' A Set block without a parameter list gets an implicit Value of the property's
                ' type, Decimal here, just like the explicit Set(ByVal Value As Decimal) form.
                Me.SetField(Me(Me.dt750_089.D_ACColumn), value, Me.dt750_089.D_ACColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The read-only overload differs from the read-write D_AC only in passing the caller's
        ''' flag where the plain getter passes False.
        ''' </summary>
        Public ReadOnly Property D_AC(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_ACColumn), Me.dt750_089.D_ACColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_DINumMod() As Short
            Get
                ' GetFieldShort takes no Boolean flag, so the Short NumMod properties have no
                ' read-only overload to go with their amount partners.
                Return Me.GetFieldShort(Me(Me.dt750_089.D_DINumModColumn), Me.dt750_089.D_DINumModColumn.ColumnName)
            End Get
            Set
                ' The implicit Value here is a Short, matching the column, so the only conversion
                ' that can fail happens at the caller's side before the setter runs.
                Me.SetField(Me(Me.dt750_089.D_DINumModColumn), value, Me.dt750_089.D_DINumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_DI() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_DIColumn), Me.dt750_089.D_DIColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_DIColumn), value, Me.dt750_089.D_DIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_DI(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_DIColumn), Me.dt750_089.D_DIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Counter for FC, declared before bridator amount like the other NumMod pairs. The Short range
        ''' limit applies here too.
        ''' </summary>
        Public Property D_FCNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_FCNumModColumn), Me.dt750_089.D_FCNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_FCNumModColumn), value, Me.dt750_089.D_FCNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_FC() As Decimal
            Get
                ' Reading D_FC never looks at D_FCNumMod. The pair shares only its position and
                ' name stem.
                Return Me.GetFieldDec(Me(Me.dt750_089.D_FCColumn), Me.dt750_089.D_FCColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_FCColumn), value, Me.dt750_089.D_FCColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_FC(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_FCColumn), Me.dt750_089.D_FCColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_IQNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_IQNumModColumn), Me.dt750_089.D_IQNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_IQNumModColumn), value, Me.dt750_089.D_IQNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_IQ() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_IQColumn), Me.dt750_089.D_IQColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_IQColumn), value, Me.dt750_089.D_IQColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_IQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_IQColumn), Me.dt750_089.D_IQColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' No code ties D_IRNumMod to D_IR, so setting one never resets or checks the other.
        ''' </summary>
        Public Property D_IRNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_IRNumModColumn), Me.dt750_089.D_IRNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_IRNumModColumn), value, Me.dt750_089.D_IRNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_IR() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_IRColumn), Me.dt750_089.D_IRColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_IRColumn), value, Me.dt750_089.D_IRColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_IR(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_IRColumn), Me.dt750_089.D_IRColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_ISNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_ISNumModColumn), Me.dt750_089.D_ISNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_ISNumModColumn), value, Me.dt750_089.D_ISNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_IS() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_ISColumn), Me.dt750_089.D_ISColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_ISColumn), value, Me.dt750_089.D_ISColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_IS(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_ISColumn), Me.dt750_089.D_ISColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' OP, like the other pairs, has one count and one amount column. Writing either leaves
        ''' D_Totale unchanged.
        ''' </summary>
        Public Property D_OPNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_OPNumModColumn), Me.dt750_089.D_OPNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_OPNumModColumn), value, Me.dt750_089.D_OPNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_OP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_OPColumn), Me.dt750_089.D_OPColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_OPColumn), value, Me.dt750_089.D_OPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_OP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_OPColumn), Me.dt750_089.D_OPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The R-letter pairs start at RA and keep the same shape through RX. Their codes skip some
        ''' letters, which changes nothing in how each property reads or writes.
        ''' </summary>
        Public Property D_RANumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RANumModColumn), Me.dt750_089.D_RANumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RANumModColumn), value, Me.dt750_089.D_RANumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RA() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RAColumn), Me.dt750_089.D_RAColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RAColumn), value, Me.dt750_089.D_RAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RA(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RAColumn), Me.dt750_089.D_RAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RBNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RBNumModColumn), Me.dt750_089.D_RBNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RBNumModColumn), value, Me.dt750_089.D_RBNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RB() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RBColumn), Me.dt750_089.D_RBColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RBColumn), value, Me.dt750_089.D_RBColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RB(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RBColumn), Me.dt750_089.D_RBColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RDNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RDNumModColumn), Me.dt750_089.D_RDNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RDNumModColumn), value, Me.dt750_089.D_RDNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RD() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RDColumn), Me.dt750_089.D_RDColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RDColumn), value, Me.dt750_089.D_RDColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RD(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RDColumn), Me.dt750_089.D_RDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RENumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RENumModColumn), Me.dt750_089.D_RENumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RENumModColumn), value, Me.dt750_089.D_RENumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RE() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_REColumn), Me.dt750_089.D_REColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_REColumn), value, Me.dt750_089.D_REColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_REColumn), Me.dt750_089.D_REColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RFNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RFNumModColumn), Me.dt750_089.D_RFNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RFNumModColumn), value, Me.dt750_089.D_RFNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RF() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RFColumn), Me.dt750_089.D_RFColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RFColumn), value, Me.dt750_089.D_RFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RF(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RFColumn), Me.dt750_089.D_RFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RGNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RGNumModColumn), Me.dt750_089.D_RGNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RGNumModColumn), value, Me.dt750_089.D_RGNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RG() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RGColumn), Me.dt750_089.D_RGColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RGColumn), value, Me.dt750_089.D_RGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RG(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RGColumn), Me.dt750_089.D_RGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' D_RHNumMod and D_RH are distinct from C_Num_RH and C_RH in the C block. The shared RH
        ''' letters link no columns, and C_Num_RH is even a different width, Short against the Long
        ''' used by the other C counts.
        ''' </summary>
        Public Property D_RHNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RHNumModColumn), Me.dt750_089.D_RHNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RHNumModColumn), value, Me.dt750_089.D_RHNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RH() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RHColumn), Me.dt750_089.D_RHColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RHColumn), value, Me.dt750_089.D_RHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RH(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RHColumn), Me.dt750_089.D_RHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' D_RJNumMod follows the standard Short pattern, with GetFieldShort on read and SetField
        ''' on write.
        ''' </summary>
        Public Property D_RJNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RJNumModColumn), Me.dt750_089.D_RJNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RJNumModColumn), value, Me.dt750_089.D_RJNumModColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Class ds750_089
  Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

  Partial Public Class _750_089Row
    Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


    ''' <summary>
    ''' D_VO is read through GetFieldDec with False, and its overload forwards the caller's flag,
    ''' the same as every other D amount.
    ''' </summary>
    Public Property D_VO() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.D_VOColumn), Me.dt750_089.D_VOColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.D_VOColumn), Value, Me.dt750_089.D_VOColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property D_VO(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.D_VOColumn), Me.dt750_089.D_VOColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' D_StudiNumMod and D_Studi form the last pair. A_QuoFissa_Studi in the A block is a separate
    ''' column, and nothing here links it to this pair.
    ''' </summary>
    Public Property D_StudiNumMod() As Short
      Get
        Return Me.GetFieldShort(Me(Me.dt750_089.D_StudiNumModColumn), Me.dt750_089.D_StudiNumModColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        Me.SetField(Me(Me.dt750_089.D_StudiNumModColumn), Value, Me.dt750_089.D_StudiNumModColumn.ColumnName)
      End Set
    End Property

    Public Property D_Studi() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.D_StudiColumn), Me.dt750_089.D_StudiColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.D_StudiColumn), Value, Me.dt750_089.D_StudiColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property D_Studi(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.D_StudiColumn), Me.dt750_089.D_StudiColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' D_Totale is read and written like any amount. The thirty D amounts are not summed into it
    ''' here, so a caller that changes an amount must also set this total if the two are to agree.
    ''' </summary>
    Public Property D_Totale() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.D_TotaleColumn), Me.dt750_089.D_TotaleColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.D_TotaleColumn), Value, Me.dt750_089.D_TotaleColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property D_Totale(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.D_TotaleColumn), Me.dt750_089.D_TotaleColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' E_TotCompPos opens the E block. It is stored as given, and nothing here compares it with the
    ''' A to D totals.
    ''' </summary>
    Public Property E_TotCompPos() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_TotCompPosColumn), Me.dt750_089.E_TotCompPosColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.E_TotCompPosColumn), Value, Me.dt750_089.E_TotCompPosColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property E_TotCompPos(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_TotCompPosColumn), Me.dt750_089.E_TotCompPosColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' E_Perc is a Decimal that is neither scaled nor range-checked on write. Whether 5 or 0.05
    ''' ends up in the column depends only on the caller.
    ''' </summary>
    Public Property E_Perc() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_PercColumn), Me.dt750_089.E_PercColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.E_PercColumn), Value, Me.dt750_089.E_PercColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property E_Perc(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_PercColumn), Me.dt750_089.E_PercColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Nothing here checks E_Minimo against E_Massimo. Setting the minimum to 100 and the maximum
    ''' to 50 stores both values as given.
    ''' </summary>
    Public Property E_Minimo() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_MinimoColumn), Me.dt750_089.E_MinimoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.E_MinimoColumn), Value, Me.dt750_089.E_MinimoColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property E_Minimo(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_MinimoColumn), Me.dt750_089.E_MinimoColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' E_Massimo is written without reference to E_Minimo or E_Totale, like the B block's
    ''' B_Massimo.
    ''' </summary>
    Public Property E_Massimo() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_MassimoColumn), Me.dt750_089.E_MassimoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.E_MassimoColumn), Value, Me.dt750_089.E_MassimoColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property E_Massimo(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_MassimoColumn), Me.dt750_089.E_MassimoColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Unlike CalcTot, this short is stored without any check of bridator value.
    ''' </summary>
    Public Property E_CalTotale() As Short
      Get
        ' GetFieldShort is used with no Boolean flag, so E_CalTotale has no read-only overload,
        ' unlike the Decimal columns of the E block.
        Return Me.GetFieldShort(Me(Me.dt750_089.E_CalTotaleColumn), Me.dt750_089.E_CalTotaleColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        Me.SetField(Me(Me.dt750_089.E_CalTotaleColumn), Value, Me.dt750_089.E_CalTotaleColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' E_Totale is independent of E_CalTotale. Changing the switch does not recompute or clear the
    ''' total.
    ''' </summary>
    Public Property E_Totale() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_TotaleColumn), Me.dt750_089.E_TotaleColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.E_TotaleColumn), Value, Me.dt750_089.E_TotaleColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property E_Totale(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.E_TotaleColumn), Me.dt750_089.E_TotaleColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property CalcTot() As Short
      Get
        ' The getter does not repeat the 0, 1 or 2 check, so a value stored by other means, for
        ' example through the row indexer, is returned as it is.
        Return Me.GetFieldShort(Me(Me.dt750_089.CalcTotColumn), Me.dt750_089.CalcTotColumn.ColumnName)
      End Get
      Set(ByVal Value As Short)
        ' The text of Value is searched for inside 0|1|2, which for a Short admits exactly 0, 1
        ' and 2. For example, 5 gives "5" and is not found; -1 gives "-1" and is not found; 10
        ' gives "10" and is not found, because bars separate the digits; 2 gives "2", is found and
        ' gets written.
        If Not "0|1|2".Contains(Value.ToString) Then
          ' A rejected value raises no exception. The user sees a modal message box and the column
          ' keeps bridator previous value, so the caller gets no signal that the assignment did not
          ' happen.
          MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna CalcTot della tabella 750_089", Value.ToString))
        Else
          ' This branch runs only for 0, 1 or 2, so this property never writes any other value
          ' into CalcTot.
          Me.SetField(Me(Me.dt750_089.CalcTotColumn), Value, Me.dt750_089.CalcTotColumn.ColumnName)
        End If
      End Set
    End Property

    ''' <summary>
    ''' MaxComp is stored independently. Compenso is not clamped to it on either side.
    ''' </summary>
    Public Property MaxComp() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.MaxCompColumn), Me.dt750_089.MaxCompColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.MaxCompColumn), Value, Me.dt750_089.MaxCompColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property MaxComp(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.MaxCompColumn), Me.dt750_089.MaxCompColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' GetFieldString takes no flag. Because Comp_A has MaxLength 1, passing a longer string to
    ''' SetField is refused by the column rather than cut.
    ''' </summary>
    Public Property Comp_A() As String
      Get
        Return Me.GetFieldString(Me(Me.dt750_089.Comp_AColumn), Me.dt750_089.Comp_AColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dt750_089.Comp_AColumn), Value, Me.dt750_089.Comp_AColumn.ColumnName)
      End Set
    End Property

    Public Property Comp_B() As String
      Get
        Return Me.GetFieldString(Me(Me.dt750_089.Comp_BColumn), Me.dt750_089.Comp_BColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dt750_089.Comp_BColumn), Value, Me.dt750_089.Comp_BColumn.ColumnName)
      End Set
    End Property

    Public Property Comp_C() As String
      Get
        Return Me.GetFieldString(Me(Me.dt750_089.Comp_CColumn), Me.dt750_089.Comp_CColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dt750_089.Comp_CColumn), Value, Me.dt750_089.Comp_CColumn.ColumnName)
      End Set
    End Property

    Public Property Comp_D() As String
      Get
        Return Me.GetFieldString(Me(Me.dt750_089.Comp_DColumn), Me.dt750_089.Comp_DColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dt750_089.Comp_DColumn), Value, Me.dt750_089.Comp_DColumn.ColumnName)
      End Set
    End Property

    Public Property Comp_E() As String
      Get
        Return Me.GetFieldString(Me(Me.dt750_089.Comp_EColumn), Me.dt750_089.Comp_EColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dt750_089.Comp_EColumn), Value, Me.dt750_089.Comp_EColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' Compenso is written as given. Neither Pagato nor MaxComp is consulted when it is set.
    ''' </summary>
    Public Property Compenso() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.CompensoColumn), Me.dt750_089.CompensoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.CompensoColumn), Value, Me.dt750_089.CompensoColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property Compenso(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.CompensoColumn), Me.dt750_089.CompensoColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Pagato is a separate Decimal, so recording a payment does not change Compenso or any total
    ''' in this row.
    ''' </summary>
    Public Property Pagato() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.PagatoColumn), Me.dt750_089.PagatoColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.PagatoColumn), Value, Me.dt750_089.PagatoColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property Pagato(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.PagatoColumn), Me.dt750_089.PagatoColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' The Cripto pair uses the same read, write and flag overload pattern as the other A amounts,
    ''' although its columns sit near the end of the table.
    ''' </summary>
    Public Property A_CriptoIAcc() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.A_CriptoIAccColumn), Me.dt750_089.A_CriptoIAccColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.A_CriptoIAccColumn), Value, Me.dt750_089.A_CriptoIAccColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property A_CriptoIAcc(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.A_CriptoIAccColumn), Me.dt750_089.A_CriptoIAccColumn.ColumnName, bolNegative)
      End Get
    End Property

    Public Property A_CriptoIIAcc() As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.A_CriptoIIAccColumn), Me.dt750_089.A_CriptoIIAccColumn.ColumnName, False)
      End Get
      Set(ByVal Value As Decimal)
        Me.SetField(Me(Me.dt750_089.A_CriptoIIAccColumn), Value, Me.dt750_089.A_CriptoIIAccColumn.ColumnName)
      End Set
    End Property

    Public ReadOnly Property A_CriptoIIAcc(ByVal bolNegative As Boolean) As Decimal
      Get
        Return Me.GetFieldDec(Me(Me.dt750_089.A_CriptoIIAccColumn), Me.dt750_089.A_CriptoIIAccColumn.ColumnName, bolNegative)
      End Get
    End Property

    ''' <summary>
    ''' Sys_NumArc is part of the primary key. Changing it on a row already in the table is checked
    ''' against the unique constraint and fails with ConstraintException if the three key values
    ''' then equal another row's.
    ''' </summary>
    Public Property Sys_NumArc() As String
      Get
        Return Me.GetFieldString(Me(Me.dt750_089.Sys_NumArcColumn), Me.dt750_089.Sys_NumArcColumn.ColumnName)
      End Get
      Set(ByVal Value As String)
        Me.SetField(Me(Me.dt750_089.Sys_NumArcColumn), Value, Me.dt750_089.Sys_NumArcColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' The setter can overwrite the auto-increment number. AutoIncrement only supplies values for
    ''' new rows and does not block a later assignment, even one that repeats another row's number,
    ''' since Sys_Identity is outside the key.
    ''' </summary>
    Public Property Sys_Identity() As Integer
      Get
        Return Me.GetFieldInt(Me(Me.dt750_089.Sys_IdentityColumn), Me.dt750_089.Sys_IdentityColumn.ColumnName)
      End Get
      Set(ByVal Value As Integer)
        Me.SetField(Me(Me.dt750_089.Sys_IdentityColumn), Value, Me.dt750_089.Sys_IdentityColumn.ColumnName)
      End Set
    End Property

    ''' <summary>
    ''' GetFieldInt reads the Integer column. Because AllowDBNull is False, a row already in the
    ''' table always holds a value here.
    ''' </summary>
    Public Property Sys_NumDic() As Integer
      Get
        Return Me.GetFieldInt(Me(Me.dt750_089.Sys_NumDicColumn), Me.dt750_089.Sys_NumDicColumn.ColumnName)
      End Get
      Set(ByVal Value As Integer)
        Me.SetField(Me(Me.dt750_089.Sys_NumDicColumn), Value, Me.dt750_089.Sys_NumDicColumn.ColumnName)
      End Set
    End Property

  End Class

End Class
