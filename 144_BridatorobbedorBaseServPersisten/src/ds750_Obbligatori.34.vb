Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlTypes
Imports Microsoft.VisualBasic
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_450DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        'PROPERTIES (implements IEnumerable
        '            to allow foreach cycle on this tables
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds the table schema: one DataColumn per field, added in this order, then the
        ''' composite key. Each column's ordinal is bridator position in this sequence, so moving or
        ''' inserting a column shifts the index of every column after it. All columns use
        ''' MappingType.Element, so in DataSet XML each value is written as a child element of the
        ''' row, not as an attribute.
        ''' </summary>
        Private Sub InitClass()

            ' The flag columns (FLAG, FlagEdit, IIAccDL124, the Ridetermina and _Vers columns) are
            ' one-character strings. MaxLength makes ADO.NET reject a longer value when it is
            ' assigned instead of truncating it; the same holds for every string column with a
            ' MaxLength below.
            dcFLAG = New DataColumn("FLAG", GetType(System.String), Nothing, MappingType.Element)
            dcFLAG.MaxLength = 1
            Me.Columns.Add(dcFLAG)

            ' DatVar and OraVar are kept as fixed-width strings of 6 and 4 characters, not as
            ' DateTime, and this table does no parsing or formatting of them.
            dcDatVar = New DataColumn("DatVar", GetType(System.String), Nothing, MappingType.Element)
            dcDatVar.MaxLength = 6
            Me.Columns.Add(dcDatVar)

            dcOraVar = New DataColumn("OraVar", GetType(System.String), Nothing, MappingType.Element)
            dcOraVar.MaxLength = 4
            Me.Columns.Add(dcOraVar)

            dcFlagEdit = New DataColumn("FlagEdit", GetType(System.String), Nothing, MappingType.Element)
            dcFlagEdit.MaxLength = 1
            Me.Columns.Add(dcFlagEdit)

            dcChiavePadre = New DataColumn("ChiavePadre", GetType(System.String), Nothing, MappingType.Element)
            dcChiavePadre.MaxLength = 4
            ' The "PK" entry is only metadata in ExtendedProperties, for code that reads it. The
            ' table key itself comes from the UniqueConstraint added at the end of InitClass. That
            ' key also includes Sys_NumArc, which carries no such tag.
            dcChiavePadre.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiavePadre)

            dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(System.String), Nothing, MappingType.Element)
            dcChiaveCustom.MaxLength = 3
            dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(dcChiaveCustom)

            ' Calcolo and the other Calc columns are Int16. The DataRow converts an assigned value
            ' to the column type, so a value outside -32768 to 32767 is rejected on assignment.
            dcCalcolo = New DataColumn("Calcolo", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcCalcolo)

            dcI_CodReg = New DataColumn("I_CodReg", GetType(System.String), Nothing, MappingType.Element)
            dcI_CodReg.MaxLength = 2
            Me.Columns.Add(dcI_CodReg)

            dcI_DesReg_Irap = New DataColumn("I_DesReg_Irap", GetType(System.String), Nothing, MappingType.Element)
            dcI_DesReg_Irap.MaxLength = 28
            Me.Columns.Add(dcI_DesReg_Irap)

            ' Amounts use two CLR types. Whole figures such as I_TotImpRid_Rid, I_CreIrap and the
            ' Imposta and CreIRESDaRX columns are Int64. The advance, credit-used and to-pay
            ' columns are Decimal.
            dcI_TotImpRid_Rid = New DataColumn("I_TotImpRid_Rid", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_TotImpRid_Rid)

            dcI_CreIrap = New DataColumn("I_CreIrap", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_CreIrap)

            dcI_CalcCredIRAP = New DataColumn("I_CalcCredIRAP", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_CalcCredIRAP)

            dcI_CreDimAcc = New DataColumn("I_CreDimAcc", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_CreDimAcc)

            dcI_FlagCalcAcc_Rid = New DataColumn("I_FlagCalcAcc_Rid", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_FlagCalcAcc_Rid)

            dcI_ImpAcconto_Rid = New DataColumn("I_ImpAcconto_Rid", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_ImpAcconto_Rid)

            dcI_AccTot_Rid = New DataColumn("I_AccTot_Rid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_AccTot_Rid)

            dcI_IAccDov_Rid = New DataColumn("I_IAccDov_Rid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_IAccDov_Rid)

            dcI_IAccVers_Rid = New DataColumn("I_IAccVers_Rid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_IAccVers_Rid)

            dcI_IIAccDov_Rid = New DataColumn("I_IIAccDov_Rid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_IIAccDov_Rid)

            dcI_IIAccVers_Rid = New DataColumn("I_IIAccVers_Rid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_IIAccVers_Rid)

            dcI_CredUtil_Rid = New DataColumn("I_CredUtil_Rid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_CredUtil_Rid)

            dcQ_CreIRESDaRX = New DataColumn("Q_CreIRESDaRX", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_CreIRESDaRX)

            dcQ_CalcCredIRES = New DataColumn("Q_CalcCredIRES", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_CalcCredIRES)

            dcQ_CreDimAcc = New DataColumn("Q_CreDimAcc", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_CreDimAcc)

            dcQ_CalcAcconti = New DataColumn("Q_CalcAcconti", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_CalcAcconti)

            dcQ_Imposta = New DataColumn("Q_Imposta", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_Imposta)

            dcQ_AccTot = New DataColumn("Q_AccTot", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_AccTot)

            dcQ_IAccDov = New DataColumn("Q_IAccDov", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_IAccDov)

            dcQ_IIAccDov = New DataColumn("Q_IIAccDov", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_IIAccDov)

            dcQ_IAccDaVers = New DataColumn("Q_IAccDaVers", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_IAccDaVers)

            dcQ_IIAccDaVers = New DataColumn("Q_IIAccDaVers", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_IIAccDaVers)

            dcQ_CredUtil = New DataColumn("Q_CredUtil", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_CredUtil)

            dcI_DaVersare = New DataColumn("I_DaVersare", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_DaVersare)

            dcQ_DaVersare = New DataColumn("Q_DaVersare", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_DaVersare)

            dcIIAccDL124_Calc = New DataColumn("IIAccDL124_Calc", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcIIAccDL124_Calc)

            dcIIAccDL124 = New DataColumn("IIAccDL124", GetType(System.String), Nothing, MappingType.Element)
            dcIIAccDL124.MaxLength = 1
            Me.Columns.Add(dcIIAccDL124)

            ' The W2_, W_ and W8_ groups repeat the same suffixes with the same types.
            ' CreIRESDaRX, CreDimAcc and Imposta are Int64, CalcCredIRES and Calc_Acc are Int16,
            ' and AccTot, IAcc, IAccDaVers, IIAcc, IIAccDaVers and IrpCre are Decimal.
            dcW2_CreIRESDaRX = New DataColumn("W2_CreIRESDaRX", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_CreIRESDaRX)

            dcW2_CalcCredIRES = New DataColumn("W2_CalcCredIRES", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_CalcCredIRES)

            dcW2_CreDimAcc = New DataColumn("W2_CreDimAcc", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_CreDimAcc)

            dcW2_Calc_Acc = New DataColumn("W2_Calc_Acc", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_Calc_Acc)

            dcW2_Imposta = New DataColumn("W2_Imposta", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_Imposta)

            dcW2_AccTot = New DataColumn("W2_AccTot", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_AccTot)

            dcW2_IAcc = New DataColumn("W2_IAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IAcc)

            dcW2_IAccDaVers = New DataColumn("W2_IAccDaVers", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IAccDaVers)

            dcW2_IIAcc = New DataColumn("W2_IIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IIAcc)

            dcW2_IIAccDaVers = New DataColumn("W2_IIAccDaVers", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IIAccDaVers)

            dcW2_IrpCre = New DataColumn("W2_IrpCre", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IrpCre)

            dcW_CreIRESDaRX = New DataColumn("W_CreIRESDaRX", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_CreIRESDaRX)

            dcW_CalcCredIRES = New DataColumn("W_CalcCredIRES", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_CalcCredIRES)

            dcW_CreDimAcc = New DataColumn("W_CreDimAcc", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_CreDimAcc)

            dcW_Calc_Acc = New DataColumn("W_Calc_Acc", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_Calc_Acc)

            dcW_Imposta = New DataColumn("W_Imposta", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_Imposta)

            dcW_AccTot = New DataColumn("W_AccTot", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_AccTot)

            dcW_IAcc = New DataColumn("W_IAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IAcc)

            dcW_IAccDaVers = New DataColumn("W_IAccDaVers", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IAccDaVers)

            dcW_IIAcc = New DataColumn("W_IIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IIAcc)

            dcW_IIAccDaVers = New DataColumn("W_IIAccDaVers", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IIAccDaVers)

            dcW_IrpCre = New DataColumn("W_IrpCre", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IrpCre)

            ' W2_DaVersare and W_DaVersare sit after the W_ group instead of inside their own
            ' groups, while W8_DaVersare is inside the W8_ block. Column ordinals therefore follow
            ' no single pattern across the groups.
            dcW2_DaVersare = New DataColumn("W2_DaVersare", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_DaVersare)

            dcW_DaVersare = New DataColumn("W_DaVersare", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_DaVersare)

            ' From here I_, Q_, W2_ and W_ each get the same eight recalculation columns. These
            ' are a one-character _Vers flag, Ridetermina_I and Ridetermina as one-character
            ' strings, then AccRid, the recalculated first and second advance due and the first
            ' and second advance to pay, all Decimal. W8_ has the same set, but bridator _Vers flag
            ' sits earlier, right after W8_IIAccDaVers.
            dcI_IAccVers_Rid_Vers = New DataColumn("I_IAccVers_Rid_Vers", GetType(System.String), Nothing, MappingType.Element)
            dcI_IAccVers_Rid_Vers.MaxLength = 1
            Me.Columns.Add(dcI_IAccVers_Rid_Vers)

            dcI_Ridetermina_I = New DataColumn("I_Ridetermina_I", GetType(System.String), Nothing, MappingType.Element)
            dcI_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(dcI_Ridetermina_I)

            dcI_Ridetermina = New DataColumn("I_Ridetermina", GetType(System.String), Nothing, MappingType.Element)
            dcI_Ridetermina.MaxLength = 1
            Me.Columns.Add(dcI_Ridetermina)

            dcI_AccRid = New DataColumn("I_AccRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_AccRid)

            dcI_IAccDovRid = New DataColumn("I_IAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_IAccDovRid)

            dcI_IIAccDovRid = New DataColumn("I_IIAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_IIAccDovRid)

            dcI_IAccDaVersRid = New DataColumn("I_IAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_IAccDaVersRid)

            dcI_IIAccDaVersRid = New DataColumn("I_IIAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcI_IIAccDaVersRid)

            dcQ_IAccDaVer_Vers = New DataColumn("Q_IAccDaVer_Vers", GetType(System.String), Nothing, MappingType.Element)
            dcQ_IAccDaVer_Vers.MaxLength = 1
            Me.Columns.Add(dcQ_IAccDaVer_Vers)

            dcQ_Ridetermina_I = New DataColumn("Q_Ridetermina_I", GetType(System.String), Nothing, MappingType.Element)
            dcQ_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(dcQ_Ridetermina_I)

            dcQ_Ridetermina = New DataColumn("Q_Ridetermina", GetType(System.String), Nothing, MappingType.Element)
            dcQ_Ridetermina.MaxLength = 1
            Me.Columns.Add(dcQ_Ridetermina)

            dcQ_AccRid = New DataColumn("Q_AccRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_AccRid)

            dcQ_IAccDovRid = New DataColumn("Q_IAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_IAccDovRid)

            dcQ_IIAccDovRid = New DataColumn("Q_IIAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_IIAccDovRid)

            dcQ_IAccDaVersRid = New DataColumn("Q_IAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_IAccDaVersRid)

            dcQ_IIAccDaVersRid = New DataColumn("Q_IIAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcQ_IIAccDaVersRid)

            dcW2_IAccDaVers_Vers = New DataColumn("W2_IAccDaVers_Vers", GetType(System.String), Nothing, MappingType.Element)
            dcW2_IAccDaVers_Vers.MaxLength = 1
            Me.Columns.Add(dcW2_IAccDaVers_Vers)

            dcW2_Ridetermina_I = New DataColumn("W2_Ridetermina_I", GetType(System.String), Nothing, MappingType.Element)
            dcW2_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(dcW2_Ridetermina_I)

            dcW2_Ridetermina = New DataColumn("W2_Ridetermina", GetType(System.String), Nothing, MappingType.Element)
            dcW2_Ridetermina.MaxLength = 1
            Me.Columns.Add(dcW2_Ridetermina)

            dcW2_AccRid = New DataColumn("W2_AccRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_AccRid)

            dcW2_IAccDovRid = New DataColumn("W2_IAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IAccDovRid)

            dcW2_IIAccDovRid = New DataColumn("W2_IIAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IIAccDovRid)

            dcW2_IAccDaVersRid = New DataColumn("W2_IAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IAccDaVersRid)

            dcW2_IIAccDaVersRid = New DataColumn("W2_IIAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW2_IIAccDaVersRid)

            dcW_IAccDaVers_Vers = New DataColumn("W_IAccDaVers_Vers", GetType(System.String), Nothing, MappingType.Element)
            dcW_IAccDaVers_Vers.MaxLength = 1
            Me.Columns.Add(dcW_IAccDaVers_Vers)

            dcW_Ridetermina_I = New DataColumn("W_Ridetermina_I", GetType(System.String), Nothing, MappingType.Element)
            dcW_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(dcW_Ridetermina_I)

            dcW_Ridetermina = New DataColumn("W_Ridetermina", GetType(System.String), Nothing, MappingType.Element)
            dcW_Ridetermina.MaxLength = 1
            Me.Columns.Add(dcW_Ridetermina)

            dcW_AccRid = New DataColumn("W_AccRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_AccRid)

            dcW_IAccDovRid = New DataColumn("W_IAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IAccDovRid)

            dcW_IIAccDovRid = New DataColumn("W_IIAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IIAccDovRid)

            dcW_IAccDaVersRid = New DataColumn("W_IAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IAccDaVersRid)

            dcW_IIAccDaVersRid = New DataColumn("W_IIAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW_IIAccDaVersRid)

            dcSimulaRide = New DataColumn("SimulaRide", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcSimulaRide)

            dcW8_CreIRESDaRX = New DataColumn("W8_CreIRESDaRX", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_CreIRESDaRX)

            dcW8_CalcCredIRES = New DataColumn("W8_CalcCredIRES", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_CalcCredIRES)

            dcW8_CreDimAcc = New DataColumn("W8_CreDimAcc", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_CreDimAcc)

            dcW8_Calc_Acc = New DataColumn("W8_Calc_Acc", GetType(System.Int16), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_Calc_Acc)

            dcW8_Imposta = New DataColumn("W8_Imposta", GetType(System.Int64), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_Imposta)

            dcW8_AccTot = New DataColumn("W8_AccTot", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_AccTot)

            dcW8_IAcc = New DataColumn("W8_IAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IAcc)

            dcW8_IAccDaVers = New DataColumn("W8_IAccDaVers", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IAccDaVers)

            dcW8_IIAcc = New DataColumn("W8_IIAcc", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IIAcc)

            dcW8_IIAccDaVers = New DataColumn("W8_IIAccDaVers", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IIAccDaVers)

            dcW8_IAccDaVers_Vers = New DataColumn("W8_IAccDaVers_Vers", GetType(System.String), Nothing, MappingType.Element)
            dcW8_IAccDaVers_Vers.MaxLength = 1
            Me.Columns.Add(dcW8_IAccDaVers_Vers)

            dcW8_IrpCre = New DataColumn("W8_IrpCre", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IrpCre)

            dcW8_DaVersare = New DataColumn("W8_DaVersare", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_DaVersare)

            dcW8_Ridetermina_I = New DataColumn("W8_Ridetermina_I", GetType(System.String), Nothing, MappingType.Element)
            dcW8_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(dcW8_Ridetermina_I)

            dcW8_Ridetermina = New DataColumn("W8_Ridetermina", GetType(System.String), Nothing, MappingType.Element)
            dcW8_Ridetermina.MaxLength = 1
            Me.Columns.Add(dcW8_Ridetermina)

            dcW8_AccRid = New DataColumn("W8_AccRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_AccRid)

            dcW8_IAccDovRid = New DataColumn("W8_IAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IAccDovRid)

            dcW8_IIAccDovRid = New DataColumn("W8_IIAccDovRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IIAccDovRid)

            dcW8_IAccDaVersRid = New DataColumn("W8_IAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IAccDaVersRid)

            dcW8_IIAccDaVersRid = New DataColumn("W8_IIAccDaVersRid", GetType(System.Decimal), Nothing, MappingType.Element)
            Me.Columns.Add(dcW8_IIAccDaVersRid)

            ' Sys_NumArc gets no AllowDBNull setting here, but it becomes non-nullable as part of
            ' the primary key added below. ADO.NET sets AllowDBNull to False on every primary-key
            ' column, so a row with Sys_NumArc left empty is rejected.
            dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(System.String), Nothing, MappingType.Element)
            dcSys_NumArc.MaxLength = 3
            Me.Columns.Add(dcSys_NumArc)

            ' Sys_Identity is numbered by the DataTable itself: the first three rows added get 1,
            ' 2 and 3 unless a value is assigned explicitly. It is not part of the key and has no
            ' uniqueness rule of bridator own, so equal values arriving from loaded or merged rows are
            ' not rejected.
            dcSys_Identity = New DataColumn("Sys_Identity", GetType(System.Int32), Nothing, MappingType.Element)
            dcSys_Identity.AllowDBNull = False
            dcSys_Identity.AutoIncrement = True
            dcSys_Identity.AutoIncrementSeed = 1
            dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(dcSys_Identity)

            ' Sys_NumDic must be set before the row is added. AllowDBNull is False and no
            ' DefaultValue is given, so Rows.Add of a row that still holds DBNull here throws
            ' NoNullAllowedException.
            dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(System.Int32), Nothing, MappingType.Element)
            dcSys_NumDic.AllowDBNull = False
            Me.Columns.Add(dcSys_NumDic)

            ' This must come after all three columns are added, because a constraint can only
            ' reference columns already in this table. Passing True for isPrimaryKey makes the set
            ' (ChiavePadre, ChiaveCustom, Sys_NumArc) the table's PrimaryKey. While constraints
            ' are enforced, a second row with the same three values raises ConstraintException.
            ' Rows.Find takes the three values in this order, e.g. Find(New Object() {"0001",
            ' "001", "001"}). String comparison follows the table's CaseSensitive setting, which
            ' is False by default, so keys that differ only in letter case collide. The table is
            ' still empty here, so no existing rows are checked.
            Me.Constraints.Add(New UniqueConstraint("Uqc750_450", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))
        End Sub

        ''' <summary>
        ''' The Column properties return the DataColumn instances assigned in InitClass, so callers
        ''' can index DataRow values by column object instead of by name. Renaming a column string
        ''' in InitClass leaves these properties working but breaks any lookup by the old name.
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

        Public ReadOnly Property ChiavePadreColumn() As DataColumn
            Get
                Return dcChiavePadre
            End Get
        End Property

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

        Public ReadOnly Property I_CodRegColumn() As DataColumn
            Get
                Return dcI_CodReg
            End Get
        End Property

        Public ReadOnly Property I_DesReg_IrapColumn() As DataColumn
            Get
                Return dcI_DesReg_Irap
            End Get
        End Property

        Public ReadOnly Property I_TotImpRid_RidColumn() As DataColumn
            Get
                Return dcI_TotImpRid_Rid
            End Get
        End Property

        Public ReadOnly Property I_CreIrapColumn() As DataColumn
            Get
                Return dcI_CreIrap
            End Get
        End Property

        Public ReadOnly Property I_CalcCredIRAPColumn() As DataColumn
            Get
                Return dcI_CalcCredIRAP
            End Get
        End Property

        Public ReadOnly Property I_CreDimAccColumn() As DataColumn
            Get
                Return dcI_CreDimAcc
            End Get
        End Property

        Public ReadOnly Property I_FlagCalcAcc_RidColumn() As DataColumn
            Get
                Return dcI_FlagCalcAcc_Rid
            End Get
        End Property

        Public ReadOnly Property I_ImpAcconto_RidColumn() As DataColumn
            Get
                Return dcI_ImpAcconto_Rid
            End Get
        End Property

        Public ReadOnly Property I_AccTot_RidColumn() As DataColumn
            Get
                Return dcI_AccTot_Rid
            End Get
        End Property

        Public ReadOnly Property I_IAccDov_RidColumn() As DataColumn
            Get
                Return dcI_IAccDov_Rid
            End Get
        End Property

        Public ReadOnly Property I_IAccVers_RidColumn() As DataColumn
            Get
                Return dcI_IAccVers_Rid
            End Get
        End Property

        Public ReadOnly Property I_IIAccDov_RidColumn() As DataColumn
            Get
                Return dcI_IIAccDov_Rid
            End Get
        End Property

        Public ReadOnly Property I_IIAccVers_RidColumn() As DataColumn
            Get
                Return dcI_IIAccVers_Rid
            End Get
        End Property

        Public ReadOnly Property I_CredUtil_RidColumn() As DataColumn
            Get
                Return dcI_CredUtil_Rid
            End Get
        End Property

        Public ReadOnly Property Q_CreIRESDaRXColumn() As DataColumn
            Get
                Return dcQ_CreIRESDaRX
            End Get
        End Property

        Public ReadOnly Property Q_CalcCredIRESColumn() As DataColumn
            Get
                Return dcQ_CalcCredIRES
            End Get
        End Property

        Public ReadOnly Property Q_CreDimAccColumn() As DataColumn
            Get
                Return dcQ_CreDimAcc
            End Get
        End Property

        Public ReadOnly Property Q_CalcAccontiColumn() As DataColumn
            Get
                Return dcQ_CalcAcconti
            End Get
        End Property

        Public ReadOnly Property Q_ImpostaColumn() As DataColumn
            Get
                Return dcQ_Imposta
            End Get
        End Property

        Public ReadOnly Property Q_AccTotColumn() As DataColumn
            Get
                Return dcQ_AccTot
            End Get
        End Property

        Public ReadOnly Property Q_IAccDovColumn() As DataColumn
            Get
                Return dcQ_IAccDov
            End Get
        End Property

        Public ReadOnly Property Q_IIAccDovColumn() As DataColumn
            Get
                Return dcQ_IIAccDov
            End Get
        End Property

        Public ReadOnly Property Q_IAccDaVersColumn() As DataColumn
            Get
                Return dcQ_IAccDaVers
            End Get
        End Property

        Public ReadOnly Property Q_IIAccDaVersColumn() As DataColumn
            Get
                Return dcQ_IIAccDaVers
            End Get
        End Property

        Public ReadOnly Property Q_CredUtilColumn() As DataColumn
            Get
                Return dcQ_CredUtil
            End Get
        End Property

        Public ReadOnly Property I_DaVersareColumn() As DataColumn
            Get
                Return dcI_DaVersare
            End Get
        End Property

        Public ReadOnly Property Q_DaVersareColumn() As DataColumn
            Get
                Return dcQ_DaVersare
            End Get
        End Property

        Public ReadOnly Property IIAccDL124_CalcColumn() As DataColumn
            Get
                Return dcIIAccDL124_Calc
            End Get
        End Property

        Public ReadOnly Property IIAccDL124Column() As DataColumn
            Get
                Return dcIIAccDL124
            End Get
        End Property

        Public ReadOnly Property W2_CreIRESDaRXColumn() As DataColumn
            Get
                Return dcW2_CreIRESDaRX
            End Get
        End Property

        Public ReadOnly Property W2_CalcCredIRESColumn() As DataColumn
            Get
                Return dcW2_CalcCredIRES
            End Get
        End Property

        Public ReadOnly Property W2_CreDimAccColumn() As DataColumn
            Get
                Return dcW2_CreDimAcc
            End Get
        End Property

        Public ReadOnly Property W2_Calc_AccColumn() As DataColumn
            Get
                Return dcW2_Calc_Acc
            End Get
        End Property

        Public ReadOnly Property W2_ImpostaColumn() As DataColumn
            Get
                Return dcW2_Imposta
            End Get
        End Property

        Public ReadOnly Property W2_AccTotColumn() As DataColumn
            Get
                Return dcW2_AccTot
            End Get
        End Property

        Public ReadOnly Property W2_IAccColumn() As DataColumn
            Get
                Return dcW2_IAcc
            End Get
        End Property

        Public ReadOnly Property W2_IAccDaVersColumn() As DataColumn
            Get
                Return dcW2_IAccDaVers
            End Get
        End Property

        Public ReadOnly Property W2_IIAccColumn() As DataColumn
            Get
                Return dcW2_IIAcc
            End Get
        End Property

        Public ReadOnly Property W2_IIAccDaVersColumn() As DataColumn
            Get
                Return dcW2_IIAccDaVers
            End Get
        End Property

    End Class

End Class
