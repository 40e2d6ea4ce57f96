Option Strict Off
Option Explicit On

<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough()> Partial Public Class ds750_089
	Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

	Private dt750_089 As _750_089DataTable

	Public Sub New()
		MyBase.New()
		InitClass()
	End Sub

	Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
		Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
		If (Not (strSchema) Is Nothing) Then
			Dim ds As System.Data.DataSet = New System.Data.DataSet()
			ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
			If (Not (ds.Tables("750_089")) Is Nothing) Then
				MyBase.Tables.Add(New _750_089DataTable(ds.Tables("750_089")))
			End If
			Me.DataSetName = ds.DataSetName
			Me.EnforceConstraints = ds.EnforceConstraints
			Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
			Me.InitVars()
		Else
			Me.InitClass()
		End If
		Me.GetSerializationData(info, context)
	End Sub

	Friend Sub InitVars()
		Me.dt750_089 = CType(Me.Tables("750_089"), _750_089DataTable)
		If (Not (Me.dt750_089) Is Nothing) Then
			Me.dt750_089.InitVars()
		End If

	End Sub

	Private Sub InitClass()
		Me.DataSetName = "ds750_089"
		Me.EnforceConstraints = True
		Me.dt750_089 = New _750_089DataTable()
		Me.Tables.Add(Me.dt750_089)
	End Sub

	Protected Overrides Function ShouldSerializeTables() As Boolean
		Return False
	End Function

	Protected Overrides Function ShouldSerializeRelations() As Boolean
		Return False
	End Function

	Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
		Dim objTabella As DataTable
		For Each objTabella In Me.Tables
			If Object.Equals(objTabella.GetType, objtype) Then
				Return objTabella
			End If
		Next
		Return Nothing
	End Function
	Public ReadOnly Property _750_089() As _750_089DataTable
		Get
			Return dt750_089
		End Get
	End Property

	Public Overrides Function Clone() As System.Data.DataSet
		Dim res As ds750_089 = CType(MyBase.Clone(), ds750_089)
		res.InitVars()
		Return res
	End Function

	<System.Diagnostics.DebuggerStepThrough()> Partial Public Class _750_089DataTable
		Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
		Implements System.Collections.IEnumerable


		Private dcFLAG As System.Data.DataColumn
		Private dcDatVar As System.Data.DataColumn
		Private dcOraVar As System.Data.DataColumn
		Private dcFlagEdit As System.Data.DataColumn
		Private dcChiavePadre As System.Data.DataColumn
		Private dcChiaveCustom As System.Data.DataColumn
		Private dcCalcolo As System.Data.DataColumn
		Private dcForzaQuadro As System.Data.DataColumn
		Private dcCodComp As System.Data.DataColumn
		Private dcScaricato As System.Data.DataColumn
		Private dcCompensoPrec As System.Data.DataColumn
		Private dcA_Base As System.Data.DataColumn
		Private dcA_NumTotQuaComp As System.Data.DataColumn
		Private dcA_Tariffa As System.Data.DataColumn
		Private dcA_Compenso As System.Data.DataColumn
		Private dcA_QuoFissa_Studi As System.Data.DataColumn
		Private dcA_ImpQuoInvioDicRed As System.Data.DataColumn
		Private dcA_ImpQuoInvioDicIrap As System.Data.DataColumn
		Private dcA_IrapIAcc As System.Data.DataColumn
		Private dcA_IrapIIAcc As System.Data.DataColumn
		Private dcA_EticaIAcc As System.Data.DataColumn
		Private dcA_EticaIIAcc As System.Data.DataColumn
		Private dcA_IVAFEIAcc As System.Data.DataColumn
		Private dcA_IVAFEIIAcc As System.Data.DataColumn
		Private dcA_IVIEIAcc As System.Data.DataColumn
		Private dcA_IVIEIIAcc As System.Data.DataColumn
		Private dcA_Totale As System.Data.DataColumn
		Private dcB_ReddEuro As System.Data.DataColumn
		Private dcB_Perc As System.Data.DataColumn
		Private dcB_Minimo As System.Data.DataColumn
		Private dcB_Massimo As System.Data.DataColumn
		Private dcB_CalcTotale As System.Data.DataColumn
		Private dcB_Totale As System.Data.DataColumn
		Private dcC_Num_Ter As System.Data.DataColumn
		Private dcC_Ter As System.Data.DataColumn
		Private dcC_FraTer As System.Data.DataColumn
		Private dcC_Num_Fab As System.Data.DataColumn
		Private dcC_Fab As System.Data.DataColumn
		Private dcC_FraFab As System.Data.DataColumn
		Private dcC_Num_RH As System.Data.DataColumn
		Private dcC_RH As System.Data.DataColumn
		Private dcC_FraRH As System.Data.DataColumn
		Private dcC_Num_RL As System.Data.DataColumn
		Private dcC_RL As System.Data.DataColumn
		Private dcC_FraRL As System.Data.DataColumn
		Private dcC_Num_RM As System.Data.DataColumn
		Private dcC_RM As System.Data.DataColumn
		Private dcC_FraRM As System.Data.DataColumn
		Private dcC_Num_RO_I As System.Data.DataColumn
		Private dcC_RO_I As System.Data.DataColumn
		Private dcC_FraRO_I As System.Data.DataColumn
		Private dcC_Num_RO_II As System.Data.DataColumn
		Private dcC_RO_II As System.Data.DataColumn
		Private dcC_FraRO_II As System.Data.DataColumn
		Private dcC_Num_RW As System.Data.DataColumn
		Private dcC_RW As System.Data.DataColumn
		Private dcC_FraRW As System.Data.DataColumn
		Private dcC_Num_RP As System.Data.DataColumn
		Private dcC_RP As System.Data.DataColumn
		Private dcC_FraRP As System.Data.DataColumn
		Private dcC_Totale As System.Data.DataColumn
		Private dcD_ACNumMod As System.Data.DataColumn
		Private dcD_AC As System.Data.DataColumn
		Private dcD_DINumMod As System.Data.DataColumn
		Private dcD_DI As System.Data.DataColumn
		Private dcD_FCNumMod As System.Data.DataColumn
		Private dcD_FC As System.Data.DataColumn
		Private dcD_IQNumMod As System.Data.DataColumn
		Private dcD_IQ As System.Data.DataColumn
		Private dcD_IRNumMod As System.Data.DataColumn
		Private dcD_IR As System.Data.DataColumn
		Private dcD_ISNumMod As System.Data.DataColumn
		Private dcD_IS As System.Data.DataColumn
		Private dcD_OPNumMod As System.Data.DataColumn
		Private dcD_OP As System.Data.DataColumn
		Private dcD_RANumMod As System.Data.DataColumn
		Private dcD_RA As System.Data.DataColumn
		Private dcD_RBNumMod As System.Data.DataColumn
		Private dcD_RB As System.Data.DataColumn
		Private dcD_RDNumMod As System.Data.DataColumn
		Private dcD_RD As System.Data.DataColumn
		Private dcD_RENumMod As System.Data.DataColumn
		Private dcD_RE As System.Data.DataColumn
		Private dcD_RFNumMod As System.Data.DataColumn
		Private dcD_RF As System.Data.DataColumn
		Private dcD_RGNumMod As System.Data.DataColumn
		Private dcD_RG As System.Data.DataColumn
		Private dcD_RHNumMod As System.Data.DataColumn
		Private dcD_RH As System.Data.DataColumn
		Private dcD_RJNumMod As System.Data.DataColumn
		Private dcD_RJ As System.Data.DataColumn
		Private dcD_RLNumMod As System.Data.DataColumn
		Private dcD_RL As System.Data.DataColumn
		Private dcD_RMNumMod As System.Data.DataColumn
		Private dcD_RM As System.Data.DataColumn
		Private dcD_RNNumMod As System.Data.DataColumn
		Private dcD_RN As System.Data.DataColumn
		Private dcD_RONumMod As System.Data.DataColumn
		Private dcD_RO As System.Data.DataColumn
		Private dcD_RPNumMod As System.Data.DataColumn
		Private dcD_RP As System.Data.DataColumn
		Private dcD_RQNumMod As System.Data.DataColumn
		Private dcD_RQ As System.Data.DataColumn
		Private dcD_RSNumMod As System.Data.DataColumn
		Private dcD_RS As System.Data.DataColumn
		Private dcD_RTNumMod As System.Data.DataColumn
		Private dcD_RT As System.Data.DataColumn
		Private dcD_RUNumMod As System.Data.DataColumn
		Private dcD_RU As System.Data.DataColumn
		Private dcD_RVNumMod As System.Data.DataColumn
		Private dcD_RV As System.Data.DataColumn
		Private dcD_RWNumMod As System.Data.DataColumn
		Private dcD_RW As System.Data.DataColumn
		Private dcD_RXNumMod As System.Data.DataColumn
		Private dcD_RX As System.Data.DataColumn
		Private dcD_TRNumMod As System.Data.DataColumn
		Private dcD_TR As System.Data.DataColumn
		Private dcD_VONumMod As System.Data.DataColumn
		Private dcD_VO As System.Data.DataColumn
		Private dcD_StudiNumMod As System.Data.DataColumn
		Private dcD_Studi As System.Data.DataColumn
		Private dcD_Totale As System.Data.DataColumn
		Private dcE_TotCompPos As System.Data.DataColumn
		Private dcE_Perc As System.Data.DataColumn
		Private dcE_Minimo As System.Data.DataColumn
		Private dcE_Massimo As System.Data.DataColumn
		Private dcE_CalTotale As System.Data.DataColumn
		Private dcE_Totale As System.Data.DataColumn
		Private dcCalcTot As System.Data.DataColumn
		Private dcMaxComp As System.Data.DataColumn
		Private dcComp_A As System.Data.DataColumn
		Private dcComp_B As System.Data.DataColumn
		Private dcComp_C As System.Data.DataColumn
		Private dcComp_D As System.Data.DataColumn
		Private dcComp_E As System.Data.DataColumn
		Private dcCompenso As System.Data.DataColumn
		Private dcPagato As System.Data.DataColumn
		Private dcA_CriptoIAcc As System.Data.DataColumn
		Private dcA_CriptoIIAcc As System.Data.DataColumn
		Private dcSys_NumArc As System.Data.DataColumn
		Private dcSys_Identity As System.Data.DataColumn
		Private dcSys_NumDic As System.Data.DataColumn

		Friend Sub New()
			MyBase.New("750_089")
			Me.InitClass()
			Me.NomeDatabase = "BNSTUDIO-2024"
			Me.YearForDbUnico = "2024"
			Me.Schema = ""
			Me.OrdineAggiornamento = 0
			Me.ProgramNs = "obbedor"
		End Sub

		Friend Sub New(ByVal table As System.Data.DataTable)
			MyBase.New(table.TableName)
			Me.NomeDatabase = "BNSTUDIO-2024"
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
			Me.dcForzaQuadro = MyBase.Columns("ForzaQuadro")
			Me.dcCodComp = MyBase.Columns("CodComp")
			Me.dcScaricato = MyBase.Columns("Scaricato")
			Me.dcCompensoPrec = MyBase.Columns("CompensoPrec")
			Me.dcA_Base = MyBase.Columns("A_Base")
			Me.dcA_NumTotQuaComp = MyBase.Columns("A_NumTotQuaComp")
			Me.dcA_Tariffa = MyBase.Columns("A_Tariffa")
			Me.dcA_Compenso = MyBase.Columns("A_Compenso")
			Me.dcA_QuoFissa_Studi = MyBase.Columns("A_QuoFissa_Studi")
			Me.dcA_ImpQuoInvioDicRed = MyBase.Columns("A_ImpQuoInvioDicRed")
			Me.dcA_ImpQuoInvioDicIrap = MyBase.Columns("A_ImpQuoInvioDicIrap")
			Me.dcA_IrapIAcc = MyBase.Columns("A_IrapIAcc")
			Me.dcA_IrapIIAcc = MyBase.Columns("A_IrapIIAcc")
			Me.dcA_EticaIAcc = MyBase.Columns("A_EticaIAcc")
			Me.dcA_EticaIIAcc = MyBase.Columns("A_EticaIIAcc")
			Me.dcA_IVAFEIAcc = MyBase.Columns("A_IVAFEIAcc")
			Me.dcA_IVAFEIIAcc = MyBase.Columns("A_IVAFEIIAcc")
			Me.dcA_IVIEIAcc = MyBase.Columns("A_IVIEIAcc")
			Me.dcA_IVIEIIAcc = MyBase.Columns("A_IVIEIIAcc")
			Me.dcA_Totale = MyBase.Columns("A_Totale")
			Me.dcB_ReddEuro = MyBase.Columns("B_ReddEuro")
			Me.dcB_Perc = MyBase.Columns("B_Perc")
			Me.dcB_Minimo = MyBase.Columns("B_Minimo")
			Me.dcB_Massimo = MyBase.Columns("B_Massimo")
			Me.dcB_CalcTotale = MyBase.Columns("B_CalcTotale")
			Me.dcB_Totale = MyBase.Columns("B_Totale")
			Me.dcC_Num_Ter = MyBase.Columns("C_Num_Ter")
			Me.dcC_Ter = MyBase.Columns("C_Ter")
			Me.dcC_FraTer = MyBase.Columns("C_FraTer")
			Me.dcC_Num_Fab = MyBase.Columns("C_Num_Fab")
			Me.dcC_Fab = MyBase.Columns("C_Fab")
			Me.dcC_FraFab = MyBase.Columns("C_FraFab")
			Me.dcC_Num_RH = MyBase.Columns("C_Num_RH")
			Me.dcC_RH = MyBase.Columns("C_RH")
			Me.dcC_FraRH = MyBase.Columns("C_FraRH")
			Me.dcC_Num_RL = MyBase.Columns("C_Num_RL")
			Me.dcC_RL = MyBase.Columns("C_RL")
			Me.dcC_FraRL = MyBase.Columns("C_FraRL")
			Me.dcC_Num_RM = MyBase.Columns("C_Num_RM")
			Me.dcC_RM = MyBase.Columns("C_RM")
			Me.dcC_FraRM = MyBase.Columns("C_FraRM")
			Me.dcC_Num_RO_I = MyBase.Columns("C_Num_RO_I")
			Me.dcC_RO_I = MyBase.Columns("C_RO_I")
			Me.dcC_FraRO_I = MyBase.Columns("C_FraRO_I")
			Me.dcC_Num_RO_II = MyBase.Columns("C_Num_RO_II")
			Me.dcC_RO_II = MyBase.Columns("C_RO_II")
			Me.dcC_FraRO_II = MyBase.Columns("C_FraRO_II")
			Me.dcC_Num_RW = MyBase.Columns("C_Num_RW")
			Me.dcC_RW = MyBase.Columns("C_RW")
			Me.dcC_FraRW = MyBase.Columns("C_FraRW")
			Me.dcC_Num_RP = MyBase.Columns("C_Num_RP")
			Me.dcC_RP = MyBase.Columns("C_RP")
			Me.dcC_FraRP = MyBase.Columns("C_FraRP")
			Me.dcC_Totale = MyBase.Columns("C_Totale")
			Me.dcD_ACNumMod = MyBase.Columns("D_ACNumMod")
			Me.dcD_AC = MyBase.Columns("D_AC")
			Me.dcD_DINumMod = MyBase.Columns("D_DINumMod")
			Me.dcD_DI = MyBase.Columns("D_DI")
			Me.dcD_FCNumMod = MyBase.Columns("D_FCNumMod")
			Me.dcD_FC = MyBase.Columns("D_FC")
			Me.dcD_IQNumMod = MyBase.Columns("D_IQNumMod")
			Me.dcD_IQ = MyBase.Columns("D_IQ")
			Me.dcD_IRNumMod = MyBase.Columns("D_IRNumMod")
			Me.dcD_IR = MyBase.Columns("D_IR")
			Me.dcD_ISNumMod = MyBase.Columns("D_ISNumMod")
			Me.dcD_IS = MyBase.Columns("D_IS")
			Me.dcD_OPNumMod = MyBase.Columns("D_OPNumMod")
			Me.dcD_OP = MyBase.Columns("D_OP")
			Me.dcD_RANumMod = MyBase.Columns("D_RANumMod")
			Me.dcD_RA = MyBase.Columns("D_RA")
			Me.dcD_RBNumMod = MyBase.Columns("D_RBNumMod")
			Me.dcD_RB = MyBase.Columns("D_RB")
			Me.dcD_RDNumMod = MyBase.Columns("D_RDNumMod")
			Me.dcD_RD = MyBase.Columns("D_RD")
			Me.dcD_RENumMod = MyBase.Columns("D_RENumMod")
			Me.dcD_RE = MyBase.Columns("D_RE")
			Me.dcD_RFNumMod = MyBase.Columns("D_RFNumMod")
			Me.dcD_RF = MyBase.Columns("D_RF")
			Me.dcD_RGNumMod = MyBase.Columns("D_RGNumMod")
			Me.dcD_RG = MyBase.Columns("D_RG")
			Me.dcD_RHNumMod = MyBase.Columns("D_RHNumMod")
			Me.dcD_RH = MyBase.Columns("D_RH")
			Me.dcD_RJNumMod = MyBase.Columns("D_RJNumMod")
			Me.dcD_RJ = MyBase.Columns("D_RJ")
			Me.dcD_RLNumMod = MyBase.Columns("D_RLNumMod")
			Me.dcD_RL = MyBase.Columns("D_RL")
			Me.dcD_RMNumMod = MyBase.Columns("D_RMNumMod")
			Me.dcD_RM = MyBase.Columns("D_RM")
			Me.dcD_RNNumMod = MyBase.Columns("D_RNNumMod")
			Me.dcD_RN = MyBase.Columns("D_RN")
			Me.dcD_RONumMod = MyBase.Columns("D_RONumMod")
			Me.dcD_RO = MyBase.Columns("D_RO")
			Me.dcD_RPNumMod = MyBase.Columns("D_RPNumMod")
			Me.dcD_RP = MyBase.Columns("D_RP")
			Me.dcD_RQNumMod = MyBase.Columns("D_RQNumMod")
			Me.dcD_RQ = MyBase.Columns("D_RQ")
			Me.dcD_RSNumMod = MyBase.Columns("D_RSNumMod")
			Me.dcD_RS = MyBase.Columns("D_RS")
			Me.dcD_RTNumMod = MyBase.Columns("D_RTNumMod")
			Me.dcD_RT = MyBase.Columns("D_RT")
			Me.dcD_RUNumMod = MyBase.Columns("D_RUNumMod")
			Me.dcD_RU = MyBase.Columns("D_RU")
			Me.dcD_RVNumMod = MyBase.Columns("D_RVNumMod")
			Me.dcD_RV = MyBase.Columns("D_RV")
			Me.dcD_RWNumMod = MyBase.Columns("D_RWNumMod")
			Me.dcD_RW = MyBase.Columns("D_RW")
			Me.dcD_RXNumMod = MyBase.Columns("D_RXNumMod")
			Me.dcD_RX = MyBase.Columns("D_RX")
			Me.dcD_TRNumMod = MyBase.Columns("D_TRNumMod")
			Me.dcD_TR = MyBase.Columns("D_TR")
			Me.dcD_VONumMod = MyBase.Columns("D_VONumMod")
			Me.dcD_VO = MyBase.Columns("D_VO")
			Me.dcD_StudiNumMod = MyBase.Columns("D_StudiNumMod")
			Me.dcD_Studi = MyBase.Columns("D_Studi")
			Me.dcD_Totale = MyBase.Columns("D_Totale")
			Me.dcE_TotCompPos = MyBase.Columns("E_TotCompPos")
			Me.dcE_Perc = MyBase.Columns("E_Perc")
			Me.dcE_Minimo = MyBase.Columns("E_Minimo")
			Me.dcE_Massimo = MyBase.Columns("E_Massimo")
			Me.dcE_CalTotale = MyBase.Columns("E_CalTotale")
			Me.dcE_Totale = MyBase.Columns("E_Totale")
			Me.dcCalcTot = MyBase.Columns("CalcTot")
			Me.dcMaxComp = MyBase.Columns("MaxComp")
			Me.dcComp_A = MyBase.Columns("Comp_A")
			Me.dcComp_B = MyBase.Columns("Comp_B")
			Me.dcComp_C = MyBase.Columns("Comp_C")
			Me.dcComp_D = MyBase.Columns("Comp_D")
			Me.dcComp_E = MyBase.Columns("Comp_E")
			Me.dcCompenso = MyBase.Columns("Compenso")
			Me.dcPagato = MyBase.Columns("Pagato")
			Me.dcA_CriptoIAcc = MyBase.Columns("A_CriptoIAcc")
			Me.dcA_CriptoIIAcc = MyBase.Columns("A_CriptoIIAcc")
			Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
			Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
			Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
		End Sub

	End Class
End Class
