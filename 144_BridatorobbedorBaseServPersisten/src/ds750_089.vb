Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Data.SqlTypes

Partial Public Class ds750_089
    Inherits DataSetBase

    Partial Public Class _750_089DataTable
        Inherits DataTableBase
        Implements System.Collections.IEnumerable

#Region "Column Definitions"
        ''' <summary>
        ''' Builds every column in a fixed sequence and then the unique key. Column ordinals and
        ''' ItemArray order follow this sequence, so inserting a column in the middle shifts the
        ''' index of every later column, while appending at the end keeps existing ordinals.
        ''' </summary>
        Private Sub InitClass()
            dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            ' MaxLength applies to every String column here. Assigning a longer string throws
            ' ArgumentException instead of truncating it, so callers must trim values beforehand.
            dcFLAG.MaxLength = 1
            Columns.Add(dcFLAG)

            dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
            dcDatVar.MaxLength = 6
            Columns.Add(dcDatVar)

            dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
            dcOraVar.MaxLength = 4
            Columns.Add(dcOraVar)

            dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Columns.Add(dcFlagEdit)

            dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The "PK" extended property only tags the column for code that reads
            ' ExtendedProperties and enforces nothing by itself. Uniqueness comes from the
            ' constraint at the end of this method, whose third part, Sys_NumArc, has no such tag.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiavePadre)

            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Columns.Add(dcChiaveCustom)

            ' Short columns accept only -32768 to 32767, so an assigned value outside that range
            ' fails conversion and is not stored.
            dcCalcolo = New DataColumn("Calcolo", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCalcolo)

            dcForzaQuadro = New DataColumn("ForzaQuadro", GetType(String), Nothing, System.Data.MappingType.Element)
            dcForzaQuadro.MaxLength = 1
            Columns.Add(dcForzaQuadro)

            dcCodComp = New DataColumn("CodComp", GetType(String), Nothing, System.Data.MappingType.Element)
            dcCodComp.MaxLength = 10
            Columns.Add(dcCodComp)

            dcScaricato = New DataColumn("Scaricato", GetType(String), Nothing, System.Data.MappingType.Element)
            dcScaricato.MaxLength = 1
            Columns.Add(dcScaricato)

            ' Apart from the key columns, Sys_Identity and Sys_NumDic, every column keeps the
            ' default AllowDBNull of True. Readers of these amounts must check for DBNull before
            ' converting.
            dcCompensoPrec = New DataColumn("CompensoPrec", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCompensoPrec)

            dcA_Base = New DataColumn("A_Base", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_Base)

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

            dcA_Totale = New DataColumn("A_Totale", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_Totale)

            dcB_ReddEuro = New DataColumn("B_ReddEuro", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcB_ReddEuro)

            dcB_Perc = New DataColumn("B_Perc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcB_Perc)

            dcB_Minimo = New DataColumn("B_Minimo", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcB_Minimo)

            dcB_Massimo = New DataColumn("B_Massimo", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcB_Massimo)

            ' B_CalcTotale is a Short, while the amounts around it are Decimal.
            dcB_CalcTotale = New DataColumn("B_CalcTotale", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcB_CalcTotale)

            dcB_Totale = New DataColumn("B_Totale", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcB_Totale)

            ' The C_Num_* count columns are Long, except C_Num_RH, which is Short and therefore
            ' tops out at 32767.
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

            dcC_Totale = New DataColumn("C_Totale", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcC_Totale)

            ' The D block repeats one pattern: a Short *NumMod column followed by bridator Decimal
            ' amount column. Any pair added later should keep that adjacency so that positional
            ' code stays aligned.
            dcD_ACNumMod = New DataColumn("D_ACNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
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

            dcD_TRNumMod = New DataColumn("D_TRNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_TRNumMod)

            dcD_TR = New DataColumn("D_TR", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_TR)

            dcD_VONumMod = New DataColumn("D_VONumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_VONumMod)

            dcD_VO = New DataColumn("D_VO", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_VO)

            ' Studi follows the same NumMod/amount pairing as the other D columns.
            dcD_StudiNumMod = New DataColumn("D_StudiNumMod", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_StudiNumMod)

            dcD_Studi = New DataColumn("D_Studi", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_Studi)

            dcD_Totale = New DataColumn("D_Totale", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcD_Totale)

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

            ' CalcTot is a Short, like the other Calc* columns.
            dcCalcTot = New DataColumn("CalcTot", GetType(Short), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCalcTot)

            dcMaxComp = New DataColumn("MaxComp", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcMaxComp)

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

            dcCompenso = New DataColumn("Compenso", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcCompenso)

            dcPagato = New DataColumn("Pagato", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcPagato)

            ' These two columns come after Compenso and Pagato, so their ordinals are higher than
            ' those of the other A_ columns even though they share the prefix.
            dcA_CriptoIAcc = New DataColumn("A_CriptoIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_CriptoIAcc)

            dcA_CriptoIIAcc = New DataColumn("A_CriptoIIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Columns.Add(dcA_CriptoIIAcc)

            ' Sys_NumArc is the third part of the unique key and is limited to 3 characters.
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            Columns.Add(dcSys_NumArc)

            ' The identity is generated on the client: starting at seed 1 with step 1, the first
            ' added row gets 1, the next 2, and so on. AllowDBNull False is satisfied without the
            ' caller supplying a value.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            ' The identity is not part of the unique key, so two rows with different identities
            ' can still collide on the key.
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Columns.Add(dcSys_Identity)

            ' Sys_NumDic disallows DBNull and has no default value. A row added without it set
            ' throws NoNullAllowedException.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Integer), Nothing, System.Data.MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            Columns.Add(dcSys_NumDic)

            ' This line must follow the Columns.Add calls, because a UniqueConstraint can only
            ' reference columns that already belong to the table. Passing True makes these three
            ' columns the table's PrimaryKey, so ADO.NET also sets AllowDBNull False on them. All
            ' three must therefore be filled before a row is added.
            Constraints.Add(New UniqueConstraint("Uqc750_089", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))

        End Sub 'InitClass

        ''' <summary>
        ''' Each accessor returns the field set in InitClass, so all of them return Nothing until
        ''' InitClass has run. Changing a property on the returned DataColumn changes the live table
        ''' column.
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
        ''' This returns the second PrimaryKey column, which holds at most 3 characters.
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

        ''' <summary>
        ''' This returns a Long column. Values read from it come back boxed as Long, not Integer, so
        ''' a direct cast to Integer fails.
        ''' </summary>
        Public ReadOnly Property C_Num_TerColumn() As DataColumn
            Get
                Return dcC_Num_Ter
            End Get
        End Property

#End Region

    End Class    '_750_089DataTable

End Class   'ds750_089
