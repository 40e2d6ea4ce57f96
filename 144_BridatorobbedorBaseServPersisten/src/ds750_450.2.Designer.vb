Option Strict Off
Option Explicit On

Partial Public Class ds750_450
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_450DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Private Sub InitClass()
            Me.dcFLAG = New System.Data.DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFLAG.MaxLength = 1
            Me.Columns.Add(Me.dcFLAG)
            Me.dcDatVar = New System.Data.DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcDatVar.MaxLength = 6
            Me.Columns.Add(Me.dcDatVar)
            Me.dcOraVar = New System.Data.DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcOraVar.MaxLength = 4
            Me.Columns.Add(Me.dcOraVar)
            Me.dcFlagEdit = New System.Data.DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcFlagEdit.MaxLength = 1
            Me.Columns.Add(Me.dcFlagEdit)
            Me.dcChiavePadre = New System.Data.DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcChiavePadre.MaxLength = 4
            Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcChiavePadre)
            Me.dcChiaveCustom = New System.Data.DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcChiaveCustom.MaxLength = 3
            Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
            Me.Columns.Add(Me.dcChiaveCustom)
            Me.dcCalcolo = New System.Data.DataColumn("Calcolo", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcCalcolo)
            Me.dcI_CodReg = New System.Data.DataColumn("I_CodReg", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcI_CodReg.MaxLength = 2
            Me.Columns.Add(Me.dcI_CodReg)
            Me.dcI_DesReg_Irap = New System.Data.DataColumn("I_DesReg_Irap", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcI_DesReg_Irap.MaxLength = 28
            Me.Columns.Add(Me.dcI_DesReg_Irap)
            Me.dcI_TotImpRid_Rid = New System.Data.DataColumn("I_TotImpRid_Rid", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_TotImpRid_Rid)
            Me.dcI_CreIrap = New System.Data.DataColumn("I_CreIrap", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_CreIrap)
            Me.dcI_CalcCredIRAP = New System.Data.DataColumn("I_CalcCredIRAP", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_CalcCredIRAP)
            Me.dcI_CreDimAcc = New System.Data.DataColumn("I_CreDimAcc", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_CreDimAcc)
            Me.dcI_FlagCalcAcc_Rid = New System.Data.DataColumn("I_FlagCalcAcc_Rid", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_FlagCalcAcc_Rid)
            Me.dcI_ImpAcconto_Rid = New System.Data.DataColumn("I_ImpAcconto_Rid", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_ImpAcconto_Rid)
            Me.dcI_AccTot_Rid = New System.Data.DataColumn("I_AccTot_Rid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_AccTot_Rid)
            Me.dcI_IAccDov_Rid = New System.Data.DataColumn("I_IAccDov_Rid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_IAccDov_Rid)
            Me.dcI_IAccVers_Rid = New System.Data.DataColumn("I_IAccVers_Rid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_IAccVers_Rid)
            Me.dcI_IIAccDov_Rid = New System.Data.DataColumn("I_IIAccDov_Rid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_IIAccDov_Rid)
            Me.dcI_IIAccVers_Rid = New System.Data.DataColumn("I_IIAccVers_Rid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_IIAccVers_Rid)
            Me.dcI_CredUtil_Rid = New System.Data.DataColumn("I_CredUtil_Rid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_CredUtil_Rid)
            Me.dcQ_CreIRESDaRX = New System.Data.DataColumn("Q_CreIRESDaRX", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_CreIRESDaRX)
            Me.dcQ_CalcCredIRES = New System.Data.DataColumn("Q_CalcCredIRES", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_CalcCredIRES)
            Me.dcQ_CreDimAcc = New System.Data.DataColumn("Q_CreDimAcc", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_CreDimAcc)
            Me.dcQ_CalcAcconti = New System.Data.DataColumn("Q_CalcAcconti", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_CalcAcconti)
            Me.dcQ_Imposta = New System.Data.DataColumn("Q_Imposta", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_Imposta)
            Me.dcQ_AccTot = New System.Data.DataColumn("Q_AccTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_AccTot)
            Me.dcQ_IAccDov = New System.Data.DataColumn("Q_IAccDov", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IAccDov)
            Me.dcQ_IIAccDov = New System.Data.DataColumn("Q_IIAccDov", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IIAccDov)
            Me.dcQ_IAccDaVers = New System.Data.DataColumn("Q_IAccDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IAccDaVers)
            Me.dcQ_IIAccDaVers = New System.Data.DataColumn("Q_IIAccDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IIAccDaVers)
            Me.dcQ_CredUtil = New System.Data.DataColumn("Q_CredUtil", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_CredUtil)
            Me.dcI_DaVersare = New System.Data.DataColumn("I_DaVersare", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_DaVersare)
            Me.dcQ_DaVersare = New System.Data.DataColumn("Q_DaVersare", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_DaVersare)
            Me.dcIIAccDL124_Calc = New System.Data.DataColumn("IIAccDL124_Calc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcIIAccDL124_Calc)
            Me.dcIIAccDL124 = New System.Data.DataColumn("IIAccDL124", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcIIAccDL124.MaxLength = 1
            Me.Columns.Add(Me.dcIIAccDL124)
            Me.dcW2_CreIRESDaRX = New System.Data.DataColumn("W2_CreIRESDaRX", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_CreIRESDaRX)
            Me.dcW2_CalcCredIRES = New System.Data.DataColumn("W2_CalcCredIRES", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_CalcCredIRES)
            Me.dcW2_CreDimAcc = New System.Data.DataColumn("W2_CreDimAcc", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_CreDimAcc)
            Me.dcW2_Calc_Acc = New System.Data.DataColumn("W2_Calc_Acc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_Calc_Acc)
            Me.dcW2_Imposta = New System.Data.DataColumn("W2_Imposta", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_Imposta)
            Me.dcW2_AccTot = New System.Data.DataColumn("W2_AccTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_AccTot)
            Me.dcW2_IAcc = New System.Data.DataColumn("W2_IAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IAcc)
            Me.dcW2_IAccDaVers = New System.Data.DataColumn("W2_IAccDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IAccDaVers)
            Me.dcW2_IIAcc = New System.Data.DataColumn("W2_IIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IIAcc)
            Me.dcW2_IIAccDaVers = New System.Data.DataColumn("W2_IIAccDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IIAccDaVers)
            Me.dcW2_IrpCre = New System.Data.DataColumn("W2_IrpCre", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IrpCre)
            Me.dcW_CreIRESDaRX = New System.Data.DataColumn("W_CreIRESDaRX", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_CreIRESDaRX)
            Me.dcW_CalcCredIRES = New System.Data.DataColumn("W_CalcCredIRES", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_CalcCredIRES)
            Me.dcW_CreDimAcc = New System.Data.DataColumn("W_CreDimAcc", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_CreDimAcc)
            Me.dcW_Calc_Acc = New System.Data.DataColumn("W_Calc_Acc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_Calc_Acc)
            Me.dcW_Imposta = New System.Data.DataColumn("W_Imposta", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_Imposta)
            Me.dcW_AccTot = New System.Data.DataColumn("W_AccTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_AccTot)
            Me.dcW_IAcc = New System.Data.DataColumn("W_IAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IAcc)
            Me.dcW_IAccDaVers = New System.Data.DataColumn("W_IAccDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IAccDaVers)
            Me.dcW_IIAcc = New System.Data.DataColumn("W_IIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IIAcc)
            Me.dcW_IIAccDaVers = New System.Data.DataColumn("W_IIAccDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IIAccDaVers)
            Me.dcW_IrpCre = New System.Data.DataColumn("W_IrpCre", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IrpCre)
            Me.dcW2_DaVersare = New System.Data.DataColumn("W2_DaVersare", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_DaVersare)
            Me.dcW_DaVersare = New System.Data.DataColumn("W_DaVersare", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_DaVersare)
            Me.dcI_IAccVers_Rid_Vers = New System.Data.DataColumn("I_IAccVers_Rid_Vers", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcI_IAccVers_Rid_Vers.MaxLength = 1
            Me.Columns.Add(Me.dcI_IAccVers_Rid_Vers)
            Me.dcI_Ridetermina_I = New System.Data.DataColumn("I_Ridetermina_I", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcI_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(Me.dcI_Ridetermina_I)
            Me.dcI_Ridetermina = New System.Data.DataColumn("I_Ridetermina", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcI_Ridetermina.MaxLength = 1
            Me.Columns.Add(Me.dcI_Ridetermina)
            Me.dcI_AccRid = New System.Data.DataColumn("I_AccRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_AccRid)
            Me.dcI_IAccDovRid = New System.Data.DataColumn("I_IAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_IAccDovRid)
            Me.dcI_IIAccDovRid = New System.Data.DataColumn("I_IIAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_IIAccDovRid)
            Me.dcI_IAccDaVersRid = New System.Data.DataColumn("I_IAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_IAccDaVersRid)
            Me.dcI_IIAccDaVersRid = New System.Data.DataColumn("I_IIAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcI_IIAccDaVersRid)
            Me.dcQ_IAccDaVer_Vers = New System.Data.DataColumn("Q_IAccDaVer_Vers", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcQ_IAccDaVer_Vers.MaxLength = 1
            Me.Columns.Add(Me.dcQ_IAccDaVer_Vers)
            Me.dcQ_Ridetermina_I = New System.Data.DataColumn("Q_Ridetermina_I", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcQ_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(Me.dcQ_Ridetermina_I)
            Me.dcQ_Ridetermina = New System.Data.DataColumn("Q_Ridetermina", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcQ_Ridetermina.MaxLength = 1
            Me.Columns.Add(Me.dcQ_Ridetermina)
            Me.dcQ_AccRid = New System.Data.DataColumn("Q_AccRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_AccRid)
            Me.dcQ_IAccDovRid = New System.Data.DataColumn("Q_IAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IAccDovRid)
            Me.dcQ_IIAccDovRid = New System.Data.DataColumn("Q_IIAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IIAccDovRid)
            Me.dcQ_IAccDaVersRid = New System.Data.DataColumn("Q_IAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IAccDaVersRid)
            Me.dcQ_IIAccDaVersRid = New System.Data.DataColumn("Q_IIAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcQ_IIAccDaVersRid)
            Me.dcW2_IAccDaVers_Vers = New System.Data.DataColumn("W2_IAccDaVers_Vers", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW2_IAccDaVers_Vers.MaxLength = 1
            Me.Columns.Add(Me.dcW2_IAccDaVers_Vers)
            Me.dcW2_Ridetermina_I = New System.Data.DataColumn("W2_Ridetermina_I", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW2_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(Me.dcW2_Ridetermina_I)
            Me.dcW2_Ridetermina = New System.Data.DataColumn("W2_Ridetermina", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW2_Ridetermina.MaxLength = 1
            Me.Columns.Add(Me.dcW2_Ridetermina)
            Me.dcW2_AccRid = New System.Data.DataColumn("W2_AccRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_AccRid)
            Me.dcW2_IAccDovRid = New System.Data.DataColumn("W2_IAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IAccDovRid)
            Me.dcW2_IIAccDovRid = New System.Data.DataColumn("W2_IIAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IIAccDovRid)
            Me.dcW2_IAccDaVersRid = New System.Data.DataColumn("W2_IAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IAccDaVersRid)
            Me.dcW2_IIAccDaVersRid = New System.Data.DataColumn("W2_IIAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW2_IIAccDaVersRid)
            Me.dcW_IAccDaVers_Vers = New System.Data.DataColumn("W_IAccDaVers_Vers", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW_IAccDaVers_Vers.MaxLength = 1
            Me.Columns.Add(Me.dcW_IAccDaVers_Vers)
            Me.dcW_Ridetermina_I = New System.Data.DataColumn("W_Ridetermina_I", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(Me.dcW_Ridetermina_I)
            Me.dcW_Ridetermina = New System.Data.DataColumn("W_Ridetermina", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW_Ridetermina.MaxLength = 1
            Me.Columns.Add(Me.dcW_Ridetermina)
            Me.dcW_AccRid = New System.Data.DataColumn("W_AccRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_AccRid)
            Me.dcW_IAccDovRid = New System.Data.DataColumn("W_IAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IAccDovRid)
            Me.dcW_IIAccDovRid = New System.Data.DataColumn("W_IIAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IIAccDovRid)
            Me.dcW_IAccDaVersRid = New System.Data.DataColumn("W_IAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IAccDaVersRid)
            Me.dcW_IIAccDaVersRid = New System.Data.DataColumn("W_IIAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW_IIAccDaVersRid)
            Me.dcSimulaRide = New System.Data.DataColumn("SimulaRide", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcSimulaRide)
            Me.dcW8_CreIRESDaRX = New System.Data.DataColumn("W8_CreIRESDaRX", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_CreIRESDaRX)
            Me.dcW8_CalcCredIRES = New System.Data.DataColumn("W8_CalcCredIRES", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_CalcCredIRES)
            Me.dcW8_CreDimAcc = New System.Data.DataColumn("W8_CreDimAcc", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_CreDimAcc)
            Me.dcW8_Calc_Acc = New System.Data.DataColumn("W8_Calc_Acc", GetType(Short), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_Calc_Acc)
            Me.dcW8_Imposta = New System.Data.DataColumn("W8_Imposta", GetType(Long), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_Imposta)
            Me.dcW8_AccTot = New System.Data.DataColumn("W8_AccTot", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_AccTot)
            Me.dcW8_IAcc = New System.Data.DataColumn("W8_IAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IAcc)
            Me.dcW8_IAccDaVers = New System.Data.DataColumn("W8_IAccDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IAccDaVers)
            Me.dcW8_IIAcc = New System.Data.DataColumn("W8_IIAcc", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IIAcc)
            Me.dcW8_IIAccDaVers = New System.Data.DataColumn("W8_IIAccDaVers", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IIAccDaVers)
            Me.dcW8_IAccDaVers_Vers = New System.Data.DataColumn("W8_IAccDaVers_Vers", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW8_IAccDaVers_Vers.MaxLength = 1
            Me.Columns.Add(Me.dcW8_IAccDaVers_Vers)
            Me.dcW8_IrpCre = New System.Data.DataColumn("W8_IrpCre", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IrpCre)
            Me.dcW8_DaVersare = New System.Data.DataColumn("W8_DaVersare", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_DaVersare)
            Me.dcW8_Ridetermina_I = New System.Data.DataColumn("W8_Ridetermina_I", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW8_Ridetermina_I.MaxLength = 1
            Me.Columns.Add(Me.dcW8_Ridetermina_I)
            Me.dcW8_Ridetermina = New System.Data.DataColumn("W8_Ridetermina", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcW8_Ridetermina.MaxLength = 1
            Me.Columns.Add(Me.dcW8_Ridetermina)
            Me.dcW8_AccRid = New System.Data.DataColumn("W8_AccRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_AccRid)
            Me.dcW8_IAccDovRid = New System.Data.DataColumn("W8_IAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IAccDovRid)
            Me.dcW8_IIAccDovRid = New System.Data.DataColumn("W8_IIAccDovRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IIAccDovRid)
            Me.dcW8_IAccDaVersRid = New System.Data.DataColumn("W8_IAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IAccDaVersRid)
            Me.dcW8_IIAccDaVersRid = New System.Data.DataColumn("W8_IIAccDaVersRid", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.dcW8_IIAccDaVersRid)
            Me.dcSys_NumArc = New System.Data.DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumArc.MaxLength = 3
            Me.Columns.Add(Me.dcSys_NumArc)
            Me.dcSys_Identity = New System.Data.DataColumn("Sys_Identity", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.dcSys_Identity.AllowDBNull = False
            Me.dcSys_Identity.AutoIncrement = True
            Me.dcSys_Identity.AutoIncrementSeed = 1
            Me.dcSys_Identity.AutoIncrementStep = 1
            Me.Columns.Add(Me.dcSys_Identity)
            Me.dcSys_NumDic = New System.Data.DataColumn("Sys_NumDic", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.dcSys_NumDic.AllowDBNull = False
            Me.Columns.Add(Me.dcSys_NumDic)
            Dim uniqueConstraint1 As System.Data.UniqueConstraint = New System.Data.UniqueConstraint("Uqc750_450", New System.Data.DataColumn() {Me.dcChiavePadre, Me.dcChiaveCustom, Me.dcSys_NumArc}, true)
            Me.Constraints.Add(uniqueConstraint1)
        End Sub
        
        Public ReadOnly Property FLAGColumn As System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        
        Public ReadOnly Property DatVarColumn As System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        
        Public ReadOnly Property OraVarColumn As System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        
        Public ReadOnly Property FlagEditColumn As System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        
        Public ReadOnly Property ChiavePadreColumn As System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property
        
        Public ReadOnly Property ChiaveCustomColumn As System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        
        Public ReadOnly Property CalcoloColumn As System.Data.DataColumn
            Get
                Return Me.dcCalcolo
            End Get
        End Property
        
        Public ReadOnly Property I_CodRegColumn As System.Data.DataColumn
            Get
                Return Me.dcI_CodReg
            End Get
        End Property
        
        Public ReadOnly Property I_DesReg_IrapColumn As System.Data.DataColumn
            Get
                Return Me.dcI_DesReg_Irap
            End Get
        End Property
        
        Public ReadOnly Property I_TotImpRid_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_TotImpRid_Rid
            End Get
        End Property
        
        Public ReadOnly Property I_CreIrapColumn As System.Data.DataColumn
            Get
                Return Me.dcI_CreIrap
            End Get
        End Property
        
        Public ReadOnly Property I_CalcCredIRAPColumn As System.Data.DataColumn
            Get
                Return Me.dcI_CalcCredIRAP
            End Get
        End Property
        
        Public ReadOnly Property I_CreDimAccColumn As System.Data.DataColumn
            Get
                Return Me.dcI_CreDimAcc
            End Get
        End Property
        
        Public ReadOnly Property I_FlagCalcAcc_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_FlagCalcAcc_Rid
            End Get
        End Property
        
        Public ReadOnly Property I_ImpAcconto_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_ImpAcconto_Rid
            End Get
        End Property
        
        Public ReadOnly Property I_AccTot_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_AccTot_Rid
            End Get
        End Property
        
        Public ReadOnly Property I_IAccDov_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_IAccDov_Rid
            End Get
        End Property
        
        Public ReadOnly Property I_IAccVers_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_IAccVers_Rid
            End Get
        End Property
        
        Public ReadOnly Property I_IIAccDov_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_IIAccDov_Rid
            End Get
        End Property
        
        Public ReadOnly Property I_IIAccVers_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_IIAccVers_Rid
            End Get
        End Property
        
        Public ReadOnly Property I_CredUtil_RidColumn As System.Data.DataColumn
            Get
                Return Me.dcI_CredUtil_Rid
            End Get
        End Property
        
        Public ReadOnly Property Q_CreIRESDaRXColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_CreIRESDaRX
            End Get
        End Property
        
        Public ReadOnly Property Q_CalcCredIRESColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_CalcCredIRES
            End Get
        End Property
        
        Public ReadOnly Property Q_CreDimAccColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_CreDimAcc
            End Get
        End Property
        
        Public ReadOnly Property Q_CalcAccontiColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_CalcAcconti
            End Get
        End Property
        
        Public ReadOnly Property Q_ImpostaColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_Imposta
            End Get
        End Property
        
        Public ReadOnly Property Q_AccTotColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_AccTot
            End Get
        End Property
        
        Public ReadOnly Property Q_IAccDovColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_IAccDov
            End Get
        End Property
        
        Public ReadOnly Property Q_IIAccDovColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_IIAccDov
            End Get
        End Property
        
        Public ReadOnly Property Q_IAccDaVersColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_IAccDaVers
            End Get
        End Property
        
        Public ReadOnly Property Q_IIAccDaVersColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_IIAccDaVers
            End Get
        End Property
        
        Public ReadOnly Property Q_CredUtilColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_CredUtil
            End Get
        End Property
        
        Public ReadOnly Property I_DaVersareColumn As System.Data.DataColumn
            Get
                Return Me.dcI_DaVersare
            End Get
        End Property
        
        Public ReadOnly Property Q_DaVersareColumn As System.Data.DataColumn
            Get
                Return Me.dcQ_DaVersare
            End Get
        End Property
        
        Public ReadOnly Property IIAccDL124_CalcColumn As System.Data.DataColumn
            Get
                Return Me.dcIIAccDL124_Calc
            End Get
        End Property
        
        Public ReadOnly Property IIAccDL124Column As System.Data.DataColumn
            Get
                Return Me.dcIIAccDL124
            End Get
        End Property
        
        Public ReadOnly Property W2_CreIRESDaRXColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_CreIRESDaRX
            End Get
        End Property
        
        Public ReadOnly Property W2_CalcCredIRESColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_CalcCredIRES
            End Get
        End Property
        
        Public ReadOnly Property W2_CreDimAccColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_CreDimAcc
            End Get
        End Property
        
        Public ReadOnly Property W2_Calc_AccColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_Calc_Acc
            End Get
        End Property
        
        Public ReadOnly Property W2_ImpostaColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_Imposta
            End Get
        End Property
        
        Public ReadOnly Property W2_AccTotColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_AccTot
            End Get
        End Property
        
        Public ReadOnly Property W2_IAccColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_IAcc
            End Get
        End Property
        
        Public ReadOnly Property W2_IAccDaVersColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_IAccDaVers
            End Get
        End Property
        
        Public ReadOnly Property W2_IIAccColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_IIAcc
            End Get
        End Property
        
        Public ReadOnly Property W2_IIAccDaVersColumn As System.Data.DataColumn
            Get
                Return Me.dcW2_IIAccDaVers
            End Get
        End Property
        
    End Class
    
End Class
