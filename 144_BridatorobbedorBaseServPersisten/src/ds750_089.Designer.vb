Option Explicit On
Option Strict Off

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

Partial Public Class ds750_089
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_089DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property C_TerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Ter
            End Get
        End Property
        
        Public ReadOnly Property C_FraTerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraTer
            End Get
        End Property
        
        Public ReadOnly Property C_Num_FabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Num_Fab
            End Get
        End Property
        
        Public ReadOnly Property C_FabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Fab
            End Get
        End Property
        
        Public ReadOnly Property C_FraFabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraFab
            End Get
        End Property
        
        Public ReadOnly Property C_Num_RHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Num_RH
            End Get
        End Property
        
        Public ReadOnly Property C_RHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_RH
            End Get
        End Property
        
        Public ReadOnly Property C_FraRHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraRH
            End Get
        End Property
        
        Public ReadOnly Property C_Num_RLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Num_RL
            End Get
        End Property
        
        Public ReadOnly Property C_RLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_RL
            End Get
        End Property
        
        Public ReadOnly Property C_FraRLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraRL
            End Get
        End Property
        
        Public ReadOnly Property C_Num_RMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Num_RM
            End Get
        End Property
        
        Public ReadOnly Property C_RMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_RM
            End Get
        End Property
        
        Public ReadOnly Property C_FraRMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraRM
            End Get
        End Property
        
        Public ReadOnly Property C_Num_RO_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Num_RO_I
            End Get
        End Property
        
        Public ReadOnly Property C_RO_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_RO_I
            End Get
        End Property
        
        Public ReadOnly Property C_FraRO_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraRO_I
            End Get
        End Property
        
        Public ReadOnly Property C_Num_RO_IIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Num_RO_II
            End Get
        End Property
        
        Public ReadOnly Property C_RO_IIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_RO_II
            End Get
        End Property
        
        Public ReadOnly Property C_FraRO_IIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraRO_II
            End Get
        End Property
        
        Public ReadOnly Property C_Num_RWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Num_RW
            End Get
        End Property
        
        Public ReadOnly Property C_RWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_RW
            End Get
        End Property
        
        Public ReadOnly Property C_FraRWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraRW
            End Get
        End Property
        
        Public ReadOnly Property C_Num_RPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Num_RP
            End Get
        End Property
        
        Public ReadOnly Property C_RPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_RP
            End Get
        End Property
        
        Public ReadOnly Property C_FraRPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_FraRP
            End Get
        End Property
        
        Public ReadOnly Property C_TotaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcC_Totale
            End Get
        End Property
        
        Public ReadOnly Property D_ACNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_ACNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_ACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_AC
            End Get
        End Property
        
        Public ReadOnly Property D_DINumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_DINumMod
            End Get
        End Property
        
        Public ReadOnly Property D_DIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_DI
            End Get
        End Property
        
        Public ReadOnly Property D_FCNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_FCNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_FCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_FC
            End Get
        End Property
        
        Public ReadOnly Property D_IQNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_IQNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_IQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_IQ
            End Get
        End Property
        
        Public ReadOnly Property D_IRNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_IRNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_IRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_IR
            End Get
        End Property
        
        Public ReadOnly Property D_ISNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_ISNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_ISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_IS
            End Get
        End Property
        
        Public ReadOnly Property D_OPNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_OPNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_OPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_OP
            End Get
        End Property
        
        Public ReadOnly Property D_RANumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RANumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RA
            End Get
        End Property
        
        Public ReadOnly Property D_RBNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RBNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RB
            End Get
        End Property
        
        Public ReadOnly Property D_RDNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RDNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RD
            End Get
        End Property
        
        Public ReadOnly Property D_RENumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RENumMod
            End Get
        End Property
        
        Public ReadOnly Property D_REColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RE
            End Get
        End Property
        
        Public ReadOnly Property D_RFNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RFNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RF
            End Get
        End Property
        
        Public ReadOnly Property D_RGNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RGNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RG
            End Get
        End Property
        
        Public ReadOnly Property D_RHNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RHNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RH
            End Get
        End Property
        
        Public ReadOnly Property D_RJNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RJNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RJ
            End Get
        End Property
        
        Public ReadOnly Property D_RLNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RLNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RL
            End Get
        End Property
        
        Public ReadOnly Property D_RMNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RMNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RM
            End Get
        End Property
        
        Public ReadOnly Property D_RNNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RNNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RN
            End Get
        End Property
        
        Public ReadOnly Property D_RONumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RONumMod
            End Get
        End Property
        
        Public ReadOnly Property D_ROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RO
            End Get
        End Property
        
        Public ReadOnly Property D_RPNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RPNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RP
            End Get
        End Property
        
        Public ReadOnly Property D_RQNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RQNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RQ
            End Get
        End Property
        
        Public ReadOnly Property D_RSNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RSNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RS
            End Get
        End Property
        
        Public ReadOnly Property D_RTNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RTNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RT
            End Get
        End Property
        
        Public ReadOnly Property D_RUNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RUNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RU
            End Get
        End Property
        
        Public ReadOnly Property D_RVNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RVNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RV
            End Get
        End Property
        
        Public ReadOnly Property D_RWNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RWNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RW
            End Get
        End Property
        
        Public ReadOnly Property D_RXNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RXNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_RXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_RX
            End Get
        End Property
        
        Public ReadOnly Property D_TRNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_TRNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_TRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_TR
            End Get
        End Property
        
        Public ReadOnly Property D_VONumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_VONumMod
            End Get
        End Property
        
        Public ReadOnly Property D_VOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_VO
            End Get
        End Property
        
        Public ReadOnly Property D_StudiNumModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_StudiNumMod
            End Get
        End Property
        
        Public ReadOnly Property D_StudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_Studi
            End Get
        End Property
        
        Public ReadOnly Property D_TotaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcD_Totale
            End Get
        End Property
        
        Public ReadOnly Property E_TotCompPosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE_TotCompPos
            End Get
        End Property
        
        Public ReadOnly Property E_PercColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE_Perc
            End Get
        End Property
        
        Public ReadOnly Property E_MinimoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE_Minimo
            End Get
        End Property
        
        Public ReadOnly Property E_MassimoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE_Massimo
            End Get
        End Property
        
        Public ReadOnly Property E_CalTotaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE_CalTotale
            End Get
        End Property
        
        Public ReadOnly Property E_TotaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE_Totale
            End Get
        End Property
        
        Public ReadOnly Property CalcTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcTot
            End Get
        End Property
        
        Public ReadOnly Property MaxCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMaxComp
            End Get
        End Property
        
        Public ReadOnly Property Comp_AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_A
            End Get
        End Property
        
        Public ReadOnly Property Comp_BColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_B
            End Get
        End Property
        
        Public ReadOnly Property Comp_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_C
            End Get
        End Property
        
        Public ReadOnly Property Comp_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_D
            End Get
        End Property
        
        Public ReadOnly Property Comp_EColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComp_E
            End Get
        End Property
        
        Public ReadOnly Property CompensoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCompenso
            End Get
        End Property
        
        Public ReadOnly Property PagatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPagato
            End Get
        End Property
        
        Public ReadOnly Property A_CriptoIAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcA_CriptoIAcc
            End Get
        End Property
        
        Public ReadOnly Property A_CriptoIIAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcA_CriptoIIAcc
            End Get
        End Property
        
        Public ReadOnly Property Sys_NumArcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        
        Public ReadOnly Property Sys_IdentityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        
        Public ReadOnly Property Sys_NumDicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_089Row
            Get
                Return CType(Me.Rows(index),_750_089Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _750_089DataTable = CType(MyBase.Clone,_750_089DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_750_089Row() As _750_089Row
            Return CType(Me.NewRow,_750_089Row)
        End Function
        
        Public Sub Remove_750_089Row(ByVal row As _750_089Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Overloads Sub Add_750_089Row(ByVal row As _750_089Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _750_089Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_750_089Row)
        End Function
        
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_089Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}),_750_089Row)
        End Function
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_089Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_089 As _750_089DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_089 = CType(Me.Table,_750_089DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.FLAGColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.FLAGColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.FLAGColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.FLAGColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.DatVarColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.DatVarColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.DatVarColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.DatVarColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.OraVarColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.OraVarColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.OraVarColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.OraVarColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.FlagEditColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.FlagEditColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.FlagEditColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.FlagEditColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property ChiavePadre() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.ChiavePadreColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.ChiavePadreColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.ChiavePadreColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.ChiavePadreColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.ChiaveCustomColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.ChiaveCustomColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.ChiaveCustomColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.ChiaveCustomColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property Calcolo() As Short
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.CalcoloColumn
                value = Me(arrayIndex)
                Dim returnvalue As Short = Me.GetFieldShort(value, Me.dt750_089.CalcoloColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim strAmmessi As String
                strAmmessi = "0|1|2"
                If(strAmmessi.Contains(value.ToString) = false)Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calcolo della tabella 750_089", value.ToString))
                    Exit Property
                End If

                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.CalcoloColumn
                Dim value1 As Object = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.CalcoloColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property ForzaQuadro() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.ForzaQuadroColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.ForzaQuadroColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.ForzaQuadroColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.ForzaQuadroColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property CodComp() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.CodCompColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.CodCompColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.CodCompColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.CodCompColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property Scaricato() As String
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.ScaricatoColumn
                value = Me(arrayIndex)
                Dim returnvalue As String = Me.GetFieldString(value, Me.dt750_089.ScaricatoColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.ScaricatoColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.ScaricatoColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property CompensoPrec() As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.CompensoPrecColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.CompensoPrecColumn.ColumnName, false)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.CompensoPrecColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.CompensoPrecColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public ReadOnly Property CompensoPrec(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.CompensoPrecColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.CompensoPrecColumn.ColumnName, bolNegative)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
        End Property
        
        Public Property A_Base() As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_BaseColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_BaseColumn.ColumnName, false)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_BaseColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.A_BaseColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public ReadOnly Property A_Base(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_BaseColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_BaseColumn.ColumnName, bolNegative)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
        End Property
        
        Public Property A_NumTotQuaComp() As Short
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_NumTotQuaCompColumn
                value = Me(arrayIndex)
                Dim returnvalue As Short = Me.GetFieldShort(value, Me.dt750_089.A_NumTotQuaCompColumn.ColumnName)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_NumTotQuaCompColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.A_NumTotQuaCompColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public Property A_Tariffa() As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_TariffaColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_TariffaColumn.ColumnName, false)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_TariffaColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.A_TariffaColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public ReadOnly Property A_Tariffa(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_TariffaColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_TariffaColumn.ColumnName, bolNegative)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
        End Property
        
        Public Property A_Compenso() As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_CompensoColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_CompensoColumn.ColumnName, false)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_CompensoColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.A_CompensoColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public ReadOnly Property A_Compenso(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_CompensoColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_CompensoColumn.ColumnName, bolNegative)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
        End Property
        
        Public Property A_QuoFissa_Studi() As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_QuoFissa_StudiColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_QuoFissa_StudiColumn.ColumnName, false)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_QuoFissa_StudiColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.A_QuoFissa_StudiColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
        Public ReadOnly Property A_QuoFissa_Studi(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_QuoFissa_StudiColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_QuoFissa_StudiColumn.ColumnName, bolNegative)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
        End Property
        
        Public Property A_ImpQuoInvioDicRed() As Decimal
            Get
                Dim value As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_ImpQuoInvioDicRedColumn
                value = Me(arrayIndex)
                Dim returnvalue As Decimal = Me.GetFieldDec(value, Me.dt750_089.A_ImpQuoInvioDicRedColumn.ColumnName, false)
                Me(arrayIndex) = value
                Return returnvalue
            End Get
            Set
                Dim value1 As Object
                Dim arrayIndex As Global.System.Data.DataColumn = Me.dt750_089.A_ImpQuoInvioDicRedColumn
                value1 = Me(arrayIndex)
                Me.SetField(value1, value, Me.dt750_089.A_ImpQuoInvioDicRedColumn.ColumnName)
                Me(arrayIndex) = value1
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_089
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_089Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' A_ImpQuoInvioDicRed
        ''' </summary>
        Public ReadOnly Property A_ImpQuoInvioDicRed(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_ImpQuoInvioDicRedColumn), Me.dt750_089.A_ImpQuoInvioDicRedColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_ImpQuoInvioDicIrap
        ''' </summary>
        Public Property A_ImpQuoInvioDicIrap() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_ImpQuoInvioDicIrapColumn), Me.dt750_089.A_ImpQuoInvioDicIrapColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_ImpQuoInvioDicIrapColumn), value, Me.dt750_089.A_ImpQuoInvioDicIrapColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_ImpQuoInvioDicIrap
        ''' </summary>
        Public ReadOnly Property A_ImpQuoInvioDicIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_ImpQuoInvioDicIrapColumn), Me.dt750_089.A_ImpQuoInvioDicIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_IrapIAcc
        ''' </summary>
        Public Property A_IrapIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IrapIAccColumn), Me.dt750_089.A_IrapIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_IrapIAccColumn), value, Me.dt750_089.A_IrapIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_IrapIAcc
        ''' </summary>
        Public ReadOnly Property A_IrapIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IrapIAccColumn), Me.dt750_089.A_IrapIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_IrapIIAcc
        ''' </summary>
        Public Property A_IrapIIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IrapIIAccColumn), Me.dt750_089.A_IrapIIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_IrapIIAccColumn), value, Me.dt750_089.A_IrapIIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_IrapIIAcc
        ''' </summary>
        Public ReadOnly Property A_IrapIIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IrapIIAccColumn), Me.dt750_089.A_IrapIIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_EticaIAcc
        ''' </summary>
        Public Property A_EticaIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_EticaIAccColumn), Me.dt750_089.A_EticaIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_EticaIAccColumn), value, Me.dt750_089.A_EticaIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_EticaIAcc
        ''' </summary>
        Public ReadOnly Property A_EticaIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_EticaIAccColumn), Me.dt750_089.A_EticaIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_EticaIIAcc
        ''' </summary>
        Public Property A_EticaIIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_EticaIIAccColumn), Me.dt750_089.A_EticaIIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_EticaIIAccColumn), value, Me.dt750_089.A_EticaIIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_EticaIIAcc
        ''' </summary>
        Public ReadOnly Property A_EticaIIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_EticaIIAccColumn), Me.dt750_089.A_EticaIIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_IVAFEIAcc
        ''' </summary>
        Public Property A_IVAFEIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IVAFEIAccColumn), Me.dt750_089.A_IVAFEIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_IVAFEIAccColumn), value, Me.dt750_089.A_IVAFEIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_IVAFEIAcc
        ''' </summary>
        Public ReadOnly Property A_IVAFEIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IVAFEIAccColumn), Me.dt750_089.A_IVAFEIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_IVAFEIIAcc
        ''' </summary>
        Public Property A_IVAFEIIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IVAFEIIAccColumn), Me.dt750_089.A_IVAFEIIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_IVAFEIIAccColumn), value, Me.dt750_089.A_IVAFEIIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_IVAFEIIAcc
        ''' </summary>
        Public ReadOnly Property A_IVAFEIIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IVAFEIIAccColumn), Me.dt750_089.A_IVAFEIIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_IVIEIAcc
        ''' </summary>
        Public Property A_IVIEIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IVIEIAccColumn), Me.dt750_089.A_IVIEIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_IVIEIAccColumn), value, Me.dt750_089.A_IVIEIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_IVIEIAcc
        ''' </summary>
        Public ReadOnly Property A_IVIEIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IVIEIAccColumn), Me.dt750_089.A_IVIEIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_IVIEIIAcc
        ''' </summary>
        Public Property A_IVIEIIAcc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IVIEIIAccColumn), Me.dt750_089.A_IVIEIIAccColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_IVIEIIAccColumn), value, Me.dt750_089.A_IVIEIIAccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_IVIEIIAcc
        ''' </summary>
        Public ReadOnly Property A_IVIEIIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_IVIEIIAccColumn), Me.dt750_089.A_IVIEIIAccColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' A_Totale
        ''' </summary>
        Public Property A_Totale() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_TotaleColumn), Me.dt750_089.A_TotaleColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.A_TotaleColumn), value, Me.dt750_089.A_TotaleColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' A_Totale
        ''' </summary>
        Public ReadOnly Property A_Totale(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.A_TotaleColumn), Me.dt750_089.A_TotaleColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' B_ReddEuro
        ''' </summary>
        Public Property B_ReddEuro() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_ReddEuroColumn), Me.dt750_089.B_ReddEuroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.B_ReddEuroColumn), value, Me.dt750_089.B_ReddEuroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' B_ReddEuro
        ''' </summary>
        Public ReadOnly Property B_ReddEuro(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_ReddEuroColumn), Me.dt750_089.B_ReddEuroColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' B_Perc
        ''' </summary>
        Public Property B_Perc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_PercColumn), Me.dt750_089.B_PercColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.B_PercColumn), value, Me.dt750_089.B_PercColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' B_Perc
        ''' </summary>
        Public ReadOnly Property B_Perc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_PercColumn), Me.dt750_089.B_PercColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' B_Minimo
        ''' </summary>
        Public Property B_Minimo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_MinimoColumn), Me.dt750_089.B_MinimoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.B_MinimoColumn), value, Me.dt750_089.B_MinimoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' B_Minimo
        ''' </summary>
        Public ReadOnly Property B_Minimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_MinimoColumn), Me.dt750_089.B_MinimoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' B_Massimo
        ''' </summary>
        Public Property B_Massimo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_MassimoColumn), Me.dt750_089.B_MassimoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.B_MassimoColumn), value, Me.dt750_089.B_MassimoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' B_Massimo
        ''' </summary>
        Public ReadOnly Property B_Massimo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_MassimoColumn), Me.dt750_089.B_MassimoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' B_CalcTotale
        ''' </summary>
        Public Property B_CalcTotale() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.B_CalcTotaleColumn), Me.dt750_089.B_CalcTotaleColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dt750_089.B_CalcTotaleColumn), value, Me.dt750_089.B_CalcTotaleColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' B_Totale
        ''' </summary>
        Public Property B_Totale() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_TotaleColumn), Me.dt750_089.B_TotaleColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.B_TotaleColumn), value, Me.dt750_089.B_TotaleColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' B_Totale
        ''' </summary>
        Public ReadOnly Property B_Totale(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.B_TotaleColumn), Me.dt750_089.B_TotaleColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' C_Num_Ter
        ''' </summary>
        Public Property C_Num_Ter() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_089.C_Num_TerColumn), Me.dt750_089.C_Num_TerColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_089.C_Num_TerColumn), value, Me.dt750_089.C_Num_TerColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' C_Num_Ter
        ''' </summary>
        Public ReadOnly Property C_Num_Ter(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_089.C_Num_TerColumn), Me.dt750_089.C_Num_TerColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' C_Ter
        ''' </summary>
        Public Property C_Ter() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.C_TerColumn), Me.dt750_089.C_TerColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.C_TerColumn), value, Me.dt750_089.C_TerColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' C_Ter
        ''' </summary>
        Public ReadOnly Property C_Ter(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.C_TerColumn), Me.dt750_089.C_TerColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' C_FraTer
        ''' </summary>
        Public Property C_FraTer() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.C_FraTerColumn), Me.dt750_089.C_FraTerColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.C_FraTerColumn), value, Me.dt750_089.C_FraTerColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' C_FraTer
        ''' </summary>
        Public ReadOnly Property C_FraTer(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.C_FraTerColumn), Me.dt750_089.C_FraTerColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' C_Num_Fab
        ''' </summary>
        Public Property C_Num_Fab() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_089.C_Num_FabColumn), Me.dt750_089.C_Num_FabColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_089.C_Num_FabColumn), value, Me.dt750_089.C_Num_FabColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' C_Num_Fab
        ''' </summary>
        Public ReadOnly Property C_Num_Fab(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_089.C_Num_FabColumn), Me.dt750_089.C_Num_FabColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' C_Fab
        ''' </summary>
        Public Property C_Fab() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.C_FabColumn), Me.dt750_089.C_FabColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.C_FabColumn), value, Me.dt750_089.C_FabColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' C_Fab
        ''' </summary>
        Public ReadOnly Property C_Fab(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.C_FabColumn), Me.dt750_089.C_FabColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' C_FraFab
        ''' </summary>
        Public Property C_FraFab() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.C_FraFabColumn), Me.dt750_089.C_FraFabColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dt750_089.C_FraFabColumn), value, Me.dt750_089.C_FraFabColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' C_FraFab
        ''' </summary>
        Public ReadOnly Property C_FraFab(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.C_FraFabColumn), Me.dt750_089.C_FraFabColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_089
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_089Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property D_RJ() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RJColumn), Me.dt750_089.D_RJColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RJColumn), value, Me.dt750_089.D_RJColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RJ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RJColumn), Me.dt750_089.D_RJColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RLNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RLNumModColumn), Me.dt750_089.D_RLNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RLNumModColumn), value, Me.dt750_089.D_RLNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RL() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RLColumn), Me.dt750_089.D_RLColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RLColumn), value, Me.dt750_089.D_RLColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RL(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RLColumn), Me.dt750_089.D_RLColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RMNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RMNumModColumn), Me.dt750_089.D_RMNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RMNumModColumn), value, Me.dt750_089.D_RMNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RM() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RMColumn), Me.dt750_089.D_RMColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RMColumn), value, Me.dt750_089.D_RMColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RM(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RMColumn), Me.dt750_089.D_RMColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RNNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RNNumModColumn), Me.dt750_089.D_RNNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RNNumModColumn), value, Me.dt750_089.D_RNNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RN() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RNColumn), Me.dt750_089.D_RNColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RNColumn), value, Me.dt750_089.D_RNColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RN(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RNColumn), Me.dt750_089.D_RNColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RONumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RONumModColumn), Me.dt750_089.D_RONumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RONumModColumn), value, Me.dt750_089.D_RONumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RO() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_ROColumn), Me.dt750_089.D_ROColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_ROColumn), value, Me.dt750_089.D_ROColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RO(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_ROColumn), Me.dt750_089.D_ROColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RPNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RPNumModColumn), Me.dt750_089.D_RPNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RPNumModColumn), value, Me.dt750_089.D_RPNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RPColumn), Me.dt750_089.D_RPColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RPColumn), value, Me.dt750_089.D_RPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RPColumn), Me.dt750_089.D_RPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RQNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RQNumModColumn), Me.dt750_089.D_RQNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RQNumModColumn), value, Me.dt750_089.D_RQNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RQ() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RQColumn), Me.dt750_089.D_RQColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RQColumn), value, Me.dt750_089.D_RQColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RQColumn), Me.dt750_089.D_RQColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RSNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RSNumModColumn), Me.dt750_089.D_RSNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RSNumModColumn), value, Me.dt750_089.D_RSNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RS() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RSColumn), Me.dt750_089.D_RSColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RSColumn), value, Me.dt750_089.D_RSColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RS(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RSColumn), Me.dt750_089.D_RSColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RTNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RTNumModColumn), Me.dt750_089.D_RTNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RTNumModColumn), value, Me.dt750_089.D_RTNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RT() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RTColumn), Me.dt750_089.D_RTColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RTColumn), value, Me.dt750_089.D_RTColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RT(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RTColumn), Me.dt750_089.D_RTColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RUNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RUNumModColumn), Me.dt750_089.D_RUNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RUNumModColumn), value, Me.dt750_089.D_RUNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RU() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RUColumn), Me.dt750_089.D_RUColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RUColumn), value, Me.dt750_089.D_RUColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RU(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RUColumn), Me.dt750_089.D_RUColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RVNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RVNumModColumn), Me.dt750_089.D_RVNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RVNumModColumn), value, Me.dt750_089.D_RVNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RV() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RVColumn), Me.dt750_089.D_RVColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RVColumn), value, Me.dt750_089.D_RVColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RV(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RVColumn), Me.dt750_089.D_RVColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RWNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RWNumModColumn), Me.dt750_089.D_RWNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RWNumModColumn), value, Me.dt750_089.D_RWNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RW() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RWColumn), Me.dt750_089.D_RWColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RWColumn), value, Me.dt750_089.D_RWColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RW(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RWColumn), Me.dt750_089.D_RWColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_RXNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_RXNumModColumn), Me.dt750_089.D_RXNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RXNumModColumn), value, Me.dt750_089.D_RXNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_RX() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RXColumn), Me.dt750_089.D_RXColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_RXColumn), value, Me.dt750_089.D_RXColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_RX(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_RXColumn), Me.dt750_089.D_RXColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_TRNumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_TRNumModColumn), Me.dt750_089.D_TRNumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_TRNumModColumn), value, Me.dt750_089.D_TRNumModColumn.ColumnName)
            End Set
        End Property
        
        Public Property D_TR() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_TRColumn), Me.dt750_089.D_TRColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_TRColumn), value, Me.dt750_089.D_TRColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property D_TR(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_089.D_TRColumn), Me.dt750_089.D_TRColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property D_VONumMod() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_089.D_VONumModColumn), Me.dt750_089.D_VONumModColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_089.D_VONumModColumn), value, Me.dt750_089.D_VONumModColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
