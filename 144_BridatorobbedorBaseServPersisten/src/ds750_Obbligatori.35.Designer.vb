Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_035Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public ReadOnly Property I_ImpSostQ93Sup3_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dt750_035.I_ImpSostQ93Sup3_2Column), dt750_035.I_ImpSostQ93Sup3_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Sys_NumArc() As String
            Get
                Return GetFieldString(Me(dt750_035.Sys_NumArcColumn), dt750_035.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dt750_035.Sys_NumArcColumn), value, dt750_035.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_Identity() As Integer
            Get
                Return GetFieldInt(Me(dt750_035.Sys_IdentityColumn), dt750_035.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                SetField(Me(dt750_035.Sys_IdentityColumn), value, dt750_035.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_NumDic() As Integer
            Get
                Return GetFieldInt(Me(dt750_035.Sys_NumDicColumn), dt750_035.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                SetField(Me(dt750_035.Sys_NumDicColumn), value, dt750_035.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_450DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Private dcFLAG As System.Data.DataColumn
        Private dcDatVar As System.Data.DataColumn
        Private dcOraVar As System.Data.DataColumn
        Private dcFlagEdit As System.Data.DataColumn
        Private dcChiavePadre As System.Data.DataColumn
        Private dcChiaveCustom As System.Data.DataColumn
        Private dcCalcolo As System.Data.DataColumn
        Private dcI_CodReg As System.Data.DataColumn
        Private dcI_DesReg_Irap As System.Data.DataColumn
        Private dcI_TotImpRid_Rid As System.Data.DataColumn
        Private dcI_CreIrap As System.Data.DataColumn
        Private dcI_CalcCredIRAP As System.Data.DataColumn
        Private dcI_CreDimAcc As System.Data.DataColumn
        Private dcI_FlagCalcAcc_Rid As System.Data.DataColumn
        Private dcI_ImpAcconto_Rid As System.Data.DataColumn
        Private dcI_AccTot_Rid As System.Data.DataColumn
        Private dcI_IAccDov_Rid As System.Data.DataColumn
        Private dcI_IAccVers_Rid As System.Data.DataColumn
        Private dcI_IIAccDov_Rid As System.Data.DataColumn
        Private dcI_IIAccVers_Rid As System.Data.DataColumn
        Private dcI_CredUtil_Rid As System.Data.DataColumn
        Private dcQ_CreIRESDaRX As System.Data.DataColumn
        Private dcQ_CalcCredIRES As System.Data.DataColumn
        Private dcQ_CreDimAcc As System.Data.DataColumn
        Private dcQ_CalcAcconti As System.Data.DataColumn
        Private dcQ_Imposta As System.Data.DataColumn
        Private dcQ_AccTot As System.Data.DataColumn
        Private dcQ_IAccDov As System.Data.DataColumn
        Private dcQ_IIAccDov As System.Data.DataColumn
        Private dcQ_IAccDaVers As System.Data.DataColumn
        Private dcQ_IIAccDaVers As System.Data.DataColumn
        Private dcQ_CredUtil As System.Data.DataColumn
        Private dcI_DaVersare As System.Data.DataColumn
        Private dcQ_DaVersare As System.Data.DataColumn
        Private dcIIAccDL124_Calc As System.Data.DataColumn
        Private dcIIAccDL124 As System.Data.DataColumn
        Private dcW2_CreIRESDaRX As System.Data.DataColumn
        Private dcW2_CalcCredIRES As System.Data.DataColumn
        Private dcW2_CreDimAcc As System.Data.DataColumn
        Private dcW2_Calc_Acc As System.Data.DataColumn
        Private dcW2_Imposta As System.Data.DataColumn
        Private dcW2_AccTot As System.Data.DataColumn
        Private dcW2_IAcc As System.Data.DataColumn
        Private dcW2_IAccDaVers As System.Data.DataColumn
        Private dcW2_IIAcc As System.Data.DataColumn
        Private dcW2_IIAccDaVers As System.Data.DataColumn
        Private dcW2_IrpCre As System.Data.DataColumn
        Private dcW_CreIRESDaRX As System.Data.DataColumn
        Private dcW_CalcCredIRES As System.Data.DataColumn
        Private dcW_CreDimAcc As System.Data.DataColumn
        Private dcW_Calc_Acc As System.Data.DataColumn
        Private dcW_Imposta As System.Data.DataColumn
        Private dcW_AccTot As System.Data.DataColumn
        Private dcW_IAcc As System.Data.DataColumn
        Private dcW_IAccDaVers As System.Data.DataColumn
        Private dcW_IIAcc As System.Data.DataColumn
        Private dcW_IIAccDaVers As System.Data.DataColumn
        Private dcW_IrpCre As System.Data.DataColumn
        Private dcW2_DaVersare As System.Data.DataColumn
        Private dcW_DaVersare As System.Data.DataColumn
        Private dcI_IAccVers_Rid_Vers As System.Data.DataColumn
        Private dcI_Ridetermina_I As System.Data.DataColumn
        Private dcI_Ridetermina As System.Data.DataColumn
        Private dcI_AccRid As System.Data.DataColumn
        Private dcI_IAccDovRid As System.Data.DataColumn
        Private dcI_IIAccDovRid As System.Data.DataColumn
        Private dcI_IAccDaVersRid As System.Data.DataColumn
        Private dcI_IIAccDaVersRid As System.Data.DataColumn
        Private dcQ_IAccDaVer_Vers As System.Data.DataColumn
        Private dcQ_Ridetermina_I As System.Data.DataColumn
        Private dcQ_Ridetermina As System.Data.DataColumn
        Private dcQ_AccRid As System.Data.DataColumn
        Private dcQ_IAccDovRid As System.Data.DataColumn
        Private dcQ_IIAccDovRid As System.Data.DataColumn
        Private dcQ_IAccDaVersRid As System.Data.DataColumn
        Private dcQ_IIAccDaVersRid As System.Data.DataColumn
        Private dcW2_IAccDaVers_Vers As System.Data.DataColumn
        Private dcW2_Ridetermina_I As System.Data.DataColumn
        Private dcW2_Ridetermina As System.Data.DataColumn
        Private dcW2_AccRid As System.Data.DataColumn
        Private dcW2_IAccDovRid As System.Data.DataColumn
        Private dcW2_IIAccDovRid As System.Data.DataColumn
        Private dcW2_IAccDaVersRid As System.Data.DataColumn
        Private dcW2_IIAccDaVersRid As System.Data.DataColumn
        Private dcW_IAccDaVers_Vers As System.Data.DataColumn
        Private dcW_Ridetermina_I As System.Data.DataColumn
        Private dcW_Ridetermina As System.Data.DataColumn
        Private dcW_AccRid As System.Data.DataColumn
        Private dcW_IAccDovRid As System.Data.DataColumn
        Private dcW_IIAccDovRid As System.Data.DataColumn
        Private dcW_IAccDaVersRid As System.Data.DataColumn
        Private dcW_IIAccDaVersRid As System.Data.DataColumn
        Private dcSimulaRide As System.Data.DataColumn
        Private dcW8_CreIRESDaRX As System.Data.DataColumn
        Private dcW8_CalcCredIRES As System.Data.DataColumn
        Private dcW8_CreDimAcc As System.Data.DataColumn
        Private dcW8_Calc_Acc As System.Data.DataColumn
        Private dcW8_Imposta As System.Data.DataColumn
        Private dcW8_AccTot As System.Data.DataColumn
        Private dcW8_IAcc As System.Data.DataColumn
        Private dcW8_IAccDaVers As System.Data.DataColumn
        Private dcW8_IIAcc As System.Data.DataColumn
        Private dcW8_IIAccDaVers As System.Data.DataColumn
        Private dcW8_IAccDaVers_Vers As System.Data.DataColumn
        Private dcW8_IrpCre As System.Data.DataColumn
        Private dcW8_DaVersare As System.Data.DataColumn
        Private dcW8_Ridetermina_I As System.Data.DataColumn
        Private dcW8_Ridetermina As System.Data.DataColumn
        Private dcW8_AccRid As System.Data.DataColumn
        Private dcW8_IAccDovRid As System.Data.DataColumn
        Private dcW8_IIAccDovRid As System.Data.DataColumn
        Private dcW8_IAccDaVersRid As System.Data.DataColumn
        Private dcW8_IIAccDaVersRid As System.Data.DataColumn
        Private dcSys_NumArc As System.Data.DataColumn
        Private dcSys_Identity As System.Data.DataColumn
        Private dcSys_NumDic As System.Data.DataColumn

        Friend Sub New()
            MyBase.New("750_450")
            Me.InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 4
            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 4
            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub InitVars()
            Me.dcFLAG = Me.Columns("FLAG")
            Me.dcDatVar = Me.Columns("DatVar")
            Me.dcOraVar = Me.Columns("OraVar")
            Me.dcFlagEdit = Me.Columns("FlagEdit")
            Me.dcChiavePadre = Me.Columns("ChiavePadre")
            Me.dcChiaveCustom = Me.Columns("ChiaveCustom")
            Me.dcCalcolo = Me.Columns("Calcolo")
            Me.dcI_CodReg = Me.Columns("I_CodReg")
            Me.dcI_DesReg_Irap = Me.Columns("I_DesReg_Irap")
            Me.dcI_TotImpRid_Rid = Me.Columns("I_TotImpRid_Rid")
            Me.dcI_CreIrap = Me.Columns("I_CreIrap")
            Me.dcI_CalcCredIRAP = Me.Columns("I_CalcCredIRAP")
            Me.dcI_CreDimAcc = Me.Columns("I_CreDimAcc")
            Me.dcI_FlagCalcAcc_Rid = Me.Columns("I_FlagCalcAcc_Rid")
            Me.dcI_ImpAcconto_Rid = Me.Columns("I_ImpAcconto_Rid")
            Me.dcI_AccTot_Rid = Me.Columns("I_AccTot_Rid")
            Me.dcI_IAccDov_Rid = Me.Columns("I_IAccDov_Rid")
            Me.dcI_IAccVers_Rid = Me.Columns("I_IAccVers_Rid")
            Me.dcI_IIAccDov_Rid = Me.Columns("I_IIAccDov_Rid")
            Me.dcI_IIAccVers_Rid = Me.Columns("I_IIAccVers_Rid")
            Me.dcI_CredUtil_Rid = Me.Columns("I_CredUtil_Rid")
            Me.dcQ_CreIRESDaRX = Me.Columns("Q_CreIRESDaRX")
            Me.dcQ_CalcCredIRES = Me.Columns("Q_CalcCredIRES")
            Me.dcQ_CreDimAcc = Me.Columns("Q_CreDimAcc")
            Me.dcQ_CalcAcconti = Me.Columns("Q_CalcAcconti")
            Me.dcQ_Imposta = Me.Columns("Q_Imposta")
            Me.dcQ_AccTot = Me.Columns("Q_AccTot")
            Me.dcQ_IAccDov = Me.Columns("Q_IAccDov")
            Me.dcQ_IIAccDov = Me.Columns("Q_IIAccDov")
            Me.dcQ_IAccDaVers = Me.Columns("Q_IAccDaVers")
            Me.dcQ_IIAccDaVers = Me.Columns("Q_IIAccDaVers")
            Me.dcQ_CredUtil = Me.Columns("Q_CredUtil")
            Me.dcI_DaVersare = Me.Columns("I_DaVersare")
            Me.dcQ_DaVersare = Me.Columns("Q_DaVersare")
            Me.dcIIAccDL124_Calc = Me.Columns("IIAccDL124_Calc")
            Me.dcIIAccDL124 = Me.Columns("IIAccDL124")
            Me.dcW2_CreIRESDaRX = Me.Columns("W2_CreIRESDaRX")
            Me.dcW2_CalcCredIRES = Me.Columns("W2_CalcCredIRES")
            Me.dcW2_CreDimAcc = Me.Columns("W2_CreDimAcc")
            Me.dcW2_Calc_Acc = Me.Columns("W2_Calc_Acc")
            Me.dcW2_Imposta = Me.Columns("W2_Imposta")
            Me.dcW2_AccTot = Me.Columns("W2_AccTot")
            Me.dcW2_IAcc = Me.Columns("W2_IAcc")
            Me.dcW2_IAccDaVers = Me.Columns("W2_IAccDaVers")
            Me.dcW2_IIAcc = Me.Columns("W2_IIAcc")
            Me.dcW2_IIAccDaVers = Me.Columns("W2_IIAccDaVers")
            Me.dcW2_IrpCre = Me.Columns("W2_IrpCre")
            Me.dcW_CreIRESDaRX = Me.Columns("W_CreIRESDaRX")
            Me.dcW_CalcCredIRES = Me.Columns("W_CalcCredIRES")
            Me.dcW_CreDimAcc = Me.Columns("W_CreDimAcc")
            Me.dcW_Calc_Acc = Me.Columns("W_Calc_Acc")
            Me.dcW_Imposta = Me.Columns("W_Imposta")
            Me.dcW_AccTot = Me.Columns("W_AccTot")
            Me.dcW_IAcc = Me.Columns("W_IAcc")
            Me.dcW_IAccDaVers = Me.Columns("W_IAccDaVers")
            Me.dcW_IIAcc = Me.Columns("W_IIAcc")
            Me.dcW_IIAccDaVers = Me.Columns("W_IIAccDaVers")
            Me.dcW_IrpCre = Me.Columns("W_IrpCre")
            Me.dcW2_DaVersare = Me.Columns("W2_DaVersare")
            Me.dcW_DaVersare = Me.Columns("W_DaVersare")
            Me.dcI_IAccVers_Rid_Vers = Me.Columns("I_IAccVers_Rid_Vers")
            Me.dcI_Ridetermina_I = Me.Columns("I_Ridetermina_I")
            Me.dcI_Ridetermina = Me.Columns("I_Ridetermina")
            Me.dcI_AccRid = Me.Columns("I_AccRid")
            Me.dcI_IAccDovRid = Me.Columns("I_IAccDovRid")
            Me.dcI_IIAccDovRid = Me.Columns("I_IIAccDovRid")
            Me.dcI_IAccDaVersRid = Me.Columns("I_IAccDaVersRid")
            Me.dcI_IIAccDaVersRid = Me.Columns("I_IIAccDaVersRid")
            Me.dcQ_IAccDaVer_Vers = Me.Columns("Q_IAccDaVer_Vers")
            Me.dcQ_Ridetermina_I = Me.Columns("Q_Ridetermina_I")
            Me.dcQ_Ridetermina = Me.Columns("Q_Ridetermina")
            Me.dcQ_AccRid = Me.Columns("Q_AccRid")
            Me.dcQ_IAccDovRid = Me.Columns("Q_IAccDovRid")
            Me.dcQ_IIAccDovRid = Me.Columns("Q_IIAccDovRid")
            Me.dcQ_IAccDaVersRid = Me.Columns("Q_IAccDaVersRid")
            Me.dcQ_IIAccDaVersRid = Me.Columns("Q_IIAccDaVersRid")
            Me.dcW2_IAccDaVers_Vers = Me.Columns("W2_IAccDaVers_Vers")
            Me.dcW2_Ridetermina_I = Me.Columns("W2_Ridetermina_I")
            Me.dcW2_Ridetermina = Me.Columns("W2_Ridetermina")
            Me.dcW2_AccRid = Me.Columns("W2_AccRid")
            Me.dcW2_IAccDovRid = Me.Columns("W2_IAccDovRid")
            Me.dcW2_IIAccDovRid = Me.Columns("W2_IIAccDovRid")
            Me.dcW2_IAccDaVersRid = Me.Columns("W2_IAccDaVersRid")
            Me.dcW2_IIAccDaVersRid = Me.Columns("W2_IIAccDaVersRid")
            Me.dcW_IAccDaVers_Vers = Me.Columns("W_IAccDaVers_Vers")
            Me.dcW_Ridetermina_I = Me.Columns("W_Ridetermina_I")
            Me.dcW_Ridetermina = Me.Columns("W_Ridetermina")
            Me.dcW_AccRid = Me.Columns("W_AccRid")
            Me.dcW_IAccDovRid = Me.Columns("W_IAccDovRid")
            Me.dcW_IIAccDovRid = Me.Columns("W_IIAccDovRid")
            Me.dcW_IAccDaVersRid = Me.Columns("W_IAccDaVersRid")
            Me.dcW_IIAccDaVersRid = Me.Columns("W_IIAccDaVersRid")
            Me.dcSimulaRide = Me.Columns("SimulaRide")
            Me.dcW8_CreIRESDaRX = Me.Columns("W8_CreIRESDaRX")
            Me.dcW8_CalcCredIRES = Me.Columns("W8_CalcCredIRES")
            Me.dcW8_CreDimAcc = Me.Columns("W8_CreDimAcc")
            Me.dcW8_Calc_Acc = Me.Columns("W8_Calc_Acc")
            Me.dcW8_Imposta = Me.Columns("W8_Imposta")
            Me.dcW8_AccTot = Me.Columns("W8_AccTot")
            Me.dcW8_IAcc = Me.Columns("W8_IAcc")
            Me.dcW8_IAccDaVers = Me.Columns("W8_IAccDaVers")
            Me.dcW8_IIAcc = Me.Columns("W8_IIAcc")
            Me.dcW8_IIAccDaVers = Me.Columns("W8_IIAccDaVers")
            Me.dcW8_IAccDaVers_Vers = Me.Columns("W8_IAccDaVers_Vers")
            Me.dcW8_IrpCre = Me.Columns("W8_IrpCre")
            Me.dcW8_DaVersare = Me.Columns("W8_DaVersare")
            Me.dcW8_Ridetermina_I = Me.Columns("W8_Ridetermina_I")
            Me.dcW8_Ridetermina = Me.Columns("W8_Ridetermina")
            Me.dcW8_AccRid = Me.Columns("W8_AccRid")
            Me.dcW8_IAccDovRid = Me.Columns("W8_IAccDovRid")
            Me.dcW8_IIAccDovRid = Me.Columns("W8_IIAccDovRid")
            Me.dcW8_IAccDaVersRid = Me.Columns("W8_IAccDaVersRid")
            Me.dcW8_IIAccDaVersRid = Me.Columns("W8_IIAccDaVersRid")
            Me.dcSys_NumArc = Me.Columns("Sys_NumArc")
            Me.dcSys_Identity = Me.Columns("Sys_Identity")
            Me.dcSys_NumDic = Me.Columns("Sys_NumDic")
        End Sub

    End Class

End Class
