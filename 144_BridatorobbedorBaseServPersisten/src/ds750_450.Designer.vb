Imports Bridator.Framework.Base

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.Diagnostics.DebuggerStepThrough()>  _
Partial Public Class ds750_450
    Inherits Serv_DefBase.DataSetBase
    
    Private dt750_450 As _750_450DataTable
    
    Public Sub New()
        MyBase.New
        Me.InitClass
    End Sub
    
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_450")) Is Nothing) Then
                Me.Tables.Add(New _750_450DataTable(ds.Tables("750_450")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.InitClass
        End If
        Me.GetSerializationData(info, context)
    End Sub
    
    Friend Overloads Sub InitVars()
        Me.dt750_450 = CType(MyBase.Tables("750_450"),_750_450DataTable)
        If (Not (Me.dt750_450) Is Nothing) Then
            Me.dt750_450.InitVars
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "ds750_450"
        Me.EnforceConstraints = true
        Me.dt750_450 = New _750_450DataTable()
        MyBase.Tables.Add(Me.dt750_450)
    End Sub
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Public Function GetTabellaByType(ByVal objtype As Type) As Serv_DefBase.DataTableBase
        Dim tb As Global.System.Data.DataTable
        For Each tb In MyBase.Tables
            If Object.Equals(tb.GetType, objtype) Then
                Return CType(tb,Serv_DefBase.DataTableBase)
            End If
        Next
        Return Nothing
    End Function
    
    Public ReadOnly Property _750_450() As _750_450DataTable
        Get
            Return Me.dt750_450
        End Get
    End Property
    
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ds750_450 = CType(MyBase.Clone,ds750_450)
        cln.InitVars
        Return cln
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_450DataTable
        Inherits Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Private dcFLAG As Global.System.Data.DataColumn
        
        Private dcDatVar As Global.System.Data.DataColumn
        
        Private dcOraVar As Global.System.Data.DataColumn
        
        Private dcFlagEdit As Global.System.Data.DataColumn
        
        Private dcChiavePadre As Global.System.Data.DataColumn
        
        Private dcChiaveCustom As Global.System.Data.DataColumn
        
        Private dcCalcolo As Global.System.Data.DataColumn
        
        Private dcI_CodReg As Global.System.Data.DataColumn
        
        Private dcI_DesReg_Irap As Global.System.Data.DataColumn
        
        Private dcI_TotImpRid_Rid As Global.System.Data.DataColumn
        
        Private dcI_CreIrap As Global.System.Data.DataColumn
        
        Private dcI_CalcCredIRAP As Global.System.Data.DataColumn
        
        Private dcI_CreDimAcc As Global.System.Data.DataColumn
        
        Private dcI_FlagCalcAcc_Rid As Global.System.Data.DataColumn
        
        Private dcI_ImpAcconto_Rid As Global.System.Data.DataColumn
        
        Private dcI_AccTot_Rid As Global.System.Data.DataColumn
        
        Private dcI_IAccDov_Rid As Global.System.Data.DataColumn
        
        Private dcI_IAccVers_Rid As Global.System.Data.DataColumn
        
        Private dcI_IIAccDov_Rid As Global.System.Data.DataColumn
        
        Private dcI_IIAccVers_Rid As Global.System.Data.DataColumn
        
        Private dcI_CredUtil_Rid As Global.System.Data.DataColumn
        
        Private dcQ_CreIRESDaRX As Global.System.Data.DataColumn
        
        Private dcQ_CalcCredIRES As Global.System.Data.DataColumn
        
        Private dcQ_CreDimAcc As Global.System.Data.DataColumn
        
        Private dcQ_CalcAcconti As Global.System.Data.DataColumn
        
        Private dcQ_Imposta As Global.System.Data.DataColumn
        
        Private dcQ_AccTot As Global.System.Data.DataColumn
        
        Private dcQ_IAccDov As Global.System.Data.DataColumn
        
        Private dcQ_IIAccDov As Global.System.Data.DataColumn
        
        Private dcQ_IAccDaVers As Global.System.Data.DataColumn
        
        Private dcQ_IIAccDaVers As Global.System.Data.DataColumn
        
        Private dcQ_CredUtil As Global.System.Data.DataColumn
        
        Private dcI_DaVersare As Global.System.Data.DataColumn
        
        Private dcQ_DaVersare As Global.System.Data.DataColumn
        
        Private dcIIAccDL124_Calc As Global.System.Data.DataColumn
        
        Private dcIIAccDL124 As Global.System.Data.DataColumn
        
        Private dcW2_CreIRESDaRX As Global.System.Data.DataColumn
        
        Private dcW2_CalcCredIRES As Global.System.Data.DataColumn
        
        Private dcW2_CreDimAcc As Global.System.Data.DataColumn
        
        Private dcW2_Calc_Acc As Global.System.Data.DataColumn
        
        Private dcW2_Imposta As Global.System.Data.DataColumn
        
        Private dcW2_AccTot As Global.System.Data.DataColumn
        
        Private dcW2_IAcc As Global.System.Data.DataColumn
        
        Private dcW2_IAccDaVers As Global.System.Data.DataColumn
        
        Private dcW2_IIAcc As Global.System.Data.DataColumn
        
        Private dcW2_IIAccDaVers As Global.System.Data.DataColumn
        
        Private dcW2_IrpCre As Global.System.Data.DataColumn
        
        Private dcW_CreIRESDaRX As Global.System.Data.DataColumn
        
        Private dcW_CalcCredIRES As Global.System.Data.DataColumn
        
        Private dcW_CreDimAcc As Global.System.Data.DataColumn
        
        Private dcW_Calc_Acc As Global.System.Data.DataColumn
        
        Private dcW_Imposta As Global.System.Data.DataColumn
        
        Private dcW_AccTot As Global.System.Data.DataColumn
        
        Private dcW_IAcc As Global.System.Data.DataColumn
        
        Private dcW_IAccDaVers As Global.System.Data.DataColumn
        
        Private dcW_IIAcc As Global.System.Data.DataColumn
        
        Private dcW_IIAccDaVers As Global.System.Data.DataColumn
        
        Private dcW_IrpCre As Global.System.Data.DataColumn
        
        Private dcW2_DaVersare As Global.System.Data.DataColumn
        
        Private dcW_DaVersare As Global.System.Data.DataColumn
        
        Private dcI_IAccVers_Rid_Vers As Global.System.Data.DataColumn
        
        Private dcI_Ridetermina_I As Global.System.Data.DataColumn
        
        Private dcI_Ridetermina As Global.System.Data.DataColumn
        
        Private dcI_AccRid As Global.System.Data.DataColumn
        
        Private dcI_IAccDovRid As Global.System.Data.DataColumn
        
        Private dcI_IIAccDovRid As Global.System.Data.DataColumn
        
        Private dcI_IAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcI_IIAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcQ_IAccDaVer_Vers As Global.System.Data.DataColumn
        
        Private dcQ_Ridetermina_I As Global.System.Data.DataColumn
        
        Private dcQ_Ridetermina As Global.System.Data.DataColumn
        
        Private dcQ_AccRid As Global.System.Data.DataColumn
        
        Private dcQ_IAccDovRid As Global.System.Data.DataColumn
        
        Private dcQ_IIAccDovRid As Global.System.Data.DataColumn
        
        Private dcQ_IAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcQ_IIAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcW2_IAccDaVers_Vers As Global.System.Data.DataColumn
        
        Private dcW2_Ridetermina_I As Global.System.Data.DataColumn
        
        Private dcW2_Ridetermina As Global.System.Data.DataColumn
        
        Private dcW2_AccRid As Global.System.Data.DataColumn
        
        Private dcW2_IAccDovRid As Global.System.Data.DataColumn
        
        Private dcW2_IIAccDovRid As Global.System.Data.DataColumn
        
        Private dcW2_IAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcW2_IIAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcW_IAccDaVers_Vers As Global.System.Data.DataColumn
        
        Private dcW_Ridetermina_I As Global.System.Data.DataColumn
        
        Private dcW_Ridetermina As Global.System.Data.DataColumn
        
        Private dcW_AccRid As Global.System.Data.DataColumn
        
        Private dcW_IAccDovRid As Global.System.Data.DataColumn
        
        Private dcW_IIAccDovRid As Global.System.Data.DataColumn
        
        Private dcW_IAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcW_IIAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcSimulaRide As Global.System.Data.DataColumn
        
        Private dcW8_CreIRESDaRX As Global.System.Data.DataColumn
        
        Private dcW8_CalcCredIRES As Global.System.Data.DataColumn
        
        Private dcW8_CreDimAcc As Global.System.Data.DataColumn
        
        Private dcW8_Calc_Acc As Global.System.Data.DataColumn
        
        Private dcW8_Imposta As Global.System.Data.DataColumn
        
        Private dcW8_AccTot As Global.System.Data.DataColumn
        
        Private dcW8_IAcc As Global.System.Data.DataColumn
        
        Private dcW8_IAccDaVers As Global.System.Data.DataColumn
        
        Private dcW8_IIAcc As Global.System.Data.DataColumn
        
        Private dcW8_IIAccDaVers As Global.System.Data.DataColumn
        
        Private dcW8_IAccDaVers_Vers As Global.System.Data.DataColumn
        
        Private dcW8_IrpCre As Global.System.Data.DataColumn
        
        Private dcW8_DaVersare As Global.System.Data.DataColumn
        
        Private dcW8_Ridetermina_I As Global.System.Data.DataColumn
        
        Private dcW8_Ridetermina As Global.System.Data.DataColumn
        
        Private dcW8_AccRid As Global.System.Data.DataColumn
        
        Private dcW8_IAccDovRid As Global.System.Data.DataColumn
        
        Private dcW8_IIAccDovRid As Global.System.Data.DataColumn
        
        Private dcW8_IAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcW8_IIAccDaVersRid As Global.System.Data.DataColumn
        
        Private dcSys_NumArc As Global.System.Data.DataColumn
        
        Private dcSys_Identity As Global.System.Data.DataColumn
        
        Private dcSys_NumDic As Global.System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("750_450")
            Me.InitClass
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "TELROTRO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 0
            Me.ProgramNs = "obbedor"
        End Sub
        
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcCalcolo = MyBase.Columns("Calcolo")
            Me.dcI_CodReg = MyBase.Columns("I_CodReg")
            Me.dcI_DesReg_Irap = MyBase.Columns("I_DesReg_Irap")
            Me.dcI_TotImpRid_Rid = MyBase.Columns("I_TotImpRid_Rid")
            Me.dcI_CreIrap = MyBase.Columns("I_CreIrap")
            Me.dcI_CalcCredIRAP = MyBase.Columns("I_CalcCredIRAP")
            Me.dcI_CreDimAcc = MyBase.Columns("I_CreDimAcc")
            Me.dcI_FlagCalcAcc_Rid = MyBase.Columns("I_FlagCalcAcc_Rid")
            Me.dcI_ImpAcconto_Rid = MyBase.Columns("I_ImpAcconto_Rid")
            Me.dcI_AccTot_Rid = MyBase.Columns("I_AccTot_Rid")
            Me.dcI_IAccDov_Rid = MyBase.Columns("I_IAccDov_Rid")
            Me.dcI_IAccVers_Rid = MyBase.Columns("I_IAccVers_Rid")
            Me.dcI_IIAccDov_Rid = MyBase.Columns("I_IIAccDov_Rid")
            Me.dcI_IIAccVers_Rid = MyBase.Columns("I_IIAccVers_Rid")
            Me.dcI_CredUtil_Rid = MyBase.Columns("I_CredUtil_Rid")
            Me.dcQ_CreIRESDaRX = MyBase.Columns("Q_CreIRESDaRX")
            Me.dcQ_CalcCredIRES = MyBase.Columns("Q_CalcCredIRES")
            Me.dcQ_CreDimAcc = MyBase.Columns("Q_CreDimAcc")
            Me.dcQ_CalcAcconti = MyBase.Columns("Q_CalcAcconti")
            Me.dcQ_Imposta = MyBase.Columns("Q_Imposta")
            Me.dcQ_AccTot = MyBase.Columns("Q_AccTot")
            Me.dcQ_IAccDov = MyBase.Columns("Q_IAccDov")
            Me.dcQ_IIAccDov = MyBase.Columns("Q_IIAccDov")
            Me.dcQ_IAccDaVers = MyBase.Columns("Q_IAccDaVers")
            Me.dcQ_IIAccDaVers = MyBase.Columns("Q_IIAccDaVers")
            Me.dcQ_CredUtil = MyBase.Columns("Q_CredUtil")
            Me.dcI_DaVersare = MyBase.Columns("I_DaVersare")
            Me.dcQ_DaVersare = MyBase.Columns("Q_DaVersare")
            Me.dcIIAccDL124_Calc = MyBase.Columns("IIAccDL124_Calc")
            Me.dcIIAccDL124 = MyBase.Columns("IIAccDL124")
            Me.dcW2_CreIRESDaRX = MyBase.Columns("W2_CreIRESDaRX")
            Me.dcW2_CalcCredIRES = MyBase.Columns("W2_CalcCredIRES")
            Me.dcW2_CreDimAcc = MyBase.Columns("W2_CreDimAcc")
            Me.dcW2_Calc_Acc = MyBase.Columns("W2_Calc_Acc")
            Me.dcW2_Imposta = MyBase.Columns("W2_Imposta")
            Me.dcW2_AccTot = MyBase.Columns("W2_AccTot")
            Me.dcW2_IAcc = MyBase.Columns("W2_IAcc")
            Me.dcW2_IAccDaVers = MyBase.Columns("W2_IAccDaVers")
            Me.dcW2_IIAcc = MyBase.Columns("W2_IIAcc")
            Me.dcW2_IIAccDaVers = MyBase.Columns("W2_IIAccDaVers")
            Me.dcW2_IrpCre = MyBase.Columns("W2_IrpCre")
            Me.dcW_CreIRESDaRX = MyBase.Columns("W_CreIRESDaRX")
            Me.dcW_CalcCredIRES = MyBase.Columns("W_CalcCredIRES")
            Me.dcW_CreDimAcc = MyBase.Columns("W_CreDimAcc")
            Me.dcW_Calc_Acc = MyBase.Columns("W_Calc_Acc")
            Me.dcW_Imposta = MyBase.Columns("W_Imposta")
            Me.dcW_AccTot = MyBase.Columns("W_AccTot")
            Me.dcW_IAcc = MyBase.Columns("W_IAcc")
            Me.dcW_IAccDaVers = MyBase.Columns("W_IAccDaVers")
            Me.dcW_IIAcc = MyBase.Columns("W_IIAcc")
            Me.dcW_IIAccDaVers = MyBase.Columns("W_IIAccDaVers")
            Me.dcW_IrpCre = MyBase.Columns("W_IrpCre")
            Me.dcW2_DaVersare = MyBase.Columns("W2_DaVersare")
            Me.dcW_DaVersare = MyBase.Columns("W_DaVersare")
            Me.dcI_IAccVers_Rid_Vers = MyBase.Columns("I_IAccVers_Rid_Vers")
            Me.dcI_Ridetermina_I = MyBase.Columns("I_Ridetermina_I")
            Me.dcI_Ridetermina = MyBase.Columns("I_Ridetermina")
            Me.dcI_AccRid = MyBase.Columns("I_AccRid")
            Me.dcI_IAccDovRid = MyBase.Columns("I_IAccDovRid")
            Me.dcI_IIAccDovRid = MyBase.Columns("I_IIAccDovRid")
            Me.dcI_IAccDaVersRid = MyBase.Columns("I_IAccDaVersRid")
            Me.dcI_IIAccDaVersRid = MyBase.Columns("I_IIAccDaVersRid")
            Me.dcQ_IAccDaVer_Vers = MyBase.Columns("Q_IAccDaVer_Vers")
            Me.dcQ_Ridetermina_I = MyBase.Columns("Q_Ridetermina_I")
            Me.dcQ_Ridetermina = MyBase.Columns("Q_Ridetermina")
            Me.dcQ_AccRid = MyBase.Columns("Q_AccRid")
            Me.dcQ_IAccDovRid = MyBase.Columns("Q_IAccDovRid")
            Me.dcQ_IIAccDovRid = MyBase.Columns("Q_IIAccDovRid")
            Me.dcQ_IAccDaVersRid = MyBase.Columns("Q_IAccDaVersRid")
            Me.dcQ_IIAccDaVersRid = MyBase.Columns("Q_IIAccDaVersRid")
            Me.dcW2_IAccDaVers_Vers = MyBase.Columns("W2_IAccDaVers_Vers")
            Me.dcW2_Ridetermina_I = MyBase.Columns("W2_Ridetermina_I")
            Me.dcW2_Ridetermina = MyBase.Columns("W2_Ridetermina")
            Me.dcW2_AccRid = MyBase.Columns("W2_AccRid")
            Me.dcW2_IAccDovRid = MyBase.Columns("W2_IAccDovRid")
            Me.dcW2_IIAccDovRid = MyBase.Columns("W2_IIAccDovRid")
            Me.dcW2_IAccDaVersRid = MyBase.Columns("W2_IAccDaVersRid")
            Me.dcW2_IIAccDaVersRid = MyBase.Columns("W2_IIAccDaVersRid")
            Me.dcW_IAccDaVers_Vers = MyBase.Columns("W_IAccDaVers_Vers")
            Me.dcW_Ridetermina_I = MyBase.Columns("W_Ridetermina_I")
            Me.dcW_Ridetermina = MyBase.Columns("W_Ridetermina")
            Me.dcW_AccRid = MyBase.Columns("W_AccRid")
            Me.dcW_IAccDovRid = MyBase.Columns("W_IAccDovRid")
            Me.dcW_IIAccDovRid = MyBase.Columns("W_IIAccDovRid")
            Me.dcW_IAccDaVersRid = MyBase.Columns("W_IAccDaVersRid")
            Me.dcW_IIAccDaVersRid = MyBase.Columns("W_IIAccDaVersRid")
            Me.dcSimulaRide = MyBase.Columns("SimulaRide")
            Me.dcW8_CreIRESDaRX = MyBase.Columns("W8_CreIRESDaRX")
            Me.dcW8_CalcCredIRES = MyBase.Columns("W8_CalcCredIRES")
            Me.dcW8_CreDimAcc = MyBase.Columns("W8_CreDimAcc")
            Me.dcW8_Calc_Acc = MyBase.Columns("W8_Calc_Acc")
            Me.dcW8_Imposta = MyBase.Columns("W8_Imposta")
            Me.dcW8_AccTot = MyBase.Columns("W8_AccTot")
            Me.dcW8_IAcc = MyBase.Columns("W8_IAcc")
            Me.dcW8_IAccDaVers = MyBase.Columns("W8_IAccDaVers")
            Me.dcW8_IIAcc = MyBase.Columns("W8_IIAcc")
            Me.dcW8_IIAccDaVers = MyBase.Columns("W8_IIAccDaVers")
            Me.dcW8_IAccDaVers_Vers = MyBase.Columns("W8_IAccDaVers_Vers")
            Me.dcW8_IrpCre = MyBase.Columns("W8_IrpCre")
            Me.dcW8_DaVersare = MyBase.Columns("W8_DaVersare")
            Me.dcW8_Ridetermina_I = MyBase.Columns("W8_Ridetermina_I")
            Me.dcW8_Ridetermina = MyBase.Columns("W8_Ridetermina")
            Me.dcW8_AccRid = MyBase.Columns("W8_AccRid")
            Me.dcW8_IAccDovRid = MyBase.Columns("W8_IAccDovRid")
            Me.dcW8_IIAccDovRid = MyBase.Columns("W8_IIAccDovRid")
            Me.dcW8_IAccDaVersRid = MyBase.Columns("W8_IAccDaVersRid")
            Me.dcW8_IIAccDaVersRid = MyBase.Columns("W8_IIAccDaVersRid")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
    End Class
    
End Class
