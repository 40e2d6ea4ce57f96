Option Explicit On
Option Strict Off
Option Infer On
Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Xml.Serialization
Imports System.ComponentModel

<System.Serializable(), _
System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Private dt750_027 As _750_027DataTable
    
    Private dt750_034 As _750_034DataTable
    
    Private dt750_035 As _750_035DataTable
    
    Private dt750_450 As _750_450DataTable
    
    Public Sub New()
        MyBase.New()
        Me.InitClass()
    End Sub
    
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_027")) Is Nothing) Then
                MyBase.Tables.Add(New _750_027DataTable(ds.Tables("750_027")))
            End If
            If (Not (ds.Tables("750_034")) Is Nothing) Then
                MyBase.Tables.Add(New _750_034DataTable(ds.Tables("750_034")))
            End If
            If (Not (ds.Tables("750_035")) Is Nothing) Then
                MyBase.Tables.Add(New _750_035DataTable(ds.Tables("750_035")))
            End If
            If (Not (ds.Tables("750_450")) Is Nothing) Then
                MyBase.Tables.Add(New _750_450DataTable(ds.Tables("750_450")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.InitClass
        End If
        Me.GetSerializationData(info, context)
    End Sub
    
    Friend Sub InitVars()
        Me.dt750_027 = CType(MyBase.Tables("750_027"),_750_027DataTable)
        If (Not (Me.dt750_027) Is Nothing) Then
            Me.dt750_027.InitVars
        End If
        Me.dt750_034 = CType(MyBase.Tables("750_034"),_750_034DataTable)
        If (Not (Me.dt750_034) Is Nothing) Then
            Me.dt750_034.InitVars
        End If
        Me.dt750_035 = CType(MyBase.Tables("750_035"),_750_035DataTable)
        If (Not (Me.dt750_035) Is Nothing) Then
            Me.dt750_035.InitVars
        End If
        Me.dt750_450 = CType(MyBase.Tables("750_450"),_750_450DataTable)
        If (Not (Me.dt750_450) Is Nothing) Then
            Me.dt750_450.InitVars
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "ds750_Obbligatori"
        Me.EnforceConstraints = true
        Me.dt750_027 = New _750_027DataTable()
        MyBase.Tables.Add(Me.dt750_027)
        Me.dt750_034 = New _750_034DataTable()
        MyBase.Tables.Add(Me.dt750_034)
        Me.dt750_035 = New _750_035DataTable()
        MyBase.Tables.Add(Me.dt750_035)
        Me.dt750_450 = New _750_450DataTable()
        MyBase.Tables.Add(Me.dt750_450)
    End Sub
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Public Function GetTabellaByType(ByVal objtype As System.Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        For Each dt As System.Data.DataTable In Me.Tables
            If System.Object.Equals(dt.GetType, objtype) Then
                Return CType(dt, Bridator.Framework.Base.Serv_DefBase.DataTableBase)
            End If
        Next
        Return Nothing
    End Function
    
    Public ReadOnly Property _750_027() As _750_027DataTable
        Get
            Return Me.dt750_027
        End Get
    End Property
    
    Public ReadOnly Property _750_034() As _750_034DataTable
        Get
            Return Me.dt750_034
        End Get
    End Property
    
    Public ReadOnly Property _750_035() As _750_035DataTable
        Get
            Return Me.dt750_035
        End Get
    End Property
    
    Public ReadOnly Property _750_450() As _750_450DataTable
        Get
            Return Me.dt750_450
        End Get
    End Property
    
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_Obbligatori = CType(MyBase.Clone,ds750_Obbligatori)
        cln.InitVars
        Return cln
    End Function
    
    End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Friend Sub New()
            MyBase.New("750_027")
            Me.InitClass()
            MyBase.NomeDatabase = "BNSTUDIO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 1
            MyBase.ProgramNs = "obbedor"
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            MyBase.NomeDatabase = "BNSTUDIO-2024"
            MyBase.YearForDbUnico = "2024"
            MyBase.Schema = ""
            MyBase.OrdineAggiornamento = 1
            MyBase.ProgramNs = "obbedor"
        End Sub
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Friend Overloads Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcCalc_N = MyBase.Columns("Calc_N")
            Me.dcForzaQuadro = MyBase.Columns("ForzaQuadro")
            Me.dcN1DaRJ = MyBase.Columns("N1DaRJ")
            Me.dcN1DaRJ_Ires = MyBase.Columns("N1DaRJ_Ires")
            Me.dcN1Perd = MyBase.Columns("N1Perd")
            Me.dcN1ReddPerd = MyBase.Columns("N1ReddPerd")
            Me.dcN1RitAcc = MyBase.Columns("N1RitAcc")
            Me.dcN1ImpEst = MyBase.Columns("N1ImpEst")
            Me.dcN1Altri = MyBase.Columns("N1Altri")
            Me.dcN2ReddPerd = MyBase.Columns("N2ReddPerd")
            Me.dcN2RitAcc = MyBase.Columns("N2RitAcc")
            Me.dcN2ImpEst = MyBase.Columns("N2ImpEst")
            Me.dcN2Altri = MyBase.Columns("N2Altri")
            Me.dcN2Perd = MyBase.Columns("N2Perd")
            Me.dcN3ReddPerd = MyBase.Columns("N3ReddPerd")
            Me.dcN3RitAcc = MyBase.Columns("N3RitAcc")
            Me.dcN3ImpEst = MyBase.Columns("N3ImpEst")
            Me.dcTerDom = MyBase.Columns("TerDom")
            Me.dcTerDomBis = MyBase.Columns("TerDomBis")
            Me.dcTerAgr = MyBase.Columns("TerAgr")
            Me.dcTerAgrBis = MyBase.Columns("TerAgrBis")
            Me.dcN4RitAcc = MyBase.Columns("N4RitAcc")
            Me.dcN4Altri = MyBase.Columns("N4Altri")
            Me.dcN5ReddPerd = MyBase.Columns("N5ReddPerd")
            Me.dcN5RitAcc = MyBase.Columns("N5RitAcc")
            Me.dcN6ReddPerd = MyBase.Columns("N6ReddPerd")
            Me.dcN6ReddPerdBis = MyBase.Columns("N6ReddPerdBis")
            Me.dcN7ReddPerd = MyBase.Columns("N7ReddPerd")
            Me.dcN7RitAcc = MyBase.Columns("N7RitAcc")
            Me.dcN7ImpEst = MyBase.Columns("N7ImpEst")
            Me.dcN8ReddPerd = MyBase.Columns("N8ReddPerd")
            Me.dcN8RitAcc = MyBase.Columns("N8RitAcc")
            Me.dcN8ImpEst = MyBase.Columns("N8ImpEst")
            Me.dcN8Altri = MyBase.Columns("N8Altri")
            Me.dcN8ReddPerdA = MyBase.Columns("N8ReddPerdA")
            Me.dcN8RitAccA = MyBase.Columns("N8RitAccA")
            Me.dcN8ImpEstA = MyBase.Columns("N8ImpEstA")
            Me.dcN8AltriA = MyBase.Columns("N8AltriA")
            Me.dcN8ReddPerdB = MyBase.Columns("N8ReddPerdB")
            Me.dcN8RitAccB = MyBase.Columns("N8RitAccB")
            Me.dcN8ImpEstB = MyBase.Columns("N8ImpEstB")
            Me.dcN8AltriB = MyBase.Columns("N8AltriB")
            Me.dcN9ReddPerd = MyBase.Columns("N9ReddPerd")
            Me.dcN9RitAcc = MyBase.Columns("N9RitAcc")
            Me.dcN9ImpEst = MyBase.Columns("N9ImpEst")
            Me.dcN10ReddPerd = MyBase.Columns("N10ReddPerd")
            Me.dcTotReddPer = MyBase.Columns("TotReddPer")
            Me.dcTotRitAcc = MyBase.Columns("TotRitAcc")
            Me.dcTotImpPag = MyBase.Columns("TotImpPag")
            Me.dcTotAltri = MyBase.Columns("TotAltri")
            Me.dcN11ReddPerd = MyBase.Columns("N11ReddPerd")
            Me.dcN11RitAcc = MyBase.Columns("N11RitAcc")
            Me.dcSezM = MyBase.Columns("SezM")
            Me.dcTassSepAcc = MyBase.Columns("TassSepAcc")
            Me.dcN12 = MyBase.Columns("N12")
            Me.dcN13daRF = MyBase.Columns("N13daRF")
            Me.dcN13daRG = MyBase.Columns("N13daRG")
            Me.dcN13daRH = MyBase.Columns("N13daRH")
            Me.dcN13 = MyBase.Columns("N13")
            Me.dcN14DaRGPerd = MyBase.Columns("N14DaRGPerd")
            Me.dcN14DaRFPerd = MyBase.Columns("N14DaRFPerd")
            Me.dcN14DaRFPerdIll = MyBase.Columns("N14DaRFPerdIll")
            Me.dcN14DaRD15Perd = MyBase.Columns("N14DaRD15Perd")
            Me.dcN14DaRF64Perd = MyBase.Columns("N14DaRF64Perd")
            Me.dcN14DaRG32Perd = MyBase.Columns("N14DaRG32Perd")
            Me.dcN14DaRH10Perd = MyBase.Columns("N14DaRH10Perd")
            Me.dcN14DiPeriodo = MyBase.Columns("N14DiPeriodo")
            Me.dcN14Piena = MyBase.Columns("N14Piena")
            Me.dcN14LavAut = MyBase.Columns("N14LavAut")
            Me.dcN15RipCFC = MyBase.Columns("N15RipCFC")
            Me.dcN15c1 = MyBase.Columns("N15c1")
            Me.dcN15c2 = MyBase.Columns("N15c2")
            Me.dcN15c3 = MyBase.Columns("N15c3")
            Me.dcN15UtiDistr_Ires = MyBase.Columns("N15UtiDistr_Ires")
            Me.dcN15c4 = MyBase.Columns("N15c4")
            Me.dcN18c1 = MyBase.Columns("N18c1")
            Me.dcN18c2 = MyBase.Columns("N18c2")
            Me.dcN18c3 = MyBase.Columns("N18c3")
            Me.dcN18c4 = MyBase.Columns("N18c4")
            Me.dcN18c5 = MyBase.Columns("N18c5")
            Me.dcN18c6 = MyBase.Columns("N18c6")
            Me.dcN18c7 = MyBase.Columns("N18c7")
            Me.dcN22c1 = MyBase.Columns("N22c1")
            Me.dcN22c2 = MyBase.Columns("N22c2")
            Me.dcCreImp_RF = MyBase.Columns("CreImp_RF")
            Me.dcCreImp_RG = MyBase.Columns("CreImp_RG")
            Me.dcCreImp_RH = MyBase.Columns("CreImp_RH")
            Me.dcCreImp_Altro = MyBase.Columns("CreImp_Altro")
            Me.dcCreImp_Tot = MyBase.Columns("CreImp_Tot")
            Me.dcAltriCre_RF = MyBase.Columns("AltriCre_RF")
            Me.dcAltriCre_RG = MyBase.Columns("AltriCre_RG")
            Me.dcAltriCre_RH = MyBase.Columns("AltriCre_RH")
            Me.dcAltriCre_Altro = MyBase.Columns("AltriCre_Altro")
            Me.dcAltriCre_Tot = MyBase.Columns("AltriCre_Tot")
            Me.dcRiten70 = MyBase.Columns("Riten70")
            Me.dcCreImpAreeSva = MyBase.Columns("CreImpAreeSva")
            Me.dcRappAgenzia = MyBase.Columns("RappAgenzia")
            Me.dcRappAgenziaRit = MyBase.Columns("RappAgenziaRit")
            Me.dcReddRic = MyBase.Columns("ReddRic")
            Me.dcImpSosDedEx = MyBase.Columns("ImpSosDedEx")
            Me.dcRitAcc = MyBase.Columns("RitAcc")
            Me.dcTotReddEsZFU = MyBase.Columns("TotReddEsZFU")
            Me.dcTotReddZES = MyBase.Columns("TotReddZES")
            Me.dcProvNolImbar = MyBase.Columns("ProvNolImbar")
            Me.dcUtiliSocSem = MyBase.Columns("UtiliSocSem")
            Me.dcUtiliSocSemDiCuiDed = MyBase.Columns("UtiliSocSemDiCuiDed")
            Me.dcReddDom = MyBase.Columns("ReddDom")
            Me.dcReddAgr = MyBase.Columns("ReddAgr")
            Me.dcMaggReddDom = MyBase.Columns("MaggReddDom")
            Me.dcMaggReddAgr = MyBase.Columns("MaggReddAgr")
            Me.dcCapitSoc = MyBase.Columns("CapitSoc")
            Me.dcCalcPerd = MyBase.Columns("CalcPerd")
            Me.dcReddPerdOrd = MyBase.Columns("ReddPerdOrd")
            Me.dcReddPerdSempl = MyBase.Columns("ReddPerdSempl")
            Me.dcLavAut = MyBase.Columns("LavAut")
            Me.dcAllev = MyBase.Columns("Allev")
            Me.dcPartImpresa = MyBase.Columns("PartImpresa")
            Me.dcPartAssPro = MyBase.Columns("PartAssPro")
            Me.dcPartSocSempl = MyBase.Columns("PartSocSempl")
            Me.dcTotaleRid = MyBase.Columns("TotaleRid")
            Me.dcCalc_Perd = MyBase.Columns("Calc_Perd")
            Me.dcPerd_RedditiD = MyBase.Columns("Perd_RedditiD")
            Me.dcPerd_RedditiH = MyBase.Columns("Perd_RedditiH")
            Me.dcPerd_RedditiJ = MyBase.Columns("Perd_RedditiJ")
            Me.dcPerd_RedditiF = MyBase.Columns("Perd_RedditiF")
            Me.dcPerd_RedditiG = MyBase.Columns("Perd_RedditiG")
            Me.dcPerd_ZFU_F = MyBase.Columns("Perd_ZFU_F")
            Me.dcPerd_ZFU_G = MyBase.Columns("Perd_ZFU_G")
            Me.dcPerd_ZFU_H = MyBase.Columns("Perd_ZFU_H")
            Me.dcPerd_NoLimitF = MyBase.Columns("Perd_NoLimitF")
            Me.dcPerd_NoLimitG = MyBase.Columns("Perd_NoLimitG")
            Me.dcPerd_NoLimitH = MyBase.Columns("Perd_NoLimitH")
            Me.dcPerdPrecLim = MyBase.Columns("PerdPrecLim")
            Me.dcPerdPrecPiena = MyBase.Columns("PerdPrecPiena")
            Me.dcPerdQuaRVLim = MyBase.Columns("PerdQuaRVLim")
            Me.dcPerdQuaRVPiena = MyBase.Columns("PerdQuaRVPiena")
            Me.dcPerd_RH_Prov = MyBase.Columns("Perd_RH_Prov")
            Me.dcPerd_RH_F = MyBase.Columns("Perd_RH_F")
            Me.dcPerd_RH_G = MyBase.Columns("Perd_RH_G")
            Me.dcPerd_RH_D = MyBase.Columns("Perd_RH_D")
            Me.dcPerd_RH_Res = MyBase.Columns("Perd_RH_Res")
            Me.dcPerd_RF_Prov = MyBase.Columns("Perd_RF_Prov")
            Me.dcPerd_RF_D = MyBase.Columns("Perd_RF_D")
            Me.dcPerd_RF_H = MyBase.Columns("Perd_RF_H")
            Me.dcPerd_RF_Res = MyBase.Columns("Perd_RF_Res")
            Me.dcPerd_RG_Prov = MyBase.Columns("Perd_RG_Prov")
            Me.dcPerd_RG_D = MyBase.Columns("Perd_RG_D")
            Me.dcPerd_RG_H = MyBase.Columns("Perd_RG_H")
            Me.dcPerd_RG_Res = MyBase.Columns("Perd_RG_Res")
            Me.dcPerd_RS134c5_Prov = MyBase.Columns("Perd_RS134c5_Prov")
            Me.dcPerd_RS134c5_H = MyBase.Columns("Perd_RS134c5_H")
            Me.dcPerd_RS134c5_Res = MyBase.Columns("Perd_RS134c5_Res")
            Me.dcPerd_RS134c6_Prov = MyBase.Columns("Perd_RS134c6_Prov")
            Me.dcPerd_RS134c6_H = MyBase.Columns("Perd_RS134c6_H")
            Me.dcPerd_RS134c6_Res = MyBase.Columns("Perd_RS134c6_Res")
            Me.dcPerd_RS134c7_Prov = MyBase.Columns("Perd_RS134c7_Prov")
            Me.dcPerd_RS134c7_F = MyBase.Columns("Perd_RS134c7_F")
            Me.dcPerd_RS134c7_G = MyBase.Columns("Perd_RS134c7_G")
            Me.dcPerd_RS134c7_Res = MyBase.Columns("Perd_RS134c7_Res")
            Me.dcPerd_Lim_Prov = MyBase.Columns("Perd_Lim_Prov")
            Me.dcPerd_Lim_J = MyBase.Columns("Perd_Lim_J")
            Me.dcPerd_Lim_F = MyBase.Columns("Perd_Lim_F")
            Me.dcPerd_Lim_G = MyBase.Columns("Perd_Lim_G")
            Me.dcPerd_Lim_D = MyBase.Columns("Perd_Lim_D")
            Me.dcPerd_Lim_H = MyBase.Columns("Perd_Lim_H")
            Me.dcPerd_Lim_Res = MyBase.Columns("Perd_Lim_Res")
            Me.dcPerd_Piena_Prov = MyBase.Columns("Perd_Piena_Prov")
            Me.dcPerd_Piena_J = MyBase.Columns("Perd_Piena_J")
            Me.dcPerd_Piena_F = MyBase.Columns("Perd_Piena_F")
            Me.dcPerd_Piena_G = MyBase.Columns("Perd_Piena_G")
            Me.dcPerd_Piena_D = MyBase.Columns("Perd_Piena_D")
            Me.dcPerd_Piena_H = MyBase.Columns("Perd_Piena_H")
            Me.dcPerd_Piena_Res = MyBase.Columns("Perd_Piena_Res")
            Me.dcTotPerdite1 = MyBase.Columns("TotPerdite1")
            Me.dcTotPerdite2 = MyBase.Columns("TotPerdite2")
            Me.dcTotPerdite3 = MyBase.Columns("TotPerdite3")
            Me.dcTotPerdite4 = MyBase.Columns("TotPerdite4")
            Me.dcTotPerdite5 = MyBase.Columns("TotPerdite5")
            Me.dcTotPerdite6 = MyBase.Columns("TotPerdite6")
            Me.dcTotPerdite7 = MyBase.Columns("TotPerdite7")
            Me.dcCalcS5PerdLim = MyBase.Columns("CalcS5PerdLim")
            Me.dcS5PerdLim = MyBase.Columns("S5PerdLim")
            Me.dcCalcS6PerdPiena = MyBase.Columns("CalcS6PerdPiena")
            Me.dcS6PerdPiena = MyBase.Columns("S6PerdPiena")
            Me.dcRS_MaggCorrRF = MyBase.Columns("RS_MaggCorrRF")
            Me.dcRS_ImpostaRF = MyBase.Columns("RS_ImpostaRF")
            Me.dcRS_MaggCorrRG = MyBase.Columns("RS_MaggCorrRG")
            Me.dcRS_ImpostaRG = MyBase.Columns("RS_ImpostaRG")
            Me.dcRS_MaggCorrRE = MyBase.Columns("RS_MaggCorrRE")
            Me.dcRS_ImpostaRE = MyBase.Columns("RS_ImpostaRE")
            Me.dcRS_MaggCorrRQ80 = MyBase.Columns("RS_MaggCorrRQ80")
            Me.dcRS_ImpostaRQ80 = MyBase.Columns("RS_ImpostaRQ80")
            Me.dcCalc_Perd_Ires = MyBase.Columns("Calc_Perd_Ires")
            Me.dcPerd_RedditiD_Ires = MyBase.Columns("Perd_RedditiD_Ires")
            Me.dcPerd_RedditiH_Ires = MyBase.Columns("Perd_RedditiH_Ires")
            Me.dcPerd_RedditiJ_Ires = MyBase.Columns("Perd_RedditiJ_Ires")
            Me.dcPerd_RedditiF_Ires = MyBase.Columns("Perd_RedditiF_Ires")
            Me.dcPerd_RedditiG_Ires = MyBase.Columns("Perd_RedditiG_Ires")
            Me.dcPerd_NoLimitF_Ires = MyBase.Columns("Perd_NoLimitF_Ires")
            Me.dcPerd_NoLimitG_Ires = MyBase.Columns("Perd_NoLimitG_Ires")
            Me.dcPerd_NoLimitH_Ires = MyBase.Columns("Perd_NoLimitH_Ires")
            Me.dcPerd_RH_Prov_Ires = MyBase.Columns("Perd_RH_Prov_Ires")
            Me.dcPerd_RH_F_Ires = MyBase.Columns("Perd_RH_F_Ires")
            Me.dcPerd_RH_G_Ires = MyBase.Columns("Perd_RH_G_Ires")
            Me.dcPerd_RH_D_Ires = MyBase.Columns("Perd_RH_D_Ires")
            Me.dcPerd_RH_Res_Ires = MyBase.Columns("Perd_RH_Res_Ires")
            Me.dcPerd_RF_Prov_Ires = MyBase.Columns("Perd_RF_Prov_Ires")
            Me.dcPerd_RF_D_Ires = MyBase.Columns("Perd_RF_D_Ires")
            Me.dcPerd_RF_H_Ires = MyBase.Columns("Perd_RF_H_Ires")
            Me.dcPerd_RF_Res_Ires = MyBase.Columns("Perd_RF_Res_Ires")
            Me.dcPerd_RG_Prov_Ires = MyBase.Columns("Perd_RG_Prov_Ires")
            Me.dcPerd_RG_D_Ires = MyBase.Columns("Perd_RG_D_Ires")
            Me.dcPerd_RG_H_Ires = MyBase.Columns("Perd_RG_H_Ires")
            Me.dcPerd_RG_Res_Ires = MyBase.Columns("Perd_RG_Res_Ires")
            Me.dcPerd_RS134c5_Prov_I = MyBase.Columns("Perd_RS134c5_Prov_I")
            Me.dcPerd_RS134c5_H_I = MyBase.Columns("Perd_RS134c5_H_I")
            Me.dcPerd_RS134c5_Res_I = MyBase.Columns("Perd_RS134c5_Res_I")
            Me.dcPerd_RS134c6_Prov_I = MyBase.Columns("Perd_RS134c6_Prov_I")
            Me.dcPerd_RS134c6_H_I = MyBase.Columns("Perd_RS134c6_H_I")
            Me.dcPerd_RS134c6_Res_I = MyBase.Columns("Perd_RS134c6_Res_I")
            Me.dcPerd_RS134c7_Prov_I = MyBase.Columns("Perd_RS134c7_Prov_I")
            Me.dcPerd_RS134c7_F_I = MyBase.Columns("Perd_RS134c7_F_I")
            Me.dcPerd_RS134c7_G_I = MyBase.Columns("Perd_RS134c7_G_I")
            Me.dcPerd_RS134c7_Res_I = MyBase.Columns("Perd_RS134c7_Res_I")
            Me.dcPerd_Lim_Prov_Ires = MyBase.Columns("Perd_Lim_Prov_Ires")
            Me.dcPerd_Lim_J_Ires = MyBase.Columns("Perd_Lim_J_Ires")
            Me.dcPerd_Lim_F_Ires = MyBase.Columns("Perd_Lim_F_Ires")
            Me.dcPerd_Lim_G_Ires = MyBase.Columns("Perd_Lim_G_Ires")
            Me.dcPerd_Lim_D_Ires = MyBase.Columns("Perd_Lim_D_Ires")
            Me.dcPerd_Lim_H_Ires = MyBase.Columns("Perd_Lim_H_Ires")
            Me.dcPerd_Lim_Res_Ires = MyBase.Columns("Perd_Lim_Res_Ires")
            Me.dcPerd_Piena_Prov_Ires = MyBase.Columns("Perd_Piena_Prov_Ires")
            Me.dcPerd_Piena_J_Ires = MyBase.Columns("Perd_Piena_J_Ires")
            Me.dcPerd_Piena_F_Ires = MyBase.Columns("Perd_Piena_F_Ires")
            Me.dcPerd_Piena_G_Ires = MyBase.Columns("Perd_Piena_G_Ires")
            Me.dcPerd_Piena_D_Ires = MyBase.Columns("Perd_Piena_D_Ires")
            Me.dcPerd_Piena_H_Ires = MyBase.Columns("Perd_Piena_H_Ires")
            Me.dcPerd_Piena_Res_Ires = MyBase.Columns("Perd_Piena_Res_Ires")
            Me.dcTotPerdite1_Ires = MyBase.Columns("TotPerdite1_Ires")
            Me.dcTotPerdite2_Ires = MyBase.Columns("TotPerdite2_Ires")
            Me.dcTotPerdite3_Ires = MyBase.Columns("TotPerdite3_Ires")
            Me.dcTotPerdite4_Ires = MyBase.Columns("TotPerdite4_Ires")
            Me.dcTotPerdite5_Ires = MyBase.Columns("TotPerdite5_Ires")
            Me.dcTotPerdite6_Ires = MyBase.Columns("TotPerdite6_Ires")
            Me.dcTotPerdite7_Ires = MyBase.Columns("TotPerdite7_Ires")
            Me.dcN16Somme = MyBase.Columns("N16Somme")
            Me.dcN16Contr = MyBase.Columns("N16Contr")
            Me.dcN16Inden = MyBase.Columns("N16Inden")
            Me.dcN16Enasarco = MyBase.Columns("N16Enasarco")
            Me.dcN16c1 = MyBase.Columns("N16c1")
            Me.dcN16c2 = MyBase.Columns("N16c2")
            Me.dcN17MutuiAgr = MyBase.Columns("N17MutuiAgr")
            Me.dcN17MutuiAgrNew = MyBase.Columns("N17MutuiAgrNew")
            Me.dcN17MutuiImm = MyBase.Columns("N17MutuiImm")
            Me.dcN17MutuiMan = MyBase.Columns("N17MutuiMan")
            Me.dcN17Spese = MyBase.Columns("N17Spese")
            Me.dcN17ErogStudio = MyBase.Columns("N17ErogStudio")
            Me.dcN17ErogSpett = MyBase.Columns("N17ErogSpett")
            Me.dcN17ErogMusic = MyBase.Columns("N17ErogMusic")
            Me.dcN17ErogSocc = MyBase.Columns("N17ErogSocc")
            Me.dcN17ErogVenezia = MyBase.Columns("N17ErogVenezia")
            Me.dcN17ErogCalamStraord = MyBase.Columns("N17ErogCalamStraord")
            Me.dcN17AltriOneri = MyBase.Columns("N17AltriOneri")
            Me.dcN17Verde = MyBase.Columns("N17Verde")
            Me.dcN17VerdeCond = MyBase.Columns("N17VerdeCond")
            Me.dcN17ErogONLUS = MyBase.Columns("N17ErogONLUS")
            Me.dcN17ErogOV = MyBase.Columns("N17ErogOV")
            Me.dcN17c1 = MyBase.Columns("N17c1")
            Me.dcN17c2 = MyBase.Columns("N17c2")
            Me.dcN17c3 = MyBase.Columns("N17c3")
            Me.dcN17c4 = MyBase.Columns("N17c4")
            Me.dcN17c5 = MyBase.Columns("N17c5")
            Me.dcN17c6 = MyBase.Columns("N17c6")
            Me.dcN17c7 = MyBase.Columns("N17c7")
            Me.dcN17c8 = MyBase.Columns("N17c8")
            Me.dcN17c9 = MyBase.Columns("N17c9")
            Me.dcN17c10 = MyBase.Columns("N17c10")
            Me.dcN17c11 = MyBase.Columns("N17c11")
            Me.dcN17c12 = MyBase.Columns("N17c12")
            Me.dcN17c13 = MyBase.Columns("N17c13")
            Me.dcN17c14 = MyBase.Columns("N17c14")
            Me.dcN17c15 = MyBase.Columns("N17c15")
            Me.dcN17c16 = MyBase.Columns("N17c16")
            Me.dcN17c17 = MyBase.Columns("N17c17")
            Me.dcN17c18 = MyBase.Columns("N17c18")
            Me.dcN17c19 = MyBase.Columns("N17c19")
            Me.dcNumModRN17_11_19A = MyBase.Columns("NumModRN17_11_19A")
            Me.dcN17c20 = MyBase.Columns("N17c20")
            Me.dcN17c21 = MyBase.Columns("N17c21")
            Me.dcN17c22 = MyBase.Columns("N17c22")
            Me.dcN17c23 = MyBase.Columns("N17c23")
            Me.dcN17c24 = MyBase.Columns("N17c24")
            Me.dcNumModRN17_24_24C = MyBase.Columns("NumModRN17_24_24C")
            Me.dcN17c25 = MyBase.Columns("N17c25")
            Me.dcN17c26 = MyBase.Columns("N17c26")
            Me.dcN17c27 = MyBase.Columns("N17c27")
            Me.dcN17c28 = MyBase.Columns("N17c28")
            Me.dcN17c29 = MyBase.Columns("N17c29")
            Me.dcN17c30 = MyBase.Columns("N17c30")
            Me.dcN17c31 = MyBase.Columns("N17c31")
            Me.dcN17c32 = MyBase.Columns("N17c32")
            Me.dcN17c33 = MyBase.Columns("N17c33")
            Me.dcN17c34 = MyBase.Columns("N17c34")
            Me.dcN17c35 = MyBase.Columns("N17c35")
            Me.dcNumModRN17_33_35A = MyBase.Columns("NumModRN17_33_35A")
            Me.dcN17c36 = MyBase.Columns("N17c36")
            Me.dcN17c37 = MyBase.Columns("N17c37")
            Me.dcN17c38 = MyBase.Columns("N17c38")
            Me.dcN17c39 = MyBase.Columns("N17c39")
            Me.dcN17c40 = MyBase.Columns("N17c40")
            Me.dcN17c41 = MyBase.Columns("N17c41")
            Me.dcN17c42 = MyBase.Columns("N17c42")
            Me.dcN17c43 = MyBase.Columns("N17c43")
            Me.dcN19c1 = MyBase.Columns("N19c1")
            Me.dcN19c2 = MyBase.Columns("N19c2")
            Me.dcN19c3 = MyBase.Columns("N19c3")
            Me.dcN19c4 = MyBase.Columns("N19c4")
            Me.dcN19c5 = MyBase.Columns("N19c5")
            Me.dcN19c6 = MyBase.Columns("N19c6")
            Me.dcN20c1 = MyBase.Columns("N20c1")
            Me.dcN20c2 = MyBase.Columns("N20c2")
            Me.dcN20c3 = MyBase.Columns("N20c3")
            Me.dcN20c4 = MyBase.Columns("N20c4")
            Me.dcN20c5 = MyBase.Columns("N20c5")
            Me.dcN20c6 = MyBase.Columns("N20c6")
            Me.dcN21 = MyBase.Columns("N21")
            Me.dcN21c2 = MyBase.Columns("N21c2")
            Me.dcN23 = MyBase.Columns("N23")
            Me.dcN24 = MyBase.Columns("N24")
            Me.dcN25 = MyBase.Columns("N25")
            Me.dcN26c1 = MyBase.Columns("N26c1")
            Me.dcN26c2 = MyBase.Columns("N26c2")
            Me.dcN26c3 = MyBase.Columns("N26c3")
            Me.dcN26c4_DaSP = MyBase.Columns("N26c4_DaSP")
            Me.dcN26c4_Altri = MyBase.Columns("N26c4_Altri")
            Me.dcN26c4 = MyBase.Columns("N26c4")
            Me.dcN26c5 = MyBase.Columns("N26c5")
            Me.dcN26DiCui60 = MyBase.Columns("N26DiCui60")
            Me.dcN26DiCui30 = MyBase.Columns("N26DiCui30")
            Me.dcN26c6 = MyBase.Columns("N26c6")
            Me.dcN26c7 = MyBase.Columns("N26c7")
            Me.dcNumRighiS41 = MyBase.Columns("NumRighiS41")
            Me.dcS41TotRit = MyBase.Columns("S41TotRit")
            Me.dcDedAceCredDaRest = MyBase.Columns("DedAceCredDaRest")
            Me.dcDedAceSpettante = MyBase.Columns("DedAceSpettante")
            Me.dcDedAceResDichOld = MyBase.Columns("DedAceResDichOld")
            Me.dcDedAceResPrecDich_F = MyBase.Columns("DedAceResPrecDich_F")
            Me.dcDedAceResPrecDich = MyBase.Columns("DedAceResPrecDich")
            Me.dcDedAceRicevuto = MyBase.Columns("DedAceRicevuto")
            Me.dcDedAceCompensato = MyBase.Columns("DedAceCompensato")
            Me.dcDedAceAttribuito = MyBase.Columns("DedAceAttribuito")
            Me.dcDedAceCeduto = MyBase.Columns("DedAceCeduto")
            Me.dcDedAceRimborso = MyBase.Columns("DedAceRimborso")
            Me.dcDedAceTraspCons = MyBase.Columns("DedAceTraspCons")
            Me.dcDedAceResiduo = MyBase.Columns("DedAceResiduo")
            Me.dcDedAceRiversato = MyBase.Columns("DedAceRiversato")
            Me.dcS45Incr = MyBase.Columns("S45Incr")
            Me.dcS45Decr = MyBase.Columns("S45Decr")
            Me.dcS45Rid = MyBase.Columns("S45Rid")
            Me.dcS45Diff = MyBase.Columns("S45Diff")
            Me.dcS45PatrNettoCalc = MyBase.Columns("S45PatrNettoCalc")
            Me.dcS45PatrNetto = MyBase.Columns("S45PatrNetto")
            Me.dcS45Flag = MyBase.Columns("S45Flag")
            Me.dcS45GG = MyBase.Columns("S45GG")
            Me.dcS45MinImp = MyBase.Columns("S45MinImp")
            Me.dcS45Rend = MyBase.Columns("S45Rend")
            Me.dcS45DaRV = MyBase.Columns("S45DaRV")
            Me.dcS45TotRendAttr = MyBase.Columns("S45TotRendAttr")
            Me.dcS45RendTot = MyBase.Columns("S45RendTot")
            Me.dcS45EccCreIrap = MyBase.Columns("S45EccCreIrap")
            Me.dcS45EccAttr = MyBase.Columns("S45EccAttr")
            Me.dcS45RecACEInn = MyBase.Columns("S45RecACEInn")
            Me.dcS45ParIva = MyBase.Columns("S45ParIva")
            Me.dcS46c1 = MyBase.Columns("S46c1")
            Me.dcS46c2 = MyBase.Columns("S46c2")
            Me.dcS46c3 = MyBase.Columns("S46c3")
            Me.dcS46c4 = MyBase.Columns("S46c4")
            Me.dcS46c5 = MyBase.Columns("S46c5")
            Me.dcS46c6 = MyBase.Columns("S46c6")
            Me.dcS46c7 = MyBase.Columns("S46c7")
            Me.dcS46c8 = MyBase.Columns("S46c8")
            Me.dcS46c9 = MyBase.Columns("S46c9")
            Me.dcS46c10 = MyBase.Columns("S46c10")
            Me.dcS46c11 = MyBase.Columns("S46c11")
            Me.dcRJ_DedACE = MyBase.Columns("RJ_DedACE")
            Me.dcRF_DedACE = MyBase.Columns("RF_DedACE")
            Me.dcRG_DedACE = MyBase.Columns("RG_DedACE")
            Me.dcRH_DedACE = MyBase.Columns("RH_DedACE")
            Me.dcRD_DedACE = MyBase.Columns("RD_DedACE")
            Me.dcRJ_ACE = MyBase.Columns("RJ_ACE")
            Me.dcRF_ACE = MyBase.Columns("RF_ACE")
            Me.dcRG_ACE = MyBase.Columns("RG_ACE")
            Me.dcRH_ACE = MyBase.Columns("RH_ACE")
            Me.dcRD_ACE = MyBase.Columns("RD_ACE")
            Me.dcTotUtil = MyBase.Columns("TotUtil")
            Me.dcResiduo_ACE = MyBase.Columns("Residuo_ACE")
            Me.dcNumModStartup = MyBase.Columns("NumModStartup")
            Me.dcS124DetrTotStartUp = MyBase.Columns("S124DetrTotStartUp")
            Me.dcS124DetrTotPM = MyBase.Columns("S124DetrTotPM")
            Me.dcS124TotInv = MyBase.Columns("S124TotInv")
            Me.dcS124 = MyBase.Columns("S124")
            Me.dcRF_Z = MyBase.Columns("RF_Z")
            Me.dcRG_Z = MyBase.Columns("RG_Z")
            Me.dcDiCuiIll_Z = MyBase.Columns("DiCuiIll_Z")
            Me.dcRH11_Z = MyBase.Columns("RH11_Z")
            Me.dcNumModZoneFranche = MyBase.Columns("NumModZoneFranche")
            Me.dcReddEsRF_Z = MyBase.Columns("ReddEsRF_Z")
            Me.dcReddEsRG_Z = MyBase.Columns("ReddEsRG_Z")
            Me.dcReddEsRH_Z = MyBase.Columns("ReddEsRH_Z")
            Me.dcReddEsRE_Z = MyBase.Columns("ReddEsRE_Z")
            Me.dcPerdRF_Z = MyBase.Columns("PerdRF_Z")
            Me.dcPerdRG_Z = MyBase.Columns("PerdRG_Z")
            Me.dcPerdRH_Z = MyBase.Columns("PerdRH_Z")
            Me.dcPerdRE = MyBase.Columns("PerdRE")
            Me.dcPerdRHDiCuiIll_Z = MyBase.Columns("PerdRHDiCuiIll_Z")
            Me.dcS134TraspStrada = MyBase.Columns("S134TraspStrada")
            Me.dcS134LimDed = MyBase.Columns("S134LimDed")
            Me.dcS134TotDip = MyBase.Columns("S134TotDip")
            Me.dcS134GG = MyBase.Columns("S134GG")
            Me.dcS134LimMaxDed = MyBase.Columns("S134LimMaxDed")
            Me.dcS134TotRedEsFruito = MyBase.Columns("S134TotRedEsFruito")
            Me.dcS134LimMaxDedRes = MyBase.Columns("S134LimMaxDedRes")
            Me.dcS411 = MyBase.Columns("S411")
            Me.dcCalc_Estero = MyBase.Columns("Calc_Estero")
            Me.dcR1_Anno = MyBase.Columns("R1_Anno")
            Me.dcR1_CodEst = MyBase.Columns("R1_CodEst")
            Me.dcR1_RedEst = MyBase.Columns("R1_RedEst")
            Me.dcR1_ImpEst = MyBase.Columns("R1_ImpEst")
            Me.dcR1_FigEst = MyBase.Columns("R1_FigEst")
            Me.dcR1_ImpFig = MyBase.Columns("R1_ImpFig")
            Me.dcR1_QuaRifEst = MyBase.Columns("R1_QuaRifEst")
            Me.dcR2_Anno = MyBase.Columns("R2_Anno")
            Me.dcR2_CodEst = MyBase.Columns("R2_CodEst")
            Me.dcR2_RedEst = MyBase.Columns("R2_RedEst")
            Me.dcR2_ImpEst = MyBase.Columns("R2_ImpEst")
            Me.dcR2_FigEst = MyBase.Columns("R2_FigEst")
            Me.dcR2_ImpFig = MyBase.Columns("R2_ImpFig")
            Me.dcR2_QuaRifEst = MyBase.Columns("R2_QuaRifEst")
            Me.dcR3_Anno = MyBase.Columns("R3_Anno")
            Me.dcR3_CodEst = MyBase.Columns("R3_CodEst")
            Me.dcR3_RedEst = MyBase.Columns("R3_RedEst")
            Me.dcR3_ImpEst = MyBase.Columns("R3_ImpEst")
            Me.dcR3_FigEst = MyBase.Columns("R3_FigEst")
            Me.dcR3_ImpFig = MyBase.Columns("R3_ImpFig")
            Me.dcR3_QuaRifEst = MyBase.Columns("R3_QuaRifEst")
            Me.dcR4_Anno = MyBase.Columns("R4_Anno")
            Me.dcR4_CodEst = MyBase.Columns("R4_CodEst")
            Me.dcR4_RedEst = MyBase.Columns("R4_RedEst")
            Me.dcR4_ImpEst = MyBase.Columns("R4_ImpEst")
            Me.dcR4_FigEst = MyBase.Columns("R4_FigEst")
            Me.dcR4_ImpFig = MyBase.Columns("R4_ImpFig")
            Me.dcR4_QuaRifEst = MyBase.Columns("R4_QuaRifEst")
            Me.dcTotRedEst = MyBase.Columns("TotRedEst")
            Me.dcTotImpEst = MyBase.Columns("TotImpEst")
            Me.dcTotFigEst = MyBase.Columns("TotFigEst")
            Me.dcTotImpFig = MyBase.Columns("TotImpFig")
            Me.dcRipRM = MyBase.Columns("RipRM")
            Me.dcR1_CodFisCont = MyBase.Columns("R1_CodFisCont")
            Me.dcR1_Denom1 = MyBase.Columns("R1_Denom1")
            Me.dcR1_SoggNoRes = MyBase.Columns("R1_SoggNoRes")
            Me.dcR1_Reddito = MyBase.Columns("R1_Reddito")
            Me.dcR1_ImpEstCorr = MyBase.Columns("R1_ImpEstCorr")
            Me.dcR1_ImpEstPrec = MyBase.Columns("R1_ImpEstPrec")
            Me.dcR1_UtiDistr = MyBase.Columns("R1_UtiDistr")
            Me.dcR1_Imposta = MyBase.Columns("R1_Imposta")
            Me.dcR1_QuaRif = MyBase.Columns("R1_QuaRif")
            Me.dcR2_CodFisCont = MyBase.Columns("R2_CodFisCont")
            Me.dcR2_Denom1 = MyBase.Columns("R2_Denom1")
            Me.dcR2_SoggNoRes = MyBase.Columns("R2_SoggNoRes")
            Me.dcR2_Reddito = MyBase.Columns("R2_Reddito")
            Me.dcR2_ImpEstCorr = MyBase.Columns("R2_ImpEstCorr")
            Me.dcR2_ImpEstPrec = MyBase.Columns("R2_ImpEstPrec")
            Me.dcR2_UtiDistr = MyBase.Columns("R2_UtiDistr")
            Me.dcR2_Imposta = MyBase.Columns("R2_Imposta")
            Me.dcR2_QuaRif = MyBase.Columns("R2_QuaRif")
            Me.dcR3_CodFisCont = MyBase.Columns("R3_CodFisCont")
            Me.dcR3_Denom1 = MyBase.Columns("R3_Denom1")
            Me.dcR3_SoggNoRes = MyBase.Columns("R3_SoggNoRes")
            Me.dcR3_Reddito = MyBase.Columns("R3_Reddito")
            Me.dcR3_ImpEstCorr = MyBase.Columns("R3_ImpEstCorr")
            Me.dcR3_ImpEstPrec = MyBase.Columns("R3_ImpEstPrec")
            Me.dcR3_UtiDistr = MyBase.Columns("R3_UtiDistr")
            Me.dcR3_Imposta = MyBase.Columns("R3_Imposta")
            Me.dcR3_QuaRif = MyBase.Columns("R3_QuaRif")
            Me.dcR4_CodFisCont = MyBase.Columns("R4_CodFisCont")
            Me.dcR4_Denom1 = MyBase.Columns("R4_Denom1")
            Me.dcR4_SoggNoRes = MyBase.Columns("R4_SoggNoRes")
            Me.dcR4_Reddito = MyBase.Columns("R4_Reddito")
            Me.dcR4_ImpEstCorr = MyBase.Columns("R4_ImpEstCorr")
            Me.dcR4_ImpEstPrec = MyBase.Columns("R4_ImpEstPrec")
            Me.dcR4_UtiDistr = MyBase.Columns("R4_UtiDistr")
            Me.dcR4_Imposta = MyBase.Columns("R4_Imposta")
            Me.dcR4_QuaRif = MyBase.Columns("R4_QuaRif")
            Me.dcReddMinRidRF = MyBase.Columns("ReddMinRidRF")
            Me.dcReddMinRidRG = MyBase.Columns("ReddMinRidRG")
            Me.dcReddMinRidRH = MyBase.Columns("ReddMinRidRH")
            Me.dcReddMinRidTOT = MyBase.Columns("ReddMinRidTOT")
            Me.dcN14DaRGPerd_Ires = MyBase.Columns("N14DaRGPerd_Ires")
            Me.dcN14DaRFPerd_Ires = MyBase.Columns("N14DaRFPerd_Ires")
            Me.dcN14DaRFPerdIll_Ires = MyBase.Columns("N14DaRFPerdIll_Ires")
            Me.dcN14DaRD15Perd_Ires = MyBase.Columns("N14DaRD15Perd_Ires")
            Me.dcN14DaRF64Perd_Ires = MyBase.Columns("N14DaRF64Perd_Ires")
            Me.dcN14DaRG32Perd_Ires = MyBase.Columns("N14DaRG32Perd_Ires")
            Me.dcN14DaRH10Perd_Ires = MyBase.Columns("N14DaRH10Perd_Ires")
            Me.dcN14DiPeriodo_Ires = MyBase.Columns("N14DiPeriodo_Ires")
            Me.dcN14Piena_Ires = MyBase.Columns("N14Piena_Ires")
            Me.dcN14LavAut_Ires = MyBase.Columns("N14LavAut_Ires")
            Me.dcS45ReddImpr_Ires = MyBase.Columns("S45ReddImpr_Ires")
            Me.dcS45RendUt_Ires = MyBase.Columns("S45RendUt_Ires")
            Me.dcS45EccCreIrap_Ires = MyBase.Columns("S45EccCreIrap_Ires")
            Me.dcS45EccAttr_Ires = MyBase.Columns("S45EccAttr_Ires")
            Me.dcRJ_DedACE_Ires = MyBase.Columns("RJ_DedACE_Ires")
            Me.dcRF_DedACE_Ires = MyBase.Columns("RF_DedACE_Ires")
            Me.dcRG_DedACE_Ires = MyBase.Columns("RG_DedACE_Ires")
            Me.dcRH_DedACE_Ires = MyBase.Columns("RH_DedACE_Ires")
            Me.dcRD_DedACE_Ires = MyBase.Columns("RD_DedACE_Ires")
            Me.dcRJ_ACE_Ires = MyBase.Columns("RJ_ACE_Ires")
            Me.dcRF_ACE_Ires = MyBase.Columns("RF_ACE_Ires")
            Me.dcRG_ACE_Ires = MyBase.Columns("RG_ACE_Ires")
            Me.dcRH_ACE_Ires = MyBase.Columns("RH_ACE_Ires")
            Me.dcRD_ACE_Ires = MyBase.Columns("RD_ACE_Ires")
            Me.dcTotUtil_Ires = MyBase.Columns("TotUtil_Ires")
            Me.dcResiduo_ACE_Ires = MyBase.Columns("Residuo_ACE_Ires")
            Me.dcS11_Provenienza = MyBase.Columns("S11_Provenienza")
            Me.dcN1NoAde_Ires = MyBase.Columns("N1NoAde_Ires")
            Me.dcN2NoAde_Ires = MyBase.Columns("N2NoAde_Ires")
            Me.dcN8DaRH = MyBase.Columns("N8DaRH")
            Me.dcS41TotRitRG = MyBase.Columns("S41TotRitRG")
            Me.dcS41TotRitRD = MyBase.Columns("S41TotRitRD")
            Me.dcN1DaRF = MyBase.Columns("N1DaRF")
            Me.dcN2DaRG = MyBase.Columns("N2DaRG")
            Me.dcN5DaRD = MyBase.Columns("N5DaRD")
            Me.dcN21_Ires = MyBase.Columns("N21_Ires")
            Me.dcRF_Z_Ires = MyBase.Columns("RF_Z_Ires")
            Me.dcRG_Z_Ires = MyBase.Columns("RG_Z_Ires")
            Me.dcRH11_Z_Ires = MyBase.Columns("RH11_Z_Ires")
            Me.dcN8DaRH_Ires = MyBase.Columns("N8DaRH_Ires")
            Me.dcCalcN13 = MyBase.Columns("CalcN13")
            Me.dcCalcN14DiPeriodo = MyBase.Columns("CalcN14DiPeriodo")
            Me.dcCalcN14Piena = MyBase.Columns("CalcN14Piena")
            Me.dcCalcN14LavAut = MyBase.Columns("CalcN14LavAut")
            Me.dcN19c1_2 = MyBase.Columns("N19c1_2")
            Me.dcN19c2_2 = MyBase.Columns("N19c2_2")
            Me.dcN19c3_2 = MyBase.Columns("N19c3_2")
            Me.dcN19c4_2 = MyBase.Columns("N19c4_2")
            Me.dcN19c5_2 = MyBase.Columns("N19c5_2")
            Me.dcN19c6_2 = MyBase.Columns("N19c6_2")
            Me.dcN20c1_2 = MyBase.Columns("N20c1_2")
            Me.dcN20c2_2 = MyBase.Columns("N20c2_2")
            Me.dcN20c3_2 = MyBase.Columns("N20c3_2")
            Me.dcN20c4_2 = MyBase.Columns("N20c4_2")
            Me.dcN20c5_2 = MyBase.Columns("N20c5_2")
            Me.dcN20c6_2 = MyBase.Columns("N20c6_2")
            Me.dcN16SommeTra = MyBase.Columns("N16SommeTra")
            Me.dcN16ContrTra = MyBase.Columns("N16ContrTra")
            Me.dcN16IndenTra = MyBase.Columns("N16IndenTra")
            Me.dcN16EnasarcoTra = MyBase.Columns("N16EnasarcoTra")
            Me.dcN16c1Tra = MyBase.Columns("N16c1Tra")
            Me.dcN17MutuiAgrTra = MyBase.Columns("N17MutuiAgrTra")
            Me.dcN17MutuiAgrNewTra = MyBase.Columns("N17MutuiAgrNewTra")
            Me.dcN17MutuiImmTra = MyBase.Columns("N17MutuiImmTra")
            Me.dcN17MutuiManTra = MyBase.Columns("N17MutuiManTra")
            Me.dcN17SpeseTra = MyBase.Columns("N17SpeseTra")
            Me.dcN17ErogStudioTra = MyBase.Columns("N17ErogStudioTra")
            Me.dcN17ErogSpettTra = MyBase.Columns("N17ErogSpettTra")
            Me.dcN17ErogMusicTra = MyBase.Columns("N17ErogMusicTra")
            Me.dcN17ErogSoccTra = MyBase.Columns("N17ErogSoccTra")
            Me.dcN17ErogVeneziaTra = MyBase.Columns("N17ErogVeneziaTra")
            Me.dcN17ErogCalamStraTra = MyBase.Columns("N17ErogCalamStraTra")
            Me.dcN17AltriOneriTra = MyBase.Columns("N17AltriOneriTra")
            Me.dcN17c10Tra = MyBase.Columns("N17c10Tra")
            Me.dcN17c20Tra = MyBase.Columns("N17c20Tra")
            Me.dcN17c21Tra = MyBase.Columns("N17c21Tra")
            Me.dcN17c22Tra = MyBase.Columns("N17c22Tra")
            Me.dcN17c23Tra = MyBase.Columns("N17c23Tra")
            Me.dcN17c26Tra = MyBase.Columns("N17c26Tra")
            Me.dcN17ErogONLUSTra = MyBase.Columns("N17ErogONLUSTra")
            Me.dcN17ErogOVTra = MyBase.Columns("N17ErogOVTra")
            Me.dcN18c7Tra = MyBase.Columns("N18c7Tra")
            Me.dcN23Tra = MyBase.Columns("N23Tra")
            Me.dcN24Tra = MyBase.Columns("N24Tra")
            Me.dcN25Tra = MyBase.Columns("N25Tra")
            Me.dcProvNolImbarTra = MyBase.Columns("ProvNolImbarTra")
            Me.dcN16SommeMan = MyBase.Columns("N16SommeMan")
            Me.dcN16ContrMan = MyBase.Columns("N16ContrMan")
            Me.dcN16IndenMan = MyBase.Columns("N16IndenMan")
            Me.dcN16EnasarcoMan = MyBase.Columns("N16EnasarcoMan")
            Me.dcN16c1Man = MyBase.Columns("N16c1Man")
            Me.dcN17MutuiAgrMan = MyBase.Columns("N17MutuiAgrMan")
            Me.dcN17MutuiAgrNewMan = MyBase.Columns("N17MutuiAgrNewMan")
            Me.dcN17MutuiImmMan = MyBase.Columns("N17MutuiImmMan")
            Me.dcN17MutuiManMan = MyBase.Columns("N17MutuiManMan")
            Me.dcN17SpeseMan = MyBase.Columns("N17SpeseMan")
            Me.dcN17ErogStudioMan = MyBase.Columns("N17ErogStudioMan")
            Me.dcN17ErogSpettMan = MyBase.Columns("N17ErogSpettMan")
            Me.dcN17ErogMusicMan = MyBase.Columns("N17ErogMusicMan")
            Me.dcN17ErogSoccMan = MyBase.Columns("N17ErogSoccMan")
            Me.dcN17ErogVeneziaMan = MyBase.Columns("N17ErogVeneziaMan")
            Me.dcN17ErogCalamStraMan = MyBase.Columns("N17ErogCalamStraMan")
            Me.dcN17AltriOneriMan = MyBase.Columns("N17AltriOneriMan")
            Me.dcN17c10Man = MyBase.Columns("N17c10Man")
            Me.dcN17c20Man = MyBase.Columns("N17c20Man")
            Me.dcN17c21Man = MyBase.Columns("N17c21Man")
            Me.dcN17c22Man = MyBase.Columns("N17c22Man")
            Me.dcN17c23Man = MyBase.Columns("N17c23Man")
            Me.dcN17c26Man = MyBase.Columns("N17c26Man")
            Me.dcN17ErogONLUSMan = MyBase.Columns("N17ErogONLUSMan")
            Me.dcN17ErogOVMan = MyBase.Columns("N17ErogOVMan")
            Me.dcN18c7Man = MyBase.Columns("N18c7Man")
            Me.dcN23Man = MyBase.Columns("N23Man")
            Me.dcN24Man = MyBase.Columns("N24Man")
            Me.dcN25Man = MyBase.Columns("N25Man")
            Me.dcProvNolImbarMan = MyBase.Columns("ProvNolImbarMan")
            Me.dcN22c1TR = MyBase.Columns("N22c1TR")
            Me.dcN22c2TR = MyBase.Columns("N22c2TR")
            Me.dcProvNolImbarRF = MyBase.Columns("ProvNolImbarRF")
            Me.dcPerd_N14_IlliImp = MyBase.Columns("Perd_N14_IlliImp")
            Me.dcPerdN14IlliImp_Ires = MyBase.Columns("PerdN14IlliImp_Ires")
            Me.dcCalcN14DiPeriodo_Acc = MyBase.Columns("CalcN14DiPeriodo_Acc")
            Me.dcCalcN14Piena_Acc = MyBase.Columns("CalcN14Piena_Acc")
            Me.dcCalcN14LavAut_Acc = MyBase.Columns("CalcN14LavAut_Acc")
            Me.dcCalcPerdRHDiCuiIll_Z = MyBase.Columns("CalcPerdRHDiCuiIll_Z")
            Me.dcCalcPerdRH_Z = MyBase.Columns("CalcPerdRH_Z")
            Me.dcForzaQuadroSocNoOp = MyBase.Columns("ForzaQuadroSocNoOp")
            Me.dcS11_Impegno = MyBase.Columns("S11_Impegno")
            Me.dcS11_SoggNoObblComp = MyBase.Columns("S11_SoggNoObblComp")
            Me.dcS11_Esclusione = MyBase.Columns("S11_Esclusione")
            Me.dcS11_CausaDisap = MyBase.Columns("S11_CausaDisap")
            Me.dcS11_SocNonOp = MyBase.Columns("S11_SocNonOp")
            Me.dcS11_Irap = MyBase.Columns("S11_Irap")
            Me.dcS11_IVA = MyBase.Columns("S11_IVA")
            Me.dcS11_CasiPar = MyBase.Columns("S11_CasiPar")
            Me.dcAnnoPrec3_GG = MyBase.Columns("AnnoPrec3_GG")
            Me.dcAnnoPrec3_Beni = MyBase.Columns("AnnoPrec3_Beni")
            Me.dcAnnoPrec3_ImmA10 = MyBase.Columns("AnnoPrec3_ImmA10")
            Me.dcAnnoPrec3_ImmAb = MyBase.Columns("AnnoPrec3_ImmAb")
            Me.dcAnnoPrec3_Imm = MyBase.Columns("AnnoPrec3_Imm")
            Me.dcAnnoPrec3_Altre = MyBase.Columns("AnnoPrec3_Altre")
            Me.dcAnnoPrec3_Ricavi = MyBase.Columns("AnnoPrec3_Ricavi")
            Me.dcAnnoPrec3_IncRim = MyBase.Columns("AnnoPrec3_IncRim")
            Me.dcAnnoPrec3_Prov = MyBase.Columns("AnnoPrec3_Prov")
            Me.dcAnnoPrec3_Comuni = MyBase.Columns("AnnoPrec3_Comuni")
            Me.dcAnnoPrec2_GG = MyBase.Columns("AnnoPrec2_GG")
            Me.dcAnnoPrec2_Beni = MyBase.Columns("AnnoPrec2_Beni")
            Me.dcAnnoPrec2_ImmA10 = MyBase.Columns("AnnoPrec2_ImmA10")
            Me.dcAnnoPrec2_ImmAb = MyBase.Columns("AnnoPrec2_ImmAb")
            Me.dcAnnoPrec2_Imm = MyBase.Columns("AnnoPrec2_Imm")
            Me.dcAnnoPrec2_Altre = MyBase.Columns("AnnoPrec2_Altre")
            Me.dcAnnoPrec2_Ricavi = MyBase.Columns("AnnoPrec2_Ricavi")
            Me.dcAnnoPrec2_IncRim = MyBase.Columns("AnnoPrec2_IncRim")
            Me.dcAnnoPrec2_Prov = MyBase.Columns("AnnoPrec2_Prov")
            Me.dcAnnoPrec2_Comuni = MyBase.Columns("AnnoPrec2_Comuni")
            Me.dcAnnoPrec_GG = MyBase.Columns("AnnoPrec_GG")
            Me.dcAnnoPrec_Beni = MyBase.Columns("AnnoPrec_Beni")
            Me.dcAnnoPrec_ImmA10 = MyBase.Columns("AnnoPrec_ImmA10")
            Me.dcAnnoPrec_ImmAb = MyBase.Columns("AnnoPrec_ImmAb")
            Me.dcAnnoPrec_Imm = MyBase.Columns("AnnoPrec_Imm")
            Me.dcAnnoPrec_Altre = MyBase.Columns("AnnoPrec_Altre")
            Me.dcAnnoPrec_Ricavi = MyBase.Columns("AnnoPrec_Ricavi")
            Me.dcAnnoPrec_IncRim = MyBase.Columns("AnnoPrec_IncRim")
            Me.dcAnnoPrec_Prov = MyBase.Columns("AnnoPrec_Prov")
            Me.dcAnnoPrec_Comuni = MyBase.Columns("AnnoPrec_Comuni")
            Me.dcMed_Beni = MyBase.Columns("Med_Beni")
            Me.dcMed_ImmA10 = MyBase.Columns("Med_ImmA10")
            Me.dcMed_ImmAb = MyBase.Columns("Med_ImmAb")
            Me.dcMed_Imm = MyBase.Columns("Med_Imm")
            Me.dcMed_Altre = MyBase.Columns("Med_Altre")
            Me.dcMed_Ricavi = MyBase.Columns("Med_Ricavi")
            Me.dcMed_IncRim = MyBase.Columns("Med_IncRim")
            Me.dcMed_Prov = MyBase.Columns("Med_Prov")
            Me.dcMed_Comuni = MyBase.Columns("Med_Comuni")
            Me.dcS12_c1 = MyBase.Columns("S12_c1")
            Me.dcS12_c4 = MyBase.Columns("S12_c4")
            Me.dcS13_c1 = MyBase.Columns("S13_c1")
            Me.dcS13_c4 = MyBase.Columns("S13_c4")
            Me.dcS14_c1 = MyBase.Columns("S14_c1")
            Me.dcS14_c4 = MyBase.Columns("S14_c4")
            Me.dcS15_c1 = MyBase.Columns("S15_c1")
            Me.dcS15_c4 = MyBase.Columns("S15_c4")
            Me.dcS16_c1 = MyBase.Columns("S16_c1")
            Me.dcS16_c4 = MyBase.Columns("S16_c4")
            Me.dcS17_c1 = MyBase.Columns("S17_c1")
            Me.dcS17_c4 = MyBase.Columns("S17_c4")
            Me.dcS18_c2 = MyBase.Columns("S18_c2")
            Me.dcS18_c3 = MyBase.Columns("S18_c3")
            Me.dcS18_c5 = MyBase.Columns("S18_c5")
            Me.dcCalS19_DaQuadri = MyBase.Columns("CalS19_DaQuadri")
            Me.dcS19_DaQuadri = MyBase.Columns("S19_DaQuadri")
            Me.dcS19_Man = MyBase.Columns("S19_Man")
            Me.dcS19_c1 = MyBase.Columns("S19_c1")
            Me.dcS19_c2 = MyBase.Columns("S19_c2")
            Me.dcS19_c3 = MyBase.Columns("S19_c3")
            Me.dcS19_c4 = MyBase.Columns("S19_c4")
            Me.dcS20 = MyBase.Columns("S20")
            Me.dcSoggOp = MyBase.Columns("SoggOp")
            Me.dcN1NoAde = MyBase.Columns("N1NoAde")
            Me.dcN2NoAde = MyBase.Columns("N2NoAde")
            Me.dcS18_c5_Ires = MyBase.Columns("S18_c5_Ires")
            Me.dcS19_c1_Ires = MyBase.Columns("S19_c1_Ires")
            Me.dcS19_c2_Ires = MyBase.Columns("S19_c2_Ires")
            Me.dcS19_c3_Ires = MyBase.Columns("S19_c3_Ires")
            Me.dcS19_c4_Ires = MyBase.Columns("S19_c4_Ires")
            Me.dcS20_Ires = MyBase.Columns("S20_Ires")
            Me.dcImpSosDedExRF = MyBase.Columns("ImpSosDedExRF")
            Me.dcImpSosDedExTra = MyBase.Columns("ImpSosDedExTra")
            Me.dcImpSosDedExMan = MyBase.Columns("ImpSosDedExMan")
            Me.dcN3DaRE = MyBase.Columns("N3DaRE")
            Me.dcN3DaRE_Ires = MyBase.Columns("N3DaRE_Ires")
            Me.dcN17ErogCalam = MyBase.Columns("N17ErogCalam")
            Me.dcN17ErogCalamTra = MyBase.Columns("N17ErogCalamTra")
            Me.dcN17ErogCalamMan = MyBase.Columns("N17ErogCalamMan")
            Me.dcNumRighiS45 = MyBase.Columns("NumRighiS45")
            Me.dcCI_RedE = MyBase.Columns("CI_RedE")
            Me.dcCI_RedF = MyBase.Columns("CI_RedF")
            Me.dcCI_RedG = MyBase.Columns("CI_RedG")
            Me.dcCI_RedD = MyBase.Columns("CI_RedD")
            Me.dcReddImmEsIVIE = MyBase.Columns("ReddImmEsIVIE")
            Me.dcS124DetrTotStartUpc3 = MyBase.Columns("S124DetrTotStartUpc3")
            Me.dcS124DetrTotPMc4 = MyBase.Columns("S124DetrTotPMc4")
            Me.dcImpDaPDS = MyBase.Columns("ImpDaPDS")
            Me.dcNumRighiS45c15 = MyBase.Columns("NumRighiS45c15")
            Me.dcS45RecACEInn_Tot = MyBase.Columns("S45RecACEInn_Tot")
            Me.dcN26DiCui30Tra = MyBase.Columns("N26DiCui30Tra")
            Me.dcN26DiCui60Tra = MyBase.Columns("N26DiCui60Tra")
            Me.dcReddImmEsSeq = MyBase.Columns("ReddImmEsSeq")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    ''''' TABELLE ''''' 
#Region " Definizione dataTable _750_027DataTable "
    Partial Public Class _750_027DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable

#Region " Method private - classe "

    Private Sub InitClass()
    Me.dcFLAG = New DataColumn("FLAG", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcFLAG.MaxLength = 1
    Me.Columns.Add(dcFLAG)
    Me.dcDatVar = New DataColumn("DatVar", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcDatVar.MaxLength = 6
    Me.Columns.Add(dcDatVar)
    Me.dcOraVar = New DataColumn("OraVar", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcOraVar.MaxLength = 4
    Me.Columns.Add(dcOraVar)
    Me.dcFlagEdit = New DataColumn("FlagEdit", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcFlagEdit.MaxLength = 1
    Me.Columns.Add(dcFlagEdit)
    Me.dcChiavePadre = New DataColumn("ChiavePadre", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcChiavePadre.MaxLength = 4
    Me.dcChiavePadre.ExtendedProperties.Add("PK", True)
    Me.Columns.Add(dcChiavePadre)
    Me.dcChiaveCustom = New DataColumn("ChiaveCustom", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcChiaveCustom.MaxLength = 3
    Me.dcChiaveCustom.ExtendedProperties.Add("PK", True)
    Me.Columns.Add(dcChiaveCustom)
    Me.dcCalc_N = New DataColumn("Calc_N", GetType(System.Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalc_N)
    Me.dcForzaQuadro = New DataColumn("ForzaQuadro", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcForzaQuadro.MaxLength = 1
    Me.Columns.Add(dcForzaQuadro)
    Me.dcN1DaRJ = New DataColumn("N1DaRJ", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN1DaRJ)
    Me.dcN1DaRJ_Ires = New DataColumn("N1DaRJ_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN1DaRJ_Ires)
    Me.dcN1Perd = New DataColumn("N1Perd", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcN1Perd.MaxLength = 1
    Me.Columns.Add(dcN1Perd)
    Me.dcN1ReddPerd = New DataColumn("N1ReddPerd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN1ReddPerd)
    Me.dcN1RitAcc = New DataColumn("N1RitAcc", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN1RitAcc)
    Me.dcN1ImpEst = New DataColumn("N1ImpEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN1ImpEst)
    Me.dcN1Altri = New DataColumn("N1Altri", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN1Altri)
    Me.dcN2ReddPerd = New DataColumn("N2ReddPerd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN2ReddPerd)
    Me.dcN2RitAcc = New DataColumn("N2RitAcc", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN2RitAcc)
    Me.dcN2ImpEst = New DataColumn("N2ImpEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN2ImpEst)
    Me.dcN2Altri = New DataColumn("N2Altri", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN2Altri)
    Me.dcN2Perd = New DataColumn("N2Perd", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcN2Perd.MaxLength = 1
    Me.Columns.Add(dcN2Perd)
    Me.dcN3ReddPerd = New DataColumn("N3ReddPerd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN3ReddPerd)
    Me.dcN3RitAcc = New DataColumn("N3RitAcc", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN3RitAcc)
    Me.dcN3ImpEst = New DataColumn("N3ImpEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN3ImpEst)
    Me.dcTerDom = New DataColumn("TerDom", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTerDom)
    Me.dcTerDomBis = New DataColumn("TerDomBis", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTerDomBis)
    Me.dcTerAgr = New DataColumn("TerAgr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTerAgr)
    Me.dcTerAgrBis = New DataColumn("TerAgrBis", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTerAgrBis)
    Me.dcN4RitAcc = New DataColumn("N4RitAcc", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN4RitAcc)
    Me.dcN4Altri = New DataColumn("N4Altri", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN4Altri)
    Me.dcN5ReddPerd = New DataColumn("N5ReddPerd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN5ReddPerd)
    Me.dcN5RitAcc = New DataColumn("N5RitAcc", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN5RitAcc)
    Me.dcN6ReddPerd = New DataColumn("N6ReddPerd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN6ReddPerd)
    Me.dcN6ReddPerdBis = New DataColumn("N6ReddPerdBis", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN6ReddPerdBis)
    Me.dcN7ReddPerd = New DataColumn("N7ReddPerd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN7ReddPerd)
    Me.dcN7RitAcc = New DataColumn("N7RitAcc", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN7RitAcc)
    Me.dcN7ImpEst = New DataColumn("N7ImpEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN7ImpEst)
    Me.dcN8ReddPerd = New DataColumn("N8ReddPerd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN8ReddPerd)
    Me.dcN8RitAcc = New DataColumn("N8RitAcc", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN8RitAcc)
    Me.dcN8ImpEst = New DataColumn("N8ImpEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN8ImpEst)
    Me.dcN8Altri = New DataColumn("N8Altri", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN8Altri)
    Me.dcN8ReddPerdA = New DataColumn("N8ReddPerdA", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN8ReddPerdA)
    Me.dcN8RitAccA = New DataColumn("N8RitAccA", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN8RitAccA)
    Me.dcN8ImpEstA = New DataColumn("N8ImpEstA", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN8ImpEstA)
    Me.dcN8AltriA = New DataColumn("N8AltriA", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN8AltriA)
    Me.dcN8ReddPerdB = New DataColumn("N8ReddPerdB", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN8ReddPerdB)
    Me.dcN8RitAccB = New DataColumn("N8RitAccB", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN8RitAccB)
    Me.dcN8ImpEstB = New DataColumn("N8ImpEstB", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN8ImpEstB)
    Me.dcN8AltriB = New DataColumn("N8AltriB", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN8AltriB)
    Me.dcN9ReddPerd = New DataColumn("N9ReddPerd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN9ReddPerd)
    Me.dcN9RitAcc = New DataColumn("N9RitAcc", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN9RitAcc)
    Me.dcN9ImpEst = New DataColumn("N9ImpEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN9ImpEst)
    Me.dcN10ReddPerd = New DataColumn("N10ReddPerd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN10ReddPerd)
    Me.dcTotReddPer = New DataColumn("TotReddPer", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotReddPer)
    Me.dcTotRitAcc = New DataColumn("TotRitAcc", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotRitAcc)
    Me.dcTotImpPag = New DataColumn("TotImpPag", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotImpPag)
    Me.dcTotAltri = New DataColumn("TotAltri", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotAltri)
    Me.dcN11ReddPerd = New DataColumn("N11ReddPerd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN11ReddPerd)
    Me.dcN11RitAcc = New DataColumn("N11RitAcc", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN11RitAcc)
    Me.dcSezM = New DataColumn("SezM", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcSezM.MaxLength = 6
    Me.Columns.Add(dcSezM)
    Me.dcTassSepAcc = New DataColumn("TassSepAcc", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTassSepAcc)
    Me.dcN12 = New DataColumn("N12", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN12)
    Me.dcN13daRF = New DataColumn("N13daRF", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN13daRF)
    Me.dcN13daRG = New DataColumn("N13daRG", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN13daRG)
    Me.dcN13daRH = New DataColumn("N13daRH", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN13daRH)
    Me.dcN13 = New DataColumn("N13", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN13)
    Me.dcN14DaRGPerd = New DataColumn("N14DaRGPerd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14DaRGPerd)
    Me.dcN14DaRFPerd = New DataColumn("N14DaRFPerd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14DaRFPerd)
    Me.dcN14DaRFPerdIll = New DataColumn("N14DaRFPerdIll", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14DaRFPerdIll)
    Me.dcN14DaRD15Perd = New DataColumn("N14DaRD15Perd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14DaRD15Perd)
    Me.dcN14DaRF64Perd = New DataColumn("N14DaRF64Perd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14DaRF64Perd)
    Me.dcN14DaRG32Perd = New DataColumn("N14DaRG32Perd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14DaRG32Perd)
    Me.dcN14DaRH10Perd = New DataColumn("N14DaRH10Perd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14DaRH10Perd)
    Me.dcN14DiPeriodo = New DataColumn("N14DiPeriodo", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14DiPeriodo)
    Me.dcN14Piena = New DataColumn("N14Piena", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14Piena)
    Me.dcN14LavAut = New DataColumn("N14LavAut", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14LavAut)
    Me.dcN15RipCFC = New DataColumn("N15RipCFC", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN15RipCFC)
    Me.dcN15c1 = New DataColumn("N15c1", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN15c1)
    Me.dcN15c2 = New DataColumn("N15c2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN15c2)
    Me.dcN15c3 = New DataColumn("N15c3", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN15c3)
    Me.dcN15UtiDistr_Ires = New DataColumn("N15UtiDistr_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN15UtiDistr_Ires)
    Me.dcN15c4 = New DataColumn("N15c4", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN15c4)
    Me.dcN18c1 = New DataColumn("N18c1", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN18c1)
    Me.dcN18c2 = New DataColumn("N18c2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN18c2)
    Me.dcN18c3 = New DataColumn("N18c3", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN18c3)
    Me.dcN18c4 = New DataColumn("N18c4", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN18c4)
    Me.dcN18c5 = New DataColumn("N18c5", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN18c5)
    Me.dcN18c6 = New DataColumn("N18c6", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN18c6)
    Me.dcN18c7 = New DataColumn("N18c7", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN18c7)
    Me.dcN22c1 = New DataColumn("N22c1", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN22c1)
    Me.dcN22c2 = New DataColumn("N22c2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN22c2)
    Me.dcCreImp_RF = New DataColumn("CreImp_RF", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCreImp_RF)
    Me.dcCreImp_RG = New DataColumn("CreImp_RG", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCreImp_RG)
    Me.dcCreImp_RH = New DataColumn("CreImp_RH", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCreImp_RH)
    Me.dcCreImp_Altro = New DataColumn("CreImp_Altro", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCreImp_Altro)
    Me.dcCreImp_Tot = New DataColumn("CreImp_Tot", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCreImp_Tot)
    Me.dcAltriCre_RF = New DataColumn("AltriCre_RF", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAltriCre_RF)
    Me.dcAltriCre_RG = New DataColumn("AltriCre_RG", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAltriCre_RG)
    Me.dcAltriCre_RH = New DataColumn("AltriCre_RH", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAltriCre_RH)
    Me.dcAltriCre_Altro = New DataColumn("AltriCre_Altro", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAltriCre_Altro)
    Me.dcAltriCre_Tot = New DataColumn("AltriCre_Tot", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAltriCre_Tot)
    Me.dcRiten70 = New DataColumn("Riten70", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRiten70)
    Me.dcCreImpAreeSva = New DataColumn("CreImpAreeSva", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCreImpAreeSva)
    Me.dcRappAgenzia = New DataColumn("RappAgenzia", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRappAgenzia)
    Me.dcRappAgenziaRit = New DataColumn("RappAgenziaRit", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRappAgenziaRit)
    Me.dcReddRic = New DataColumn("ReddRic", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcReddRic)
    Me.dcImpSosDedEx = New DataColumn("ImpSosDedEx", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcImpSosDedEx)
    Me.dcRitAcc = New DataColumn("RitAcc", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRitAcc)
    Me.dcTotReddEsZFU = New DataColumn("TotReddEsZFU", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotReddEsZFU)
    Me.dcTotReddZES = New DataColumn("TotReddZES", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotReddZES)
    Me.dcProvNolImbar = New DataColumn("ProvNolImbar", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcProvNolImbar)
    Me.dcUtiliSocSem = New DataColumn("UtiliSocSem", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcUtiliSocSem)
    Me.dcUtiliSocSemDiCuiDed = New DataColumn("UtiliSocSemDiCuiDed", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcUtiliSocSemDiCuiDed)
    Me.dcReddDom = New DataColumn("ReddDom", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcReddDom)
    Me.dcReddAgr = New DataColumn("ReddAgr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcReddAgr)
    Me.dcMaggReddDom = New DataColumn("MaggReddDom", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcMaggReddDom)
    Me.dcMaggReddAgr = New DataColumn("MaggReddAgr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcMaggReddAgr)
    Me.dcCapitSoc = New DataColumn("CapitSoc", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCapitSoc)
    Me.dcCalcPerd = New DataColumn("CalcPerd", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalcPerd)
    Me.dcReddPerdOrd = New DataColumn("ReddPerdOrd", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcReddPerdOrd)
    Me.dcReddPerdSempl = New DataColumn("ReddPerdSempl", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcReddPerdSempl)
    Me.dcLavAut = New DataColumn("LavAut", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcLavAut)
    Me.dcAllev = New DataColumn("Allev", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAllev)
    Me.dcPartImpresa = New DataColumn("PartImpresa", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPartImpresa)
    Me.dcPartAssPro = New DataColumn("PartAssPro", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPartAssPro)
    Me.dcPartSocSempl = New DataColumn("PartSocSempl", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPartSocSempl)
    Me.dcTotaleRid = New DataColumn("TotaleRid", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotaleRid)
    Me.dcCalc_Perd = New DataColumn("Calc_Perd", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalc_Perd)
    Me.dcPerd_RedditiD = New DataColumn("Perd_RedditiD", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RedditiD)
    Me.dcPerd_RedditiH = New DataColumn("Perd_RedditiH", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RedditiH)
    Me.dcPerd_RedditiJ = New DataColumn("Perd_RedditiJ", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RedditiJ)
    Me.dcPerd_RedditiF = New DataColumn("Perd_RedditiF", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RedditiF)
    Me.dcPerd_RedditiG = New DataColumn("Perd_RedditiG", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RedditiG)
    Me.dcPerd_ZFU_F = New DataColumn("Perd_ZFU_F", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_ZFU_F)
    Me.dcPerd_ZFU_G = New DataColumn("Perd_ZFU_G", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_ZFU_G)
    Me.dcPerd_ZFU_H = New DataColumn("Perd_ZFU_H", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_ZFU_H)
    Me.dcPerd_NoLimitF = New DataColumn("Perd_NoLimitF", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_NoLimitF)
    Me.dcPerd_NoLimitG = New DataColumn("Perd_NoLimitG", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_NoLimitG)
    Me.dcPerd_NoLimitH = New DataColumn("Perd_NoLimitH", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_NoLimitH)
    Me.dcPerdPrecLim = New DataColumn("PerdPrecLim", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerdPrecLim)
    Me.dcPerdPrecPiena = New DataColumn("PerdPrecPiena", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerdPrecPiena)
    Me.dcPerdQuaRVLim = New DataColumn("PerdQuaRVLim", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerdQuaRVLim)
    Me.dcPerdQuaRVPiena = New DataColumn("PerdQuaRVPiena", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerdQuaRVPiena)
    Me.dcPerd_RH_Prov = New DataColumn("Perd_RH_Prov", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RH_Prov)
    Me.dcPerd_RH_F = New DataColumn("Perd_RH_F", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RH_F)
    Me.dcPerd_RH_G = New DataColumn("Perd_RH_G", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RH_G)
    Me.dcPerd_RH_D = New DataColumn("Perd_RH_D", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RH_D)
    Me.dcPerd_RH_Res = New DataColumn("Perd_RH_Res", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RH_Res)
    Me.dcPerd_RF_Prov = New DataColumn("Perd_RF_Prov", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RF_Prov)
    Me.dcPerd_RF_D = New DataColumn("Perd_RF_D", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RF_D)
    Me.dcPerd_RF_H = New DataColumn("Perd_RF_H", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RF_H)
    Me.dcPerd_RF_Res = New DataColumn("Perd_RF_Res", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RF_Res)
    Me.dcPerd_RG_Prov = New DataColumn("Perd_RG_Prov", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RG_Prov)
    Me.dcPerd_RG_D = New DataColumn("Perd_RG_D", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RG_D)
    Me.dcPerd_RG_H = New DataColumn("Perd_RG_H", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RG_H)
    Me.dcPerd_RG_Res = New DataColumn("Perd_RG_Res", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RG_Res)
    Me.dcPerd_RS134c5_Prov = New DataColumn("Perd_RS134c5_Prov", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c5_Prov)
    Me.dcPerd_RS134c5_H = New DataColumn("Perd_RS134c5_H", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c5_H)
    Me.dcPerd_RS134c5_Res = New DataColumn("Perd_RS134c5_Res", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c5_Res)
    Me.dcPerd_RS134c6_Prov = New DataColumn("Perd_RS134c6_Prov", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c6_Prov)
    Me.dcPerd_RS134c6_H = New DataColumn("Perd_RS134c6_H", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c6_H)
    Me.dcPerd_RS134c6_Res = New DataColumn("Perd_RS134c6_Res", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c6_Res)
    Me.dcPerd_RS134c7_Prov = New DataColumn("Perd_RS134c7_Prov", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c7_Prov)
    Me.dcPerd_RS134c7_F = New DataColumn("Perd_RS134c7_F", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c7_F)
    Me.dcPerd_RS134c7_G = New DataColumn("Perd_RS134c7_G", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c7_G)
    Me.dcPerd_RS134c7_Res = New DataColumn("Perd_RS134c7_Res", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c7_Res)
    Me.dcPerd_Lim_Prov = New DataColumn("Perd_Lim_Prov", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Lim_Prov)
    Me.dcPerd_Lim_J = New DataColumn("Perd_Lim_J", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Lim_J)
    Me.dcPerd_Lim_F = New DataColumn("Perd_Lim_F", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Lim_F)
    Me.dcPerd_Lim_G = New DataColumn("Perd_Lim_G", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Lim_G)
    Me.dcPerd_Lim_D = New DataColumn("Perd_Lim_D", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Lim_D)
    Me.dcPerd_Lim_H = New DataColumn("Perd_Lim_H", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Lim_H)
    Me.dcPerd_Lim_Res = New DataColumn("Perd_Lim_Res", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Lim_Res)
    Me.dcPerd_Piena_Prov = New DataColumn("Perd_Piena_Prov", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Piena_Prov)
    Me.dcPerd_Piena_J = New DataColumn("Perd_Piena_J", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Piena_J)
    Me.dcPerd_Piena_F = New DataColumn("Perd_Piena_F", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Piena_F)
    Me.dcPerd_Piena_G = New DataColumn("Perd_Piena_G", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Piena_G)
    Me.dcPerd_Piena_D = New DataColumn("Perd_Piena_D", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Piena_D)
    Me.dcPerd_Piena_H = New DataColumn("Perd_Piena_H", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Piena_H)
    Me.dcPerd_Piena_Res = New DataColumn("Perd_Piena_Res", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Piena_Res)
    Me.dcTotPerdite1 = New DataColumn("TotPerdite1", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotPerdite1)
    Me.dcTotPerdite2 = New DataColumn("TotPerdite2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotPerdite2)
    Me.dcTotPerdite3 = New DataColumn("TotPerdite3", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotPerdite3)
    Me.dcTotPerdite4 = New DataColumn("TotPerdite4", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotPerdite4)
    Me.dcTotPerdite5 = New DataColumn("TotPerdite5", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotPerdite5)
    Me.dcTotPerdite6 = New DataColumn("TotPerdite6", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotPerdite6)
    Me.dcTotPerdite7 = New DataColumn("TotPerdite7", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotPerdite7)
    Me.dcCalcS5PerdLim = New DataColumn("CalcS5PerdLim", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalcS5PerdLim)
    Me.dcS5PerdLim = New DataColumn("S5PerdLim", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS5PerdLim)
    Me.dcCalcS6PerdPiena = New DataColumn("CalcS6PerdPiena", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalcS6PerdPiena)
    Me.dcS6PerdPiena = New DataColumn("S6PerdPiena", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS6PerdPiena)
    Me.dcRS_MaggCorrRF = New DataColumn("RS_MaggCorrRF", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRS_MaggCorrRF)
    Me.dcRS_ImpostaRF = New DataColumn("RS_ImpostaRF", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRS_ImpostaRF)
    Me.dcRS_MaggCorrRG = New DataColumn("RS_MaggCorrRG", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRS_MaggCorrRG)
    Me.dcRS_ImpostaRG = New DataColumn("RS_ImpostaRG", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRS_ImpostaRG)
    Me.dcRS_MaggCorrRE = New DataColumn("RS_MaggCorrRE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRS_MaggCorrRE)
    Me.dcRS_ImpostaRE = New DataColumn("RS_ImpostaRE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRS_ImpostaRE)
    Me.dcRS_MaggCorrRQ80 = New DataColumn("RS_MaggCorrRQ80", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRS_MaggCorrRQ80)
    Me.dcRS_ImpostaRQ80 = New DataColumn("RS_ImpostaRQ80", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRS_ImpostaRQ80)
    Me.dcCalc_Perd_Ires = New DataColumn("Calc_Perd_Ires", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalc_Perd_Ires)
    Me.dcPerd_RedditiD_Ires = New DataColumn("Perd_RedditiD_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RedditiD_Ires)
    Me.dcPerd_RedditiH_Ires = New DataColumn("Perd_RedditiH_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RedditiH_Ires)
    Me.dcPerd_RedditiJ_Ires = New DataColumn("Perd_RedditiJ_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RedditiJ_Ires)
    Me.dcPerd_RedditiF_Ires = New DataColumn("Perd_RedditiF_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RedditiF_Ires)
    Me.dcPerd_RedditiG_Ires = New DataColumn("Perd_RedditiG_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RedditiG_Ires)
    Me.dcPerd_NoLimitF_Ires = New DataColumn("Perd_NoLimitF_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_NoLimitF_Ires)
    Me.dcPerd_NoLimitG_Ires = New DataColumn("Perd_NoLimitG_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_NoLimitG_Ires)
    Me.dcPerd_NoLimitH_Ires = New DataColumn("Perd_NoLimitH_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_NoLimitH_Ires)
    Me.dcPerd_RH_Prov_Ires = New DataColumn("Perd_RH_Prov_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RH_Prov_Ires)
    Me.dcPerd_RH_F_Ires = New DataColumn("Perd_RH_F_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RH_F_Ires)
    Me.dcPerd_RH_G_Ires = New DataColumn("Perd_RH_G_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RH_G_Ires)
    Me.dcPerd_RH_D_Ires = New DataColumn("Perd_RH_D_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RH_D_Ires)
    Me.dcPerd_RH_Res_Ires = New DataColumn("Perd_RH_Res_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RH_Res_Ires)
    Me.dcPerd_RF_Prov_Ires = New DataColumn("Perd_RF_Prov_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RF_Prov_Ires)
    Me.dcPerd_RF_D_Ires = New DataColumn("Perd_RF_D_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RF_D_Ires)
    Me.dcPerd_RF_H_Ires = New DataColumn("Perd_RF_H_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RF_H_Ires)
    Me.dcPerd_RF_Res_Ires = New DataColumn("Perd_RF_Res_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RF_Res_Ires)
    Me.dcPerd_RG_Prov_Ires = New DataColumn("Perd_RG_Prov_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RG_Prov_Ires)
    Me.dcPerd_RG_D_Ires = New DataColumn("Perd_RG_D_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RG_D_Ires)
    Me.dcPerd_RG_H_Ires = New DataColumn("Perd_RG_H_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RG_H_Ires)
    Me.dcPerd_RG_Res_Ires = New DataColumn("Perd_RG_Res_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RG_Res_Ires)
    Me.dcPerd_RS134c5_Prov_I = New DataColumn("Perd_RS134c5_Prov_I", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c5_Prov_I)
    Me.dcPerd_RS134c5_H_I = New DataColumn("Perd_RS134c5_H_I", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c5_H_I)
    Me.dcPerd_RS134c5_Res_I = New DataColumn("Perd_RS134c5_Res_I", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c5_Res_I)
    Me.dcPerd_RS134c6_Prov_I = New DataColumn("Perd_RS134c6_Prov_I", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c6_Prov_I)
    Me.dcPerd_RS134c6_H_I = New DataColumn("Perd_RS134c6_H_I", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c6_H_I)
    Me.dcPerd_RS134c6_Res_I = New DataColumn("Perd_RS134c6_Res_I", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c6_Res_I)
    Me.dcPerd_RS134c7_Prov_I = New DataColumn("Perd_RS134c7_Prov_I", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c7_Prov_I)
    Me.dcPerd_RS134c7_F_I = New DataColumn("Perd_RS134c7_F_I", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c7_F_I)
    Me.dcPerd_RS134c7_G_I = New DataColumn("Perd_RS134c7_G_I", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c7_G_I)
    Me.dcPerd_RS134c7_Res_I = New DataColumn("Perd_RS134c7_Res_I", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_RS134c7_Res_I)
    Me.dcPerd_Lim_Prov_Ires = New DataColumn("Perd_Lim_Prov_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Lim_Prov_Ires)
    Me.dcPerd_Lim_J_Ires = New DataColumn("Perd_Lim_J_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Lim_J_Ires)
    Me.dcPerd_Lim_F_Ires = New DataColumn("Perd_Lim_F_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Lim_F_Ires)
    Me.dcPerd_Lim_G_Ires = New DataColumn("Perd_Lim_G_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Lim_G_Ires)
    Me.dcPerd_Lim_D_Ires = New DataColumn("Perd_Lim_D_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Lim_D_Ires)
    Me.dcPerd_Lim_H_Ires = New DataColumn("Perd_Lim_H_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Lim_H_Ires)
    Me.dcPerd_Lim_Res_Ires = New DataColumn("Perd_Lim_Res_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Lim_Res_Ires)
    Me.dcPerd_Piena_Prov_Ires = New DataColumn("Perd_Piena_Prov_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Piena_Prov_Ires)
    Me.dcPerd_Piena_J_Ires = New DataColumn("Perd_Piena_J_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Piena_J_Ires)
    Me.dcPerd_Piena_F_Ires = New DataColumn("Perd_Piena_F_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Piena_F_Ires)
    Me.dcPerd_Piena_G_Ires = New DataColumn("Perd_Piena_G_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Piena_G_Ires)
    Me.dcPerd_Piena_D_Ires = New DataColumn("Perd_Piena_D_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Piena_D_Ires)
    Me.dcPerd_Piena_H_Ires = New DataColumn("Perd_Piena_H_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Piena_H_Ires)
    Me.dcPerd_Piena_Res_Ires = New DataColumn("Perd_Piena_Res_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_Piena_Res_Ires)
    Me.dcTotPerdite1_Ires = New DataColumn("TotPerdite1_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotPerdite1_Ires)
    Me.dcTotPerdite2_Ires = New DataColumn("TotPerdite2_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotPerdite2_Ires)
    Me.dcTotPerdite3_Ires = New DataColumn("TotPerdite3_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotPerdite3_Ires)
    Me.dcTotPerdite4_Ires = New DataColumn("TotPerdite4_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotPerdite4_Ires)
    Me.dcTotPerdite5_Ires = New DataColumn("TotPerdite5_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotPerdite5_Ires)
    Me.dcTotPerdite6_Ires = New DataColumn("TotPerdite6_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotPerdite6_Ires)
    Me.dcTotPerdite7_Ires = New DataColumn("TotPerdite7_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotPerdite7_Ires)
    Me.dcN16Somme = New DataColumn("N16Somme", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN16Somme)
    Me.dcN16Contr = New DataColumn("N16Contr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN16Contr)
    Me.dcN16Inden = New DataColumn("N16Inden", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN16Inden)
    Me.dcN16Enasarco = New DataColumn("N16Enasarco", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN16Enasarco)
    Me.dcN16c1 = New DataColumn("N16c1", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN16c1)
    Me.dcN16c2 = New DataColumn("N16c2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN16c2)
    Me.dcN17MutuiAgr = New DataColumn("N17MutuiAgr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17MutuiAgr)
    Me.dcN17MutuiAgrNew = New DataColumn("N17MutuiAgrNew", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17MutuiAgrNew)
    Me.dcN17MutuiImm = New DataColumn("N17MutuiImm", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17MutuiImm)
    Me.dcN17MutuiMan = New DataColumn("N17MutuiMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17MutuiMan)
    Me.dcN17Spese = New DataColumn("N17Spese", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17Spese)
    Me.dcN17ErogStudio = New DataColumn("N17ErogStudio", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogStudio)
    Me.dcN17ErogSpett = New DataColumn("N17ErogSpett", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogSpett)
    Me.dcN17ErogMusic = New DataColumn("N17ErogMusic", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogMusic)
    Me.dcN17ErogSocc = New DataColumn("N17ErogSocc", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogSocc)
    Me.dcN17ErogVenezia = New DataColumn("N17ErogVenezia", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogVenezia)
    Me.dcN17ErogCalamStraord = New DataColumn("N17ErogCalamStraord", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogCalamStraord)
    Me.dcN17AltriOneri = New DataColumn("N17AltriOneri", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17AltriOneri)
    Me.dcN17Verde = New DataColumn("N17Verde", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17Verde)
    Me.dcN17VerdeCond = New DataColumn("N17VerdeCond", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17VerdeCond)
    Me.dcN17ErogONLUS = New DataColumn("N17ErogONLUS", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogONLUS)
    Me.dcN17ErogOV = New DataColumn("N17ErogOV", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogOV)
    Me.dcN17c1 = New DataColumn("N17c1", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c1)
    Me.dcN17c2 = New DataColumn("N17c2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c2)
    Me.dcN17c3 = New DataColumn("N17c3", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c3)
    Me.dcN17c4 = New DataColumn("N17c4", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c4)
    Me.dcN17c5 = New DataColumn("N17c5", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c5)
    Me.dcN17c6 = New DataColumn("N17c6", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c6)
    Me.dcN17c7 = New DataColumn("N17c7", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c7)
    Me.dcN17c8 = New DataColumn("N17c8", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c8)
    Me.dcN17c9 = New DataColumn("N17c9", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c9)
    Me.dcN17c10 = New DataColumn("N17c10", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c10)
    Me.dcN17c11 = New DataColumn("N17c11", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c11)
    Me.dcN17c12 = New DataColumn("N17c12", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c12)
    Me.dcN17c13 = New DataColumn("N17c13", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c13)
    Me.dcN17c14 = New DataColumn("N17c14", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c14)
    Me.dcN17c15 = New DataColumn("N17c15", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c15)
    Me.dcN17c16 = New DataColumn("N17c16", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c16)
    Me.dcN17c17 = New DataColumn("N17c17", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c17)
    Me.dcN17c18 = New DataColumn("N17c18", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c18)
    Me.dcN17c19 = New DataColumn("N17c19", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c19)
    Me.dcNumModRN17_11_19A = New DataColumn("NumModRN17_11_19A", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcNumModRN17_11_19A)
    Me.dcN17c20 = New DataColumn("N17c20", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c20)
    Me.dcN17c21 = New DataColumn("N17c21", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c21)
    Me.dcN17c22 = New DataColumn("N17c22", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c22)
    Me.dcN17c23 = New DataColumn("N17c23", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c23)
    Me.dcN17c24 = New DataColumn("N17c24", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c24)
    Me.dcNumModRN17_24_24C = New DataColumn("NumModRN17_24_24C", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcNumModRN17_24_24C)
    Me.dcN17c25 = New DataColumn("N17c25", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c25)
    Me.dcN17c26 = New DataColumn("N17c26", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c26)
    Me.dcN17c27 = New DataColumn("N17c27", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c27)
    Me.dcN17c28 = New DataColumn("N17c28", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c28)
    Me.dcN17c29 = New DataColumn("N17c29", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c29)
    Me.dcN17c30 = New DataColumn("N17c30", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c30)
    Me.dcN17c31 = New DataColumn("N17c31", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c31)
    Me.dcN17c32 = New DataColumn("N17c32", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c32)
    Me.dcN17c33 = New DataColumn("N17c33", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c33)
    Me.dcN17c34 = New DataColumn("N17c34", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c34)
    Me.dcN17c35 = New DataColumn("N17c35", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c35)
    Me.dcNumModRN17_33_35A = New DataColumn("NumModRN17_33_35A", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcNumModRN17_33_35A)
    Me.dcN17c36 = New DataColumn("N17c36", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c36)
    Me.dcN17c37 = New DataColumn("N17c37", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c37)
    Me.dcN17c38 = New DataColumn("N17c38", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c38)
    Me.dcN17c39 = New DataColumn("N17c39", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c39)
    Me.dcN17c40 = New DataColumn("N17c40", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c40)
    Me.dcN17c41 = New DataColumn("N17c41", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c41)
    Me.dcN17c42 = New DataColumn("N17c42", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c42)
    Me.dcN17c43 = New DataColumn("N17c43", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c43)
    Me.dcN19c1 = New DataColumn("N19c1", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcN19c1.MaxLength = 8
    Me.Columns.Add(dcN19c1)
    Me.dcN19c2 = New DataColumn("N19c2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN19c2)
    Me.dcN19c3 = New DataColumn("N19c3", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcN19c3.MaxLength = 8
    Me.Columns.Add(dcN19c3)
    Me.dcN19c4 = New DataColumn("N19c4", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN19c4)
    Me.dcN19c5 = New DataColumn("N19c5", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcN19c5.MaxLength = 8
    Me.Columns.Add(dcN19c5)
    Me.dcN19c6 = New DataColumn("N19c6", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN19c6)
    Me.dcN20c1 = New DataColumn("N20c1", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcN20c1.MaxLength = 8
    Me.Columns.Add(dcN20c1)
    Me.dcN20c2 = New DataColumn("N20c2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN20c2)
    Me.dcN20c3 = New DataColumn("N20c3", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcN20c3.MaxLength = 8
    Me.Columns.Add(dcN20c3)
    Me.dcN20c4 = New DataColumn("N20c4", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN20c4)
    Me.dcN20c5 = New DataColumn("N20c5", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcN20c5.MaxLength = 8
    Me.Columns.Add(dcN20c5)
    Me.dcN20c6 = New DataColumn("N20c6", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN20c6)
    Me.dcN21 = New DataColumn("N21", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN21)
    Me.dcN21c2 = New DataColumn("N21c2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN21c2)
    Me.dcN23 = New DataColumn("N23", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN23)
    Me.dcN24 = New DataColumn("N24", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN24)
    Me.dcN25 = New DataColumn("N25", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN25)
    Me.dcN26c1 = New DataColumn("N26c1", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN26c1)
    Me.dcN26c2 = New DataColumn("N26c2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN26c2)
    Me.dcN26c3 = New DataColumn("N26c3", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN26c3)
    Me.dcN26c4_DaSP = New DataColumn("N26c4_DaSP", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN26c4_DaSP)
    Me.dcN26c4_Altri = New DataColumn("N26c4_Altri", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN26c4_Altri)
    Me.dcN26c4 = New DataColumn("N26c4", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN26c4)
    Me.dcN26c5 = New DataColumn("N26c5", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN26c5)
    Me.dcN26DiCui60 = New DataColumn("N26DiCui60", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN26DiCui60)
    Me.dcN26DiCui30 = New DataColumn("N26DiCui30", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN26DiCui30)
    Me.dcN26c6 = New DataColumn("N26c6", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN26c6)
    Me.dcN26c7 = New DataColumn("N26c7", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN26c7)
    Me.dcNumRighiS41 = New DataColumn("NumRighiS41", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcNumRighiS41)
    Me.dcS41TotRit = New DataColumn("S41TotRit", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS41TotRit)
    Me.dcDedAceCredDaRest = New DataColumn("DedAceCredDaRest", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcDedAceCredDaRest)
    Me.dcDedAceSpettante = New DataColumn("DedAceSpettante", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcDedAceSpettante)
    Me.dcDedAceResDichOld = New DataColumn("DedAceResDichOld", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcDedAceResDichOld)
    Me.dcDedAceResPrecDich_F = New DataColumn("DedAceResPrecDich_F", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcDedAceResPrecDich_F)
    Me.dcDedAceResPrecDich = New DataColumn("DedAceResPrecDich", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcDedAceResPrecDich)
    Me.dcDedAceRicevuto = New DataColumn("DedAceRicevuto", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcDedAceRicevuto)
    Me.dcDedAceCompensato = New DataColumn("DedAceCompensato", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcDedAceCompensato)
    Me.dcDedAceAttribuito = New DataColumn("DedAceAttribuito", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcDedAceAttribuito)
    Me.dcDedAceCeduto = New DataColumn("DedAceCeduto", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcDedAceCeduto)
    Me.dcDedAceRimborso = New DataColumn("DedAceRimborso", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcDedAceRimborso)
    Me.dcDedAceTraspCons = New DataColumn("DedAceTraspCons", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcDedAceTraspCons)
    Me.dcDedAceResiduo = New DataColumn("DedAceResiduo", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcDedAceResiduo)
    Me.dcDedAceRiversato = New DataColumn("DedAceRiversato", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcDedAceRiversato)
    Me.dcS45Incr = New DataColumn("S45Incr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45Incr)
    Me.dcS45Decr = New DataColumn("S45Decr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45Decr)
    Me.dcS45Rid = New DataColumn("S45Rid", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45Rid)
    Me.dcS45Diff = New DataColumn("S45Diff", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45Diff)
    Me.dcS45PatrNettoCalc = New DataColumn("S45PatrNettoCalc", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45PatrNettoCalc)
    Me.dcS45PatrNetto = New DataColumn("S45PatrNetto", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45PatrNetto)
    Me.dcS45Flag = New DataColumn("S45Flag", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45Flag)
    Me.dcS45GG = New DataColumn("S45GG", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45GG)
    Me.dcS45MinImp = New DataColumn("S45MinImp", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45MinImp)
    Me.dcS45Rend = New DataColumn("S45Rend", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45Rend)
    Me.dcS45DaRV = New DataColumn("S45DaRV", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45DaRV)
    Me.dcS45TotRendAttr = New DataColumn("S45TotRendAttr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45TotRendAttr)
    Me.dcS45RendTot = New DataColumn("S45RendTot", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45RendTot)
    Me.dcS45EccCreIrap = New DataColumn("S45EccCreIrap", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45EccCreIrap)
    Me.dcS45EccAttr = New DataColumn("S45EccAttr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45EccAttr)
    Me.dcS45RecACEInn = New DataColumn("S45RecACEInn", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45RecACEInn)
    Me.dcS45ParIva = New DataColumn("S45ParIva", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcS45ParIva.MaxLength = 11
    Me.Columns.Add(dcS45ParIva)
    Me.dcS46c1 = New DataColumn("S46c1", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS46c1)
    Me.dcS46c2 = New DataColumn("S46c2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS46c2)
    Me.dcS46c3 = New DataColumn("S46c3", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS46c3)
    Me.dcS46c4 = New DataColumn("S46c4", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS46c4)
    Me.dcS46c5 = New DataColumn("S46c5", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS46c5)
    Me.dcS46c6 = New DataColumn("S46c6", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS46c6)
    Me.dcS46c7 = New DataColumn("S46c7", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS46c7)
    Me.dcS46c8 = New DataColumn("S46c8", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS46c8)
    Me.dcS46c9 = New DataColumn("S46c9", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS46c9)
    Me.dcS46c10 = New DataColumn("S46c10", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS46c10)
    Me.dcS46c11 = New DataColumn("S46c11", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS46c11)
    Me.dcRJ_DedACE = New DataColumn("RJ_DedACE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRJ_DedACE)
    Me.dcRF_DedACE = New DataColumn("RF_DedACE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRF_DedACE)
    Me.dcRG_DedACE = New DataColumn("RG_DedACE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRG_DedACE)
    Me.dcRH_DedACE = New DataColumn("RH_DedACE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRH_DedACE)
    Me.dcRD_DedACE = New DataColumn("RD_DedACE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRD_DedACE)
    Me.dcRJ_ACE = New DataColumn("RJ_ACE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRJ_ACE)
    Me.dcRF_ACE = New DataColumn("RF_ACE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRF_ACE)
    Me.dcRG_ACE = New DataColumn("RG_ACE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRG_ACE)
    Me.dcRH_ACE = New DataColumn("RH_ACE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRH_ACE)
    Me.dcRD_ACE = New DataColumn("RD_ACE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRD_ACE)
    Me.dcTotUtil = New DataColumn("TotUtil", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotUtil)
    Me.dcResiduo_ACE = New DataColumn("Residuo_ACE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcResiduo_ACE)
    Me.dcNumModStartup = New DataColumn("NumModStartup", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcNumModStartup)
    Me.dcS124DetrTotStartUp = New DataColumn("S124DetrTotStartUp", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS124DetrTotStartUp)
    Me.dcS124DetrTotPM = New DataColumn("S124DetrTotPM", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS124DetrTotPM)
    Me.dcS124TotInv = New DataColumn("S124TotInv", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS124TotInv)
    Me.dcS124 = New DataColumn("S124", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS124)
    Me.dcRF_Z = New DataColumn("RF_Z", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRF_Z)
    Me.dcRG_Z = New DataColumn("RG_Z", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRG_Z)
    Me.dcDiCuiIll_Z = New DataColumn("DiCuiIll_Z", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcDiCuiIll_Z)
    Me.dcRH11_Z = New DataColumn("RH11_Z", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRH11_Z)
    Me.dcNumModZoneFranche = New DataColumn("NumModZoneFranche", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcNumModZoneFranche)
    Me.dcReddEsRF_Z = New DataColumn("ReddEsRF_Z", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcReddEsRF_Z)
    Me.dcReddEsRG_Z = New DataColumn("ReddEsRG_Z", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcReddEsRG_Z)
    Me.dcReddEsRH_Z = New DataColumn("ReddEsRH_Z", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcReddEsRH_Z)
    Me.dcReddEsRE_Z = New DataColumn("ReddEsRE_Z", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcReddEsRE_Z)
    Me.dcPerdRF_Z = New DataColumn("PerdRF_Z", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerdRF_Z)
    Me.dcPerdRG_Z = New DataColumn("PerdRG_Z", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerdRG_Z)
    Me.dcPerdRH_Z = New DataColumn("PerdRH_Z", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerdRH_Z)
    Me.dcPerdRE = New DataColumn("PerdRE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerdRE)
    Me.dcPerdRHDiCuiIll_Z = New DataColumn("PerdRHDiCuiIll_Z", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerdRHDiCuiIll_Z)
    Me.dcS134TraspStrada = New DataColumn("S134TraspStrada", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcS134TraspStrada.MaxLength = 1
    Me.Columns.Add(dcS134TraspStrada)
    Me.dcS134LimDed = New DataColumn("S134LimDed", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS134LimDed)
    Me.dcS134TotDip = New DataColumn("S134TotDip", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS134TotDip)
    Me.dcS134GG = New DataColumn("S134GG", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS134GG)
    Me.dcS134LimMaxDed = New DataColumn("S134LimMaxDed", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS134LimMaxDed)
    Me.dcS134TotRedEsFruito = New DataColumn("S134TotRedEsFruito", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS134TotRedEsFruito)
    Me.dcS134LimMaxDedRes = New DataColumn("S134LimMaxDedRes", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS134LimMaxDedRes)
    Me.dcS411 = New DataColumn("S411", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS411)
    Me.dcCalc_Estero = New DataColumn("Calc_Estero", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalc_Estero)
    Me.dcR1_Anno = New DataColumn("R1_Anno", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR1_Anno.MaxLength = 4
    Me.Columns.Add(dcR1_Anno)
    Me.dcR1_CodEst = New DataColumn("R1_CodEst", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR1_CodEst.MaxLength = 3
    Me.Columns.Add(dcR1_CodEst)
    Me.dcR1_RedEst = New DataColumn("R1_RedEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR1_RedEst)
    Me.dcR1_ImpEst = New DataColumn("R1_ImpEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR1_ImpEst)
    Me.dcR1_FigEst = New DataColumn("R1_FigEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR1_FigEst)
    Me.dcR1_ImpFig = New DataColumn("R1_ImpFig", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR1_ImpFig)
    Me.dcR1_QuaRifEst = New DataColumn("R1_QuaRifEst", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR1_QuaRifEst)
    Me.dcR2_Anno = New DataColumn("R2_Anno", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR2_Anno.MaxLength = 4
    Me.Columns.Add(dcR2_Anno)
    Me.dcR2_CodEst = New DataColumn("R2_CodEst", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR2_CodEst.MaxLength = 3
    Me.Columns.Add(dcR2_CodEst)
    Me.dcR2_RedEst = New DataColumn("R2_RedEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR2_RedEst)
    Me.dcR2_ImpEst = New DataColumn("R2_ImpEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR2_ImpEst)
    Me.dcR2_FigEst = New DataColumn("R2_FigEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR2_FigEst)
    Me.dcR2_ImpFig = New DataColumn("R2_ImpFig", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR2_ImpFig)
    Me.dcR2_QuaRifEst = New DataColumn("R2_QuaRifEst", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR2_QuaRifEst)
    Me.dcR3_Anno = New DataColumn("R3_Anno", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR3_Anno.MaxLength = 4
    Me.Columns.Add(dcR3_Anno)
    Me.dcR3_CodEst = New DataColumn("R3_CodEst", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR3_CodEst.MaxLength = 3
    Me.Columns.Add(dcR3_CodEst)
    Me.dcR3_RedEst = New DataColumn("R3_RedEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR3_RedEst)
    Me.dcR3_ImpEst = New DataColumn("R3_ImpEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR3_ImpEst)
    Me.dcR3_FigEst = New DataColumn("R3_FigEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR3_FigEst)
    Me.dcR3_ImpFig = New DataColumn("R3_ImpFig", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR3_ImpFig)
    Me.dcR3_QuaRifEst = New DataColumn("R3_QuaRifEst", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR3_QuaRifEst)
    Me.dcR4_Anno = New DataColumn("R4_Anno", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR4_Anno.MaxLength = 4
    Me.Columns.Add(dcR4_Anno)
    Me.dcR4_CodEst = New DataColumn("R4_CodEst", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR4_CodEst.MaxLength = 3
    Me.Columns.Add(dcR4_CodEst)
    Me.dcR4_RedEst = New DataColumn("R4_RedEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR4_RedEst)
    Me.dcR4_ImpEst = New DataColumn("R4_ImpEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR4_ImpEst)
    Me.dcR4_FigEst = New DataColumn("R4_FigEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR4_FigEst)
    Me.dcR4_ImpFig = New DataColumn("R4_ImpFig", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR4_ImpFig)
    Me.dcR4_QuaRifEst = New DataColumn("R4_QuaRifEst", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR4_QuaRifEst)
    Me.dcTotRedEst = New DataColumn("TotRedEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotRedEst)
    Me.dcTotImpEst = New DataColumn("TotImpEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotImpEst)
    Me.dcTotFigEst = New DataColumn("TotFigEst", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotFigEst)
    Me.dcTotImpFig = New DataColumn("TotImpFig", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotImpFig)
    Me.dcRipRM = New DataColumn("RipRM", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRipRM)
    Me.dcR1_CodFisCont = New DataColumn("R1_CodFisCont", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR1_CodFisCont.MaxLength = 16
    Me.Columns.Add(dcR1_CodFisCont)
    Me.dcR1_Denom1 = New DataColumn("R1_Denom1", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR1_Denom1.MaxLength = 50
    Me.Columns.Add(dcR1_Denom1)
    Me.dcR1_SoggNoRes = New DataColumn("R1_SoggNoRes", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR1_SoggNoRes.MaxLength = 1
    Me.Columns.Add(dcR1_SoggNoRes)
    Me.dcR1_Reddito = New DataColumn("R1_Reddito", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR1_Reddito)
    Me.dcR1_ImpEstCorr = New DataColumn("R1_ImpEstCorr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR1_ImpEstCorr)
    Me.dcR1_ImpEstPrec = New DataColumn("R1_ImpEstPrec", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR1_ImpEstPrec)
    Me.dcR1_UtiDistr = New DataColumn("R1_UtiDistr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR1_UtiDistr)
    Me.dcR1_Imposta = New DataColumn("R1_Imposta", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR1_Imposta)
    Me.dcR1_QuaRif = New DataColumn("R1_QuaRif", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR1_QuaRif)
    Me.dcR2_CodFisCont = New DataColumn("R2_CodFisCont", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR2_CodFisCont.MaxLength = 16
    Me.Columns.Add(dcR2_CodFisCont)
    Me.dcR2_Denom1 = New DataColumn("R2_Denom1", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR2_Denom1.MaxLength = 50
    Me.Columns.Add(dcR2_Denom1)
    Me.dcR2_SoggNoRes = New DataColumn("R2_SoggNoRes", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR2_SoggNoRes.MaxLength = 1
    Me.Columns.Add(dcR2_SoggNoRes)
    Me.dcR2_Reddito = New DataColumn("R2_Reddito", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR2_Reddito)
    Me.dcR2_ImpEstCorr = New DataColumn("R2_ImpEstCorr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR2_ImpEstCorr)
    Me.dcR2_ImpEstPrec = New DataColumn("R2_ImpEstPrec", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR2_ImpEstPrec)
    Me.dcR2_UtiDistr = New DataColumn("R2_UtiDistr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR2_UtiDistr)
    Me.dcR2_Imposta = New DataColumn("R2_Imposta", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR2_Imposta)
    Me.dcR2_QuaRif = New DataColumn("R2_QuaRif", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR2_QuaRif)
    Me.dcR3_CodFisCont = New DataColumn("R3_CodFisCont", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR3_CodFisCont.MaxLength = 16
    Me.Columns.Add(dcR3_CodFisCont)
    Me.dcR3_Denom1 = New DataColumn("R3_Denom1", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR3_Denom1.MaxLength = 50
    Me.Columns.Add(dcR3_Denom1)
    Me.dcR3_SoggNoRes = New DataColumn("R3_SoggNoRes", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR3_SoggNoRes.MaxLength = 1
    Me.Columns.Add(dcR3_SoggNoRes)
    Me.dcR3_Reddito = New DataColumn("R3_Reddito", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR3_Reddito)
    Me.dcR3_ImpEstCorr = New DataColumn("R3_ImpEstCorr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR3_ImpEstCorr)
    Me.dcR3_ImpEstPrec = New DataColumn("R3_ImpEstPrec", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR3_ImpEstPrec)
    Me.dcR3_UtiDistr = New DataColumn("R3_UtiDistr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR3_UtiDistr)
    Me.dcR3_Imposta = New DataColumn("R3_Imposta", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR3_Imposta)
    Me.dcR3_QuaRif = New DataColumn("R3_QuaRif", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR3_QuaRif)
    Me.dcR4_CodFisCont = New DataColumn("R4_CodFisCont", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR4_CodFisCont.MaxLength = 16
    Me.Columns.Add(dcR4_CodFisCont)
    Me.dcR4_Denom1 = New DataColumn("R4_Denom1", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR4_Denom1.MaxLength = 50
    Me.Columns.Add(dcR4_Denom1)
    Me.dcR4_SoggNoRes = New DataColumn("R4_SoggNoRes", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcR4_SoggNoRes.MaxLength = 1
    Me.Columns.Add(dcR4_SoggNoRes)
    Me.dcR4_Reddito = New DataColumn("R4_Reddito", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR4_Reddito)
    Me.dcR4_ImpEstCorr = New DataColumn("R4_ImpEstCorr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR4_ImpEstCorr)
    Me.dcR4_ImpEstPrec = New DataColumn("R4_ImpEstPrec", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR4_ImpEstPrec)
    Me.dcR4_UtiDistr = New DataColumn("R4_UtiDistr", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR4_UtiDistr)
    Me.dcR4_Imposta = New DataColumn("R4_Imposta", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR4_Imposta)
    Me.dcR4_QuaRif = New DataColumn("R4_QuaRif", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcR4_QuaRif)
    Me.dcReddMinRidRF = New DataColumn("ReddMinRidRF", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcReddMinRidRF)
    Me.dcReddMinRidRG = New DataColumn("ReddMinRidRG", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcReddMinRidRG)
    Me.dcReddMinRidRH = New DataColumn("ReddMinRidRH", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcReddMinRidRH)
    Me.dcReddMinRidTOT = New DataColumn("ReddMinRidTOT", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcReddMinRidTOT)
    Me.dcN14DaRGPerd_Ires = New DataColumn("N14DaRGPerd_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14DaRGPerd_Ires)
    Me.dcN14DaRFPerd_Ires = New DataColumn("N14DaRFPerd_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14DaRFPerd_Ires)
    Me.dcN14DaRFPerdIll_Ires = New DataColumn("N14DaRFPerdIll_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14DaRFPerdIll_Ires)
    Me.dcN14DaRD15Perd_Ires = New DataColumn("N14DaRD15Perd_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14DaRD15Perd_Ires)
    Me.dcN14DaRF64Perd_Ires = New DataColumn("N14DaRF64Perd_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14DaRF64Perd_Ires)
    Me.dcN14DaRG32Perd_Ires = New DataColumn("N14DaRG32Perd_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14DaRG32Perd_Ires)
    Me.dcN14DaRH10Perd_Ires = New DataColumn("N14DaRH10Perd_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14DaRH10Perd_Ires)
    Me.dcN14DiPeriodo_Ires = New DataColumn("N14DiPeriodo_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14DiPeriodo_Ires)
    Me.dcN14Piena_Ires = New DataColumn("N14Piena_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14Piena_Ires)
    Me.dcN14LavAut_Ires = New DataColumn("N14LavAut_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN14LavAut_Ires)
    Me.dcS45ReddImpr_Ires = New DataColumn("S45ReddImpr_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45ReddImpr_Ires)
    Me.dcS45RendUt_Ires = New DataColumn("S45RendUt_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45RendUt_Ires)
    Me.dcS45EccCreIrap_Ires = New DataColumn("S45EccCreIrap_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45EccCreIrap_Ires)
    Me.dcS45EccAttr_Ires = New DataColumn("S45EccAttr_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45EccAttr_Ires)
    Me.dcRJ_DedACE_Ires = New DataColumn("RJ_DedACE_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRJ_DedACE_Ires)
    Me.dcRF_DedACE_Ires = New DataColumn("RF_DedACE_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRF_DedACE_Ires)
    Me.dcRG_DedACE_Ires = New DataColumn("RG_DedACE_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRG_DedACE_Ires)
    Me.dcRH_DedACE_Ires = New DataColumn("RH_DedACE_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRH_DedACE_Ires)
    Me.dcRD_DedACE_Ires = New DataColumn("RD_DedACE_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRD_DedACE_Ires)
    Me.dcRJ_ACE_Ires = New DataColumn("RJ_ACE_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRJ_ACE_Ires)
    Me.dcRF_ACE_Ires = New DataColumn("RF_ACE_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRF_ACE_Ires)
    Me.dcRG_ACE_Ires = New DataColumn("RG_ACE_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRG_ACE_Ires)
    Me.dcRH_ACE_Ires = New DataColumn("RH_ACE_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRH_ACE_Ires)
    Me.dcRD_ACE_Ires = New DataColumn("RD_ACE_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRD_ACE_Ires)
    Me.dcTotUtil_Ires = New DataColumn("TotUtil_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcTotUtil_Ires)
    Me.dcResiduo_ACE_Ires = New DataColumn("Residuo_ACE_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcResiduo_ACE_Ires)
    Me.dcS11_Provenienza = New DataColumn("S11_Provenienza", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS11_Provenienza)
    Me.dcN1NoAde_Ires = New DataColumn("N1NoAde_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN1NoAde_Ires)
    Me.dcN2NoAde_Ires = New DataColumn("N2NoAde_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN2NoAde_Ires)
    Me.dcN8DaRH = New DataColumn("N8DaRH", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN8DaRH)
    Me.dcS41TotRitRG = New DataColumn("S41TotRitRG", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS41TotRitRG)
    Me.dcS41TotRitRD = New DataColumn("S41TotRitRD", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS41TotRitRD)
    Me.dcN1DaRF = New DataColumn("N1DaRF", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN1DaRF)
    Me.dcN2DaRG = New DataColumn("N2DaRG", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN2DaRG)
    Me.dcN5DaRD = New DataColumn("N5DaRD", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN5DaRD)
    Me.dcN21_Ires = New DataColumn("N21_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN21_Ires)
    Me.dcRF_Z_Ires = New DataColumn("RF_Z_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRF_Z_Ires)
    Me.dcRG_Z_Ires = New DataColumn("RG_Z_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRG_Z_Ires)
    Me.dcRH11_Z_Ires = New DataColumn("RH11_Z_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcRH11_Z_Ires)
    Me.dcN8DaRH_Ires = New DataColumn("N8DaRH_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN8DaRH_Ires)
    Me.dcCalcN13 = New DataColumn("CalcN13", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalcN13)
    Me.dcCalcN14DiPeriodo = New DataColumn("CalcN14DiPeriodo", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalcN14DiPeriodo)
    Me.dcCalcN14Piena = New DataColumn("CalcN14Piena", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalcN14Piena)
    Me.dcCalcN14LavAut = New DataColumn("CalcN14LavAut", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalcN14LavAut)
    Me.dcN19c1_2 = New DataColumn("N19c1_2", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcN19c1_2.MaxLength = 8
    Me.Columns.Add(dcN19c1_2)
    Me.dcN19c2_2 = New DataColumn("N19c2_2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN19c2_2)
    Me.dcN19c3_2 = New DataColumn("N19c3_2", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcN19c3_2.MaxLength = 8
    Me.Columns.Add(dcN19c3_2)
    Me.dcN19c4_2 = New DataColumn("N19c4_2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN19c4_2)
    Me.dcN19c5_2 = New DataColumn("N19c5_2", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcN19c5_2.MaxLength = 8
    Me.Columns.Add(dcN19c5_2)
    Me.dcN19c6_2 = New DataColumn("N19c6_2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN19c6_2)
    Me.dcN20c1_2 = New DataColumn("N20c1_2", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcN20c1_2.MaxLength = 8
    Me.Columns.Add(dcN20c1_2)
    Me.dcN20c2_2 = New DataColumn("N20c2_2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN20c2_2)
    Me.dcN20c3_2 = New DataColumn("N20c3_2", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcN20c3_2.MaxLength = 8
    Me.Columns.Add(dcN20c3_2)
    Me.dcN20c4_2 = New DataColumn("N20c4_2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN20c4_2)
    Me.dcN20c5_2 = New DataColumn("N20c5_2", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcN20c5_2.MaxLength = 8
    Me.Columns.Add(dcN20c5_2)
    Me.dcN20c6_2 = New DataColumn("N20c6_2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN20c6_2)
    Me.dcN16SommeTra = New DataColumn("N16SommeTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN16SommeTra)
    Me.dcN16ContrTra = New DataColumn("N16ContrTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN16ContrTra)
    Me.dcN16IndenTra = New DataColumn("N16IndenTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN16IndenTra)
    Me.dcN16EnasarcoTra = New DataColumn("N16EnasarcoTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN16EnasarcoTra)
    Me.dcN16c1Tra = New DataColumn("N16c1Tra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN16c1Tra)
    Me.dcN17MutuiAgrTra = New DataColumn("N17MutuiAgrTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17MutuiAgrTra)
    Me.dcN17MutuiAgrNewTra = New DataColumn("N17MutuiAgrNewTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17MutuiAgrNewTra)
    Me.dcN17MutuiImmTra = New DataColumn("N17MutuiImmTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17MutuiImmTra)
    Me.dcN17MutuiManTra = New DataColumn("N17MutuiManTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17MutuiManTra)
    Me.dcN17SpeseTra = New DataColumn("N17SpeseTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17SpeseTra)
    Me.dcN17ErogStudioTra = New DataColumn("N17ErogStudioTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogStudioTra)
    Me.dcN17ErogSpettTra = New DataColumn("N17ErogSpettTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogSpettTra)
    Me.dcN17ErogMusicTra = New DataColumn("N17ErogMusicTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogMusicTra)
    Me.dcN17ErogSoccTra = New DataColumn("N17ErogSoccTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogSoccTra)
    Me.dcN17ErogVeneziaTra = New DataColumn("N17ErogVeneziaTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogVeneziaTra)
    Me.dcN17ErogCalamStraTra = New DataColumn("N17ErogCalamStraTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogCalamStraTra)
    Me.dcN17AltriOneriTra = New DataColumn("N17AltriOneriTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17AltriOneriTra)
    Me.dcN17c10Tra = New DataColumn("N17c10Tra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c10Tra)
    Me.dcN17c20Tra = New DataColumn("N17c20Tra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c20Tra)
    Me.dcN17c21Tra = New DataColumn("N17c21Tra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c21Tra)
    Me.dcN17c22Tra = New DataColumn("N17c22Tra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c22Tra)
    Me.dcN17c23Tra = New DataColumn("N17c23Tra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c23Tra)
    Me.dcN17c26Tra = New DataColumn("N17c26Tra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c26Tra)
    Me.dcN17ErogONLUSTra = New DataColumn("N17ErogONLUSTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogONLUSTra)
    Me.dcN17ErogOVTra = New DataColumn("N17ErogOVTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogOVTra)
    Me.dcN18c7Tra = New DataColumn("N18c7Tra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN18c7Tra)
    Me.dcN23Tra = New DataColumn("N23Tra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN23Tra)
    Me.dcN24Tra = New DataColumn("N24Tra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN24Tra)
    Me.dcN25Tra = New DataColumn("N25Tra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN25Tra)
    Me.dcProvNolImbarTra = New DataColumn("ProvNolImbarTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcProvNolImbarTra)
    Me.dcN16SommeMan = New DataColumn("N16SommeMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN16SommeMan)
    Me.dcN16ContrMan = New DataColumn("N16ContrMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN16ContrMan)
    Me.dcN16IndenMan = New DataColumn("N16IndenMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN16IndenMan)
    Me.dcN16EnasarcoMan = New DataColumn("N16EnasarcoMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN16EnasarcoMan)
    Me.dcN16c1Man = New DataColumn("N16c1Man", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN16c1Man)
    Me.dcN17MutuiAgrMan = New DataColumn("N17MutuiAgrMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17MutuiAgrMan)
    Me.dcN17MutuiAgrNewMan = New DataColumn("N17MutuiAgrNewMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17MutuiAgrNewMan)
    Me.dcN17MutuiImmMan = New DataColumn("N17MutuiImmMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17MutuiImmMan)
    Me.dcN17MutuiManMan = New DataColumn("N17MutuiManMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17MutuiManMan)
    Me.dcN17SpeseMan = New DataColumn("N17SpeseMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17SpeseMan)
    Me.dcN17ErogStudioMan = New DataColumn("N17ErogStudioMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogStudioMan)
    Me.dcN17ErogSpettMan = New DataColumn("N17ErogSpettMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogSpettMan)
    Me.dcN17ErogMusicMan = New DataColumn("N17ErogMusicMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogMusicMan)
    Me.dcN17ErogSoccMan = New DataColumn("N17ErogSoccMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogSoccMan)
    Me.dcN17ErogVeneziaMan = New DataColumn("N17ErogVeneziaMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogVeneziaMan)
    Me.dcN17ErogCalamStraMan = New DataColumn("N17ErogCalamStraMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogCalamStraMan)
    Me.dcN17AltriOneriMan = New DataColumn("N17AltriOneriMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17AltriOneriMan)
    Me.dcN17c10Man = New DataColumn("N17c10Man", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c10Man)
    Me.dcN17c20Man = New DataColumn("N17c20Man", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c20Man)
    Me.dcN17c21Man = New DataColumn("N17c21Man", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c21Man)
    Me.dcN17c22Man = New DataColumn("N17c22Man", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c22Man)
    Me.dcN17c23Man = New DataColumn("N17c23Man", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c23Man)
    Me.dcN17c26Man = New DataColumn("N17c26Man", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17c26Man)
    Me.dcN17ErogONLUSMan = New DataColumn("N17ErogONLUSMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogONLUSMan)
    Me.dcN17ErogOVMan = New DataColumn("N17ErogOVMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogOVMan)
    Me.dcN18c7Man = New DataColumn("N18c7Man", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN18c7Man)
    Me.dcN23Man = New DataColumn("N23Man", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN23Man)
    Me.dcN24Man = New DataColumn("N24Man", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN24Man)
    Me.dcN25Man = New DataColumn("N25Man", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN25Man)
    Me.dcProvNolImbarMan = New DataColumn("ProvNolImbarMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcProvNolImbarMan)
    Me.dcN22c1TR = New DataColumn("N22c1TR", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN22c1TR)
    Me.dcN22c2TR = New DataColumn("N22c2TR", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN22c2TR)
    Me.dcProvNolImbarRF = New DataColumn("ProvNolImbarRF", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcProvNolImbarRF)
    Me.dcPerd_N14_IlliImp = New DataColumn("Perd_N14_IlliImp", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerd_N14_IlliImp)
    Me.dcPerdN14IlliImp_Ires = New DataColumn("PerdN14IlliImp_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcPerdN14IlliImp_Ires)
    Me.dcCalcN14DiPeriodo_Acc = New DataColumn("CalcN14DiPeriodo_Acc", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalcN14DiPeriodo_Acc)
    Me.dcCalcN14Piena_Acc = New DataColumn("CalcN14Piena_Acc", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalcN14Piena_Acc)
    Me.dcCalcN14LavAut_Acc = New DataColumn("CalcN14LavAut_Acc", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalcN14LavAut_Acc)
    Me.dcCalcPerdRHDiCuiIll_Z = New DataColumn("CalcPerdRHDiCuiIll_Z", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalcPerdRHDiCuiIll_Z)
    Me.dcCalcPerdRH_Z = New DataColumn("CalcPerdRH_Z", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalcPerdRH_Z)
    Me.dcForzaQuadroSocNoOp = New DataColumn("ForzaQuadroSocNoOp", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcForzaQuadroSocNoOp.MaxLength = 1
    Me.Columns.Add(dcForzaQuadroSocNoOp)
    Me.dcS11_Impegno = New DataColumn("S11_Impegno", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcS11_Impegno.MaxLength = 1
    Me.Columns.Add(dcS11_Impegno)
    Me.dcS11_SoggNoObblComp = New DataColumn("S11_SoggNoObblComp", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcS11_SoggNoObblComp.MaxLength = 1
    Me.Columns.Add(dcS11_SoggNoObblComp)
    Me.dcS11_Esclusione = New DataColumn("S11_Esclusione", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS11_Esclusione)
    Me.dcS11_CausaDisap = New DataColumn("S11_CausaDisap", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS11_CausaDisap)
    Me.dcS11_SocNonOp = New DataColumn("S11_SocNonOp", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS11_SocNonOp)
    Me.dcS11_Irap = New DataColumn("S11_Irap", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS11_Irap)
    Me.dcS11_IVA = New DataColumn("S11_IVA", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS11_IVA)
    Me.dcS11_CasiPar = New DataColumn("S11_CasiPar", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS11_CasiPar)
    Me.dcAnnoPrec3_GG = New DataColumn("AnnoPrec3_GG", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec3_GG)
    Me.dcAnnoPrec3_Beni = New DataColumn("AnnoPrec3_Beni", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec3_Beni)
    Me.dcAnnoPrec3_ImmA10 = New DataColumn("AnnoPrec3_ImmA10", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec3_ImmA10)
    Me.dcAnnoPrec3_ImmAb = New DataColumn("AnnoPrec3_ImmAb", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec3_ImmAb)
    Me.dcAnnoPrec3_Imm = New DataColumn("AnnoPrec3_Imm", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec3_Imm)
    Me.dcAnnoPrec3_Altre = New DataColumn("AnnoPrec3_Altre", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec3_Altre)
    Me.dcAnnoPrec3_Ricavi = New DataColumn("AnnoPrec3_Ricavi", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec3_Ricavi)
    Me.dcAnnoPrec3_IncRim = New DataColumn("AnnoPrec3_IncRim", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec3_IncRim)
    Me.dcAnnoPrec3_Prov = New DataColumn("AnnoPrec3_Prov", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec3_Prov)
    Me.dcAnnoPrec3_Comuni = New DataColumn("AnnoPrec3_Comuni", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec3_Comuni)
    Me.dcAnnoPrec2_GG = New DataColumn("AnnoPrec2_GG", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec2_GG)
    Me.dcAnnoPrec2_Beni = New DataColumn("AnnoPrec2_Beni", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec2_Beni)
    Me.dcAnnoPrec2_ImmA10 = New DataColumn("AnnoPrec2_ImmA10", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec2_ImmA10)
    Me.dcAnnoPrec2_ImmAb = New DataColumn("AnnoPrec2_ImmAb", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec2_ImmAb)
    Me.dcAnnoPrec2_Imm = New DataColumn("AnnoPrec2_Imm", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec2_Imm)
    Me.dcAnnoPrec2_Altre = New DataColumn("AnnoPrec2_Altre", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec2_Altre)
    Me.dcAnnoPrec2_Ricavi = New DataColumn("AnnoPrec2_Ricavi", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec2_Ricavi)
    Me.dcAnnoPrec2_IncRim = New DataColumn("AnnoPrec2_IncRim", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec2_IncRim)
    Me.dcAnnoPrec2_Prov = New DataColumn("AnnoPrec2_Prov", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec2_Prov)
    Me.dcAnnoPrec2_Comuni = New DataColumn("AnnoPrec2_Comuni", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec2_Comuni)
    Me.dcAnnoPrec_GG = New DataColumn("AnnoPrec_GG", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec_GG)
    Me.dcAnnoPrec_Beni = New DataColumn("AnnoPrec_Beni", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec_Beni)
    Me.dcAnnoPrec_ImmA10 = New DataColumn("AnnoPrec_ImmA10", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec_ImmA10)
    Me.dcAnnoPrec_ImmAb = New DataColumn("AnnoPrec_ImmAb", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec_ImmAb)
    Me.dcAnnoPrec_Imm = New DataColumn("AnnoPrec_Imm", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec_Imm)
    Me.dcAnnoPrec_Altre = New DataColumn("AnnoPrec_Altre", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec_Altre)
    Me.dcAnnoPrec_Ricavi = New DataColumn("AnnoPrec_Ricavi", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec_Ricavi)
    Me.dcAnnoPrec_IncRim = New DataColumn("AnnoPrec_IncRim", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec_IncRim)
    Me.dcAnnoPrec_Prov = New DataColumn("AnnoPrec_Prov", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec_Prov)
    Me.dcAnnoPrec_Comuni = New DataColumn("AnnoPrec_Comuni", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcAnnoPrec_Comuni)
    Me.dcMed_Beni = New DataColumn("Med_Beni", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcMed_Beni)
    Me.dcMed_ImmA10 = New DataColumn("Med_ImmA10", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcMed_ImmA10)
    Me.dcMed_ImmAb = New DataColumn("Med_ImmAb", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcMed_ImmAb)
    Me.dcMed_Imm = New DataColumn("Med_Imm", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcMed_Imm)
    Me.dcMed_Altre = New DataColumn("Med_Altre", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcMed_Altre)
    Me.dcMed_Ricavi = New DataColumn("Med_Ricavi", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcMed_Ricavi)
    Me.dcMed_IncRim = New DataColumn("Med_IncRim", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcMed_IncRim)
    Me.dcMed_Prov = New DataColumn("Med_Prov", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcMed_Prov)
    Me.dcMed_Comuni = New DataColumn("Med_Comuni", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcMed_Comuni)
    Me.dcS12_c1 = New DataColumn("S12_c1", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS12_c1)
    Me.dcS12_c4 = New DataColumn("S12_c4", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS12_c4)
    Me.dcS13_c1 = New DataColumn("S13_c1", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS13_c1)
    Me.dcS13_c4 = New DataColumn("S13_c4", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS13_c4)
    Me.dcS14_c1 = New DataColumn("S14_c1", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS14_c1)
    Me.dcS14_c4 = New DataColumn("S14_c4", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS14_c4)
    Me.dcS15_c1 = New DataColumn("S15_c1", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS15_c1)
    Me.dcS15_c4 = New DataColumn("S15_c4", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS15_c4)
    Me.dcS16_c1 = New DataColumn("S16_c1", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS16_c1)
    Me.dcS16_c4 = New DataColumn("S16_c4", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS16_c4)
    Me.dcS17_c1 = New DataColumn("S17_c1", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS17_c1)
    Me.dcS17_c4 = New DataColumn("S17_c4", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS17_c4)
    Me.dcS18_c2 = New DataColumn("S18_c2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS18_c2)
    Me.dcS18_c3 = New DataColumn("S18_c3", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS18_c3)
    Me.dcS18_c5 = New DataColumn("S18_c5", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS18_c5)
    Me.dcCalS19_DaQuadri = New DataColumn("CalS19_DaQuadri", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCalS19_DaQuadri)
    Me.dcS19_DaQuadri = New DataColumn("S19_DaQuadri", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS19_DaQuadri)
    Me.dcS19_Man = New DataColumn("S19_Man", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS19_Man)
    Me.dcS19_c1 = New DataColumn("S19_c1", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS19_c1)
    Me.dcS19_c2 = New DataColumn("S19_c2", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS19_c2)
    Me.dcS19_c3 = New DataColumn("S19_c3", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS19_c3)
    Me.dcS19_c4 = New DataColumn("S19_c4", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS19_c4)
    Me.dcS20 = New DataColumn("S20", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS20)
    Me.dcSoggOp = New DataColumn("SoggOp", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcSoggOp.MaxLength = 1
    Me.Columns.Add(dcSoggOp)
    Me.dcN1NoAde = New DataColumn("N1NoAde", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN1NoAde)
    Me.dcN2NoAde = New DataColumn("N2NoAde", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN2NoAde)
    Me.dcS18_c5_Ires = New DataColumn("S18_c5_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS18_c5_Ires)
    Me.dcS19_c1_Ires = New DataColumn("S19_c1_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS19_c1_Ires)
    Me.dcS19_c2_Ires = New DataColumn("S19_c2_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS19_c2_Ires)
    Me.dcS19_c3_Ires = New DataColumn("S19_c3_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS19_c3_Ires)
    Me.dcS19_c4_Ires = New DataColumn("S19_c4_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS19_c4_Ires)
    Me.dcS20_Ires = New DataColumn("S20_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS20_Ires)
    Me.dcImpSosDedExRF = New DataColumn("ImpSosDedExRF", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcImpSosDedExRF)
    Me.dcImpSosDedExTra = New DataColumn("ImpSosDedExTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcImpSosDedExTra)
    Me.dcImpSosDedExMan = New DataColumn("ImpSosDedExMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcImpSosDedExMan)
    Me.dcN3DaRE = New DataColumn("N3DaRE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN3DaRE)
    Me.dcN3DaRE_Ires = New DataColumn("N3DaRE_Ires", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN3DaRE_Ires)
    Me.dcN17ErogCalam = New DataColumn("N17ErogCalam", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogCalam)
    Me.dcN17ErogCalamTra = New DataColumn("N17ErogCalamTra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogCalamTra)
    Me.dcN17ErogCalamMan = New DataColumn("N17ErogCalamMan", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN17ErogCalamMan)
    Me.dcNumRighiS45 = New DataColumn("NumRighiS45", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcNumRighiS45)
    Me.dcCI_RedE = New DataColumn("CI_RedE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCI_RedE)
    Me.dcCI_RedF = New DataColumn("CI_RedF", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCI_RedF)
    Me.dcCI_RedG = New DataColumn("CI_RedG", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCI_RedG)
    Me.dcCI_RedD = New DataColumn("CI_RedD", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcCI_RedD)
    Me.dcReddImmEsIVIE = New DataColumn("ReddImmEsIVIE", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcReddImmEsIVIE)
    Me.dcS124DetrTotStartUpc3 = New DataColumn("S124DetrTotStartUpc3", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS124DetrTotStartUpc3)
    Me.dcS124DetrTotPMc4 = New DataColumn("S124DetrTotPMc4", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS124DetrTotPMc4)
    Me.dcImpDaPDS = New DataColumn("ImpDaPDS", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcImpDaPDS)
    Me.dcNumRighiS45c15 = New DataColumn("NumRighiS45c15", GetType(Int16), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcNumRighiS45c15)
    Me.dcS45RecACEInn_Tot = New DataColumn("S45RecACEInn_Tot", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcS45RecACEInn_Tot)
    Me.dcN26DiCui30Tra = New DataColumn("N26DiCui30Tra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN26DiCui30Tra)
    Me.dcN26DiCui60Tra = New DataColumn("N26DiCui60Tra", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcN26DiCui60Tra)
    Me.dcReddImmEsSeq = New DataColumn("ReddImmEsSeq", GetType(Int64), Nothing, System.Data.MappingType.Element)
    Me.Columns.Add(dcReddImmEsSeq)
    Me.dcSys_NumArc = New DataColumn("Sys_NumArc", GetType(String), Nothing, System.Data.MappingType.Element)
    Me.dcSys_NumArc.MaxLength = 3
    Me.Columns.Add(dcSys_NumArc)
    Me.dcSys_Identity = New DataColumn("Sys_Identity", GetType(Int32), Nothing, System.Data.MappingType.Element)
    Me.dcSys_Identity.AllowDBNull = False
    Me.dcSys_Identity.AutoIncrement = True
    Me.dcSys_Identity.AutoIncrementSeed = 1
    Me.dcSys_Identity.AutoIncrementStep = 1
    Me.Columns.Add(dcSys_Identity)
    Me.dcSys_NumDic = New DataColumn("Sys_NumDic", GetType(Int32), Nothing, System.Data.MappingType.Element)
    Me.dcSys_NumDic.AllowDBNull = False
    Me.Columns.Add(dcSys_NumDic)
    Me.Constraints.Add(New System.Data.UniqueConstraint("Uqc750_027", New DataColumn() {dcChiavePadre, dcChiaveCustom, dcSys_NumArc}, True))
    End Sub

#End Region
    End Class
#End Region

End Class

Partial Public Class ds750_Obbligatori
	Inherits DataSetBase
	
	
	Partial Public Class _750_027DataTable
		Inherits DataTableBase
		Implements System.Collections.IEnumerable
		
		
		
		Public ReadOnly Property N16c2Column() As System.Data.DataColumn
			Get
				Return Me.dcN16c2
			End Get
		End Property
		
		Public ReadOnly Property N17MutuiAgrColumn() As System.Data.DataColumn
			Get
				Return Me.dcN17MutuiAgr
			End Get
		End Property
		
		Public ReadOnly Property N17MutuiAgrNewColumn() As System.Data.DataColumn
			Get
				Return Me.dcN17MutuiAgrNew
			End Get
		End Property
		
		Public ReadOnly Property N17MutuiImmColumn() As System.Data.DataColumn
			Get
				Return Me.dcN17MutuiImm
			End Get
		End Property
		
		Public ReadOnly Property N17MutuiManColumn() As System.Data.DataColumn
			Get
				Return Me.dcN17MutuiMan
			End Get
		End Property
		
		Public ReadOnly Property N17SpeseColumn() As System.Data.DataColumn
			Get
				Return Me.dcN17Spese
			End Get
		End Property
		
		Public ReadOnly Property N17ErogStudioColumn() As System.Data.DataColumn
			Get
				Return Me.dcN17ErogStudio
			End Get
		End Property
		
		Public ReadOnly Property N17ErogSpettColumn() As System.Data.DataColumn
			Get
				Return Me.dcN17ErogSpett
			End Get
		End Property
		
		Public ReadOnly Property N17ErogMusicColumn() As System.Data.DataColumn
			Get
				Return Me.dcN17ErogMusic
			End Get
		End Property
		
		Public ReadOnly Property N17ErogSoccColumn() As System.Data.DataColumn
			Get
				Return Me.dcN17ErogSocc
			End Get
		End Property
		
		Public ReadOnly Property N17ErogVeneziaColumn() As System.Data.DataColumn
			Get
				Return Me.dcN17ErogVenezia
			End Get
		End Property
		
		Public ReadOnly Property N17ErogCalamStraordColumn() As System.Data.DataColumn
			Get
				Return Me.dcN17ErogCalamStraord
			End Get
		End Property
		
		Public ReadOnly Property N17AltriOneriColumn() As System.Data.DataColumn
			Get
				Return Me.dcN17AltriOneri
			End Get
		End Property
		
		Public ReadOnly Property N17VerdeColumn() As System.Data.DataColumn
			Get
				Return Me.dcN17Verde
			End Get
		End Property
		
		Public ReadOnly Property N17VerdeCondColumn() As System.Data.DataColumn
			Get
				Return Me.dcN17VerdeCond
			End Get
		End Property
		
		Public ReadOnly Property N17ErogONLUSColumn() As System.Data.DataColumn
			Get
				Return Me.dcN17ErogONLUS
			End Get
		End Property
		
		Public ReadOnly Property N17ErogOVColumn() As System.Data.DataColumn
			Get
				Return Me.dcN17ErogOV
			End Get
		End Property
		
		Public ReadOnly Property N17c1Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c1
			End Get
		End Property
		
		Public ReadOnly Property N17c2Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c2
			End Get
		End Property
		
		Public ReadOnly Property N17c3Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c3
			End Get
		End Property
		
		Public ReadOnly Property N17c4Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c4
			End Get
		End Property
		
		Public ReadOnly Property N17c5Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c5
			End Get
		End Property
		
		Public ReadOnly Property N17c6Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c6
			End Get
		End Property
		
		Public ReadOnly Property N17c7Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c7
			End Get
		End Property
		
		Public ReadOnly Property N17c8Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c8
			End Get
		End Property
		
		Public ReadOnly Property N17c9Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c9
			End Get
		End Property
		
		Public ReadOnly Property N17c10Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c10
			End Get
		End Property
		
		Public ReadOnly Property N17c11Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c11
			End Get
		End Property
		
		Public ReadOnly Property N17c12Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c12
			End Get
		End Property
		
		Public ReadOnly Property N17c13Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c13
			End Get
		End Property
		
		Public ReadOnly Property N17c14Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c14
			End Get
		End Property
		
		Public ReadOnly Property N17c15Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c15
			End Get
		End Property
		
		Public ReadOnly Property N17c16Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c16
			End Get
		End Property
		
		Public ReadOnly Property N17c17Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c17
			End Get
		End Property
		
		Public ReadOnly Property N17c18Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c18
			End Get
		End Property
		
		Public ReadOnly Property N17c19Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c19
			End Get
		End Property
		
		Public ReadOnly Property NumModRN17_11_19AColumn() As System.Data.DataColumn
			Get
				Return Me.dcNumModRN17_11_19A
			End Get
		End Property
		
		Public ReadOnly Property N17c20Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c20
			End Get
		End Property
		
		Public ReadOnly Property N17c21Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c21
			End Get
		End Property
		
		Public ReadOnly Property N17c22Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c22
			End Get
		End Property
		
		Public ReadOnly Property N17c23Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c23
			End Get
		End Property
		
		Public ReadOnly Property N17c24Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c24
			End Get
		End Property
		
		Public ReadOnly Property NumModRN17_24_24CColumn() As System.Data.DataColumn
			Get
				Return Me.dcNumModRN17_24_24C
			End Get
		End Property
		
		Public ReadOnly Property N17c25Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c25
			End Get
		End Property
		
		Public ReadOnly Property N17c26Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c26
			End Get
		End Property
		
		Public ReadOnly Property N17c27Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c27
			End Get
		End Property
		
		Public ReadOnly Property N17c28Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c28
			End Get
		End Property
		
		Public ReadOnly Property N17c29Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c29
			End Get
		End Property
		
		Public ReadOnly Property N17c30Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c30
			End Get
		End Property
		
		Public ReadOnly Property N17c31Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c31
			End Get
		End Property
		
		Public ReadOnly Property N17c32Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c32
			End Get
		End Property
		
		Public ReadOnly Property N17c33Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c33
			End Get
		End Property
		
		Public ReadOnly Property N17c34Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c34
			End Get
		End Property
		
		Public ReadOnly Property N17c35Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c35
			End Get
		End Property
		
		Public ReadOnly Property NumModRN17_33_35AColumn() As System.Data.DataColumn
			Get
				Return Me.dcNumModRN17_33_35A
			End Get
		End Property
		
		Public ReadOnly Property N17c36Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c36
			End Get
		End Property
		
		Public ReadOnly Property N17c37Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c37
			End Get
		End Property
		
		Public ReadOnly Property N17c38Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c38
			End Get
		End Property
		
		Public ReadOnly Property N17c39Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c39
			End Get
		End Property
		
		Public ReadOnly Property N17c40Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c40
			End Get
		End Property
		
		Public ReadOnly Property N17c41Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c41
			End Get
		End Property
		
		Public ReadOnly Property N17c42Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c42
			End Get
		End Property
		
		Public ReadOnly Property N17c43Column() As System.Data.DataColumn
			Get
				Return Me.dcN17c43
			End Get
		End Property
		
		Public ReadOnly Property N19c1Column() As System.Data.DataColumn
			Get
				Return Me.dcN19c1
			End Get
		End Property
		
		Public ReadOnly Property N19c2Column() As System.Data.DataColumn
			Get
				Return Me.dcN19c2
			End Get
		End Property
		
		Public ReadOnly Property N19c3Column() As System.Data.DataColumn
			Get
				Return Me.dcN19c3
			End Get
		End Property
		
		Public ReadOnly Property N19c4Column() As System.Data.DataColumn
			Get
				Return Me.dcN19c4
			End Get
		End Property
		
		Public ReadOnly Property N19c5Column() As System.Data.DataColumn
			Get
				Return Me.dcN19c5
			End Get
		End Property
		
		Public ReadOnly Property N19c6Column() As System.Data.DataColumn
			Get
				Return Me.dcN19c6
			End Get
		End Property
		
		Public ReadOnly Property N20c1Column() As System.Data.DataColumn
			Get
				Return Me.dcN20c1
			End Get
		End Property
		
		Public ReadOnly Property N20c2Column() As System.Data.DataColumn
			Get
				Return Me.dcN20c2
			End Get
		End Property
		
		Public ReadOnly Property N20c3Column() As System.Data.DataColumn
			Get
				Return Me.dcN20c3
			End Get
		End Property
		
		Public ReadOnly Property N20c4Column() As System.Data.DataColumn
			Get
				Return Me.dcN20c4
			End Get
		End Property
		
		Public ReadOnly Property N20c5Column() As System.Data.DataColumn
			Get
				Return Me.dcN20c5
			End Get
		End Property
		
		Public ReadOnly Property N20c6Column() As System.Data.DataColumn
			Get
				Return Me.dcN20c6
			End Get
		End Property
		
		Public ReadOnly Property N21Column() As System.Data.DataColumn
			Get
				Return Me.dcN21
			End Get
		End Property
		
		Public ReadOnly Property N21c2Column() As System.Data.DataColumn
			Get
				Return Me.dcN21c2
			End Get
		End Property
		
		Public ReadOnly Property N23Column() As System.Data.DataColumn
			Get
				Return Me.dcN23
			End Get
		End Property
		
		Public ReadOnly Property N24Column() As System.Data.DataColumn
			Get
				Return Me.dcN24
			End Get
		End Property
		
		Public ReadOnly Property N25Column() As System.Data.DataColumn
			Get
				Return Me.dcN25
			End Get
		End Property
		
		Public ReadOnly Property N26c1Column() As System.Data.DataColumn
			Get
				Return Me.dcN26c1
			End Get
		End Property
		
		Public ReadOnly Property N26c2Column() As System.Data.DataColumn
			Get
				Return Me.dcN26c2
			End Get
		End Property
		
		Public ReadOnly Property N26c3Column() As System.Data.DataColumn
			Get
				Return Me.dcN26c3
			End Get
		End Property
		
		Public ReadOnly Property N26c4_DaSPColumn() As System.Data.DataColumn
			Get
				Return Me.dcN26c4_DaSP
			End Get
		End Property
		
		Public ReadOnly Property N26c4_AltriColumn() As System.Data.DataColumn
			Get
				Return Me.dcN26c4_Altri
			End Get
		End Property
		
		Public ReadOnly Property N26c4Column() As System.Data.DataColumn
			Get
				Return Me.dcN26c4
			End Get
		End Property
		
		Public ReadOnly Property N26c5Column() As System.Data.DataColumn
			Get
				Return Me.dcN26c5
			End Get
		End Property
		
		Public ReadOnly Property N26DiCui60Column() As System.Data.DataColumn
			Get
				Return Me.dcN26DiCui60
			End Get
		End Property
		
		Public ReadOnly Property N26DiCui30Column() As System.Data.DataColumn
			Get
				Return Me.dcN26DiCui30
			End Get
		End Property
		
		Public ReadOnly Property N26c6Column() As System.Data.DataColumn
			Get
				Return Me.dcN26c6
			End Get
		End Property
		
		Public ReadOnly Property N26c7Column() As System.Data.DataColumn
			Get
				Return Me.dcN26c7
			End Get
		End Property
		
		Public ReadOnly Property NumRighiS41Column() As System.Data.DataColumn
			Get
				Return Me.dcNumRighiS41
			End Get
		End Property
		
		Public ReadOnly Property S41TotRitColumn() As System.Data.DataColumn
			Get
				Return Me.dcS41TotRit
			End Get
		End Property
		
		Public ReadOnly Property DedAceCredDaRestColumn() As System.Data.DataColumn
			Get
				Return Me.dcDedAceCredDaRest
			End Get
		End Property
		
		Public ReadOnly Property DedAceSpettanteColumn() As System.Data.DataColumn
			Get
				Return Me.dcDedAceSpettante
			End Get
		End Property
		
		Public ReadOnly Property DedAceResDichOldColumn() As System.Data.DataColumn
			Get
				Return Me.dcDedAceResDichOld
			End Get
		End Property
		
		Public ReadOnly Property DedAceResPrecDich_FColumn() As System.Data.DataColumn
			Get
				Return Me.dcDedAceResPrecDich_F
			End Get
		End Property
		
		Public ReadOnly Property DedAceResPrecDichColumn() As System.Data.DataColumn
			Get
				Return Me.dcDedAceResPrecDich
			End Get
		End Property
		
		Public ReadOnly Property DedAceRicevutoColumn() As System.Data.DataColumn
			Get
				Return Me.dcDedAceRicevuto
			End Get
		End Property
		
		Public ReadOnly Property DedAceCompensatoColumn() As System.Data.DataColumn
			Get
				Return Me.dcDedAceCompensato
			End Get
		End Property
		
		Public ReadOnly Property DedAceAttribuitoColumn() As System.Data.DataColumn
			Get
				Return Me.dcDedAceAttribuito
			End Get
		End Property
		
		Public ReadOnly Property DedAceCedutoColumn() As System.Data.DataColumn
			Get
				Return Me.dcDedAceCeduto
			End Get
		End Property
		
		Public ReadOnly Property DedAceRimborsoColumn() As System.Data.DataColumn
			Get
				Return Me.dcDedAceRimborso
			End Get
		End Property
		
		Public ReadOnly Property DedAceTraspConsColumn() As System.Data.DataColumn
			Get
				Return Me.dcDedAceTraspCons
			End Get
		End Property
		
		Public ReadOnly Property DedAceResiduoColumn() As System.Data.DataColumn
			Get
				Return Me.dcDedAceResiduo
			End Get
		End Property
		
		Public ReadOnly Property DedAceRiversatoColumn() As System.Data.DataColumn
			Get
				Return Me.dcDedAceRiversato
			End Get
		End Property
		
		Public ReadOnly Property S45IncrColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45Incr
			End Get
		End Property
		
		Public ReadOnly Property S45DecrColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45Decr
			End Get
		End Property
		
		Public ReadOnly Property S45RidColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45Rid
			End Get
		End Property
		
		Public ReadOnly Property S45DiffColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45Diff
			End Get
		End Property
		
		Public ReadOnly Property S45PatrNettoCalcColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45PatrNettoCalc
			End Get
		End Property
		
		Public ReadOnly Property S45PatrNettoColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45PatrNetto
			End Get
		End Property
		
		Public ReadOnly Property S45FlagColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45Flag
			End Get
		End Property
		
		Public ReadOnly Property S45GGColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45GG
			End Get
		End Property
		
		Public ReadOnly Property S45MinImpColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45MinImp
			End Get
		End Property
		
		Public ReadOnly Property S45RendColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45Rend
			End Get
		End Property
		
		Public ReadOnly Property S45DaRVColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45DaRV
			End Get
		End Property
		
		Public ReadOnly Property S45TotRendAttrColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45TotRendAttr
			End Get
		End Property
		
		Public ReadOnly Property S45RendTotColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45RendTot
			End Get
		End Property
		
		Public ReadOnly Property S45EccCreIrapColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45EccCreIrap
			End Get
		End Property
		
		Public ReadOnly Property S45EccAttrColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45EccAttr
			End Get
		End Property
		
		Public ReadOnly Property S45RecACEInnColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45RecACEInn
			End Get
		End Property
		
		Public ReadOnly Property S45ParIvaColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45ParIva
			End Get
		End Property
		
		Public ReadOnly Property S46c1Column() As System.Data.DataColumn
			Get
				Return Me.dcS46c1
			End Get
		End Property
		
		Public ReadOnly Property S46c2Column() As System.Data.DataColumn
			Get
				Return Me.dcS46c2
			End Get
		End Property
		
		Public ReadOnly Property S46c3Column() As System.Data.DataColumn
			Get
				Return Me.dcS46c3
			End Get
		End Property
		
		Public ReadOnly Property S46c4Column() As System.Data.DataColumn
			Get
				Return Me.dcS46c4
			End Get
		End Property
		
		Public ReadOnly Property S46c5Column() As System.Data.DataColumn
			Get
				Return Me.dcS46c5
			End Get
		End Property
		
		Public ReadOnly Property S46c6Column() As System.Data.DataColumn
			Get
				Return Me.dcS46c6
			End Get
		End Property
		
		Public ReadOnly Property S46c7Column() As System.Data.DataColumn
			Get
				Return Me.dcS46c7
			End Get
		End Property
		
		Public ReadOnly Property S46c8Column() As System.Data.DataColumn
			Get
				Return Me.dcS46c8
			End Get
		End Property
		
		Public ReadOnly Property S46c9Column() As System.Data.DataColumn
			Get
				Return Me.dcS46c9
			End Get
		End Property
		
		Public ReadOnly Property S46c10Column() As System.Data.DataColumn
			Get
				Return Me.dcS46c10
			End Get
		End Property
		
		Public ReadOnly Property S46c11Column() As System.Data.DataColumn
			Get
				Return Me.dcS46c11
			End Get
		End Property
		
		Public ReadOnly Property RJ_DedACEColumn() As System.Data.DataColumn
			Get
				Return Me.dcRJ_DedACE
			End Get
		End Property
		
		Public ReadOnly Property RF_DedACEColumn() As System.Data.DataColumn
			Get
				Return Me.dcRF_DedACE
			End Get
		End Property
		
		Public ReadOnly Property RG_DedACEColumn() As System.Data.DataColumn
			Get
				Return Me.dcRG_DedACE
			End Get
		End Property
		
		Public ReadOnly Property RH_DedACEColumn() As System.Data.DataColumn
			Get
				Return Me.dcRH_DedACE
			End Get
		End Property
		
		Public ReadOnly Property RD_DedACEColumn() As System.Data.DataColumn
			Get
				Return Me.dcRD_DedACE
			End Get
		End Property
		
		Public ReadOnly Property RJ_ACEColumn() As System.Data.DataColumn
			Get
				Return Me.dcRJ_ACE
			End Get
		End Property
		
		Public ReadOnly Property RF_ACEColumn() As System.Data.DataColumn
			Get
				Return Me.dcRF_ACE
			End Get
		End Property
		
		Public ReadOnly Property RG_ACEColumn() As System.Data.DataColumn
			Get
				Return Me.dcRG_ACE
			End Get
		End Property
		
		Public ReadOnly Property RH_ACEColumn() As System.Data.DataColumn
			Get
				Return Me.dcRH_ACE
			End Get
		End Property
		
		Public ReadOnly Property RD_ACEColumn() As System.Data.DataColumn
			Get
				Return Me.dcRD_ACE
			End Get
		End Property
		
		Public ReadOnly Property TotUtilColumn() As System.Data.DataColumn
			Get
				Return Me.dcTotUtil
			End Get
		End Property
		
		Public ReadOnly Property Residuo_ACEColumn() As System.Data.DataColumn
			Get
				Return Me.dcResiduo_ACE
			End Get
		End Property
		
		Public ReadOnly Property NumModStartupColumn() As System.Data.DataColumn
			Get
				Return Me.dcNumModStartup
			End Get
		End Property
		
		Public ReadOnly Property S124DetrTotStartUpColumn() As System.Data.DataColumn
			Get
				Return Me.dcS124DetrTotStartUp
			End Get
		End Property
		
		Public ReadOnly Property S124DetrTotPMColumn() As System.Data.DataColumn
			Get
				Return Me.dcS124DetrTotPM
			End Get
		End Property
		
		Public ReadOnly Property S124TotInvColumn() As System.Data.DataColumn
			Get
				Return Me.dcS124TotInv
			End Get
		End Property
		
		Public ReadOnly Property S124Column() As System.Data.DataColumn
			Get
				Return Me.dcS124
			End Get
		End Property
		
		Public ReadOnly Property RF_ZColumn() As System.Data.DataColumn
			Get
				Return Me.dcRF_Z
			End Get
		End Property
		
		Public ReadOnly Property RG_ZColumn() As System.Data.DataColumn
			Get
				Return Me.dcRG_Z
			End Get
		End Property
		
		Public ReadOnly Property DiCuiIll_ZColumn() As System.Data.DataColumn
			Get
				Return Me.dcDiCuiIll_Z
			End Get
		End Property
		
		Public ReadOnly Property RH11_ZColumn() As System.Data.DataColumn
			Get
				Return Me.dcRH11_Z
			End Get
		End Property
		
		Public ReadOnly Property NumModZoneFrancheColumn() As System.Data.DataColumn
			Get
				Return Me.dcNumModZoneFranche
			End Get
		End Property
		
		Public ReadOnly Property ReddEsRF_ZColumn() As System.Data.DataColumn
			Get
				Return Me.dcReddEsRF_Z
			End Get
		End Property
		
		Public ReadOnly Property ReddEsRG_ZColumn() As System.Data.DataColumn
			Get
				Return Me.dcReddEsRG_Z
			End Get
		End Property
		
		Public ReadOnly Property ReddEsRH_ZColumn() As System.Data.DataColumn
			Get
				Return Me.dcReddEsRH_Z
			End Get
		End Property
		
		Public ReadOnly Property ReddEsRE_ZColumn() As System.Data.DataColumn
			Get
				Return Me.dcReddEsRE_Z
			End Get
		End Property
		
		Public ReadOnly Property PerdRF_ZColumn() As System.Data.DataColumn
			Get
				Return Me.dcPerdRF_Z
			End Get
		End Property
		
		Public ReadOnly Property PerdRG_ZColumn() As System.Data.DataColumn
			Get
				Return Me.dcPerdRG_Z
			End Get
		End Property
		
		Public ReadOnly Property PerdRH_ZColumn() As System.Data.DataColumn
			Get
				Return Me.dcPerdRH_Z
			End Get
		End Property
		
		Public ReadOnly Property PerdREColumn() As System.Data.DataColumn
			Get
				Return Me.dcPerdRE
			End Get
		End Property
		
		Public ReadOnly Property PerdRHDiCuiIll_ZColumn() As System.Data.DataColumn
			Get
				Return Me.dcPerdRHDiCuiIll_Z
			End Get
		End Property
		
		Public ReadOnly Property S134TraspStradaColumn() As System.Data.DataColumn
			Get
				Return Me.dcS134TraspStrada
			End Get
		End Property
		
		Public ReadOnly Property S134LimDedColumn() As System.Data.DataColumn
			Get
				Return Me.dcS134LimDed
			End Get
		End Property
		
		Public ReadOnly Property S134TotDipColumn() As System.Data.DataColumn
			Get
				Return Me.dcS134TotDip
			End Get
		End Property
		
		Public ReadOnly Property S134GGColumn() As System.Data.DataColumn
			Get
				Return Me.dcS134GG
			End Get
		End Property
		
		Public ReadOnly Property S134LimMaxDedColumn() As System.Data.DataColumn
			Get
				Return Me.dcS134LimMaxDed
			End Get
		End Property
		
		Public ReadOnly Property S134TotRedEsFruitoColumn() As System.Data.DataColumn
			Get
				Return Me.dcS134TotRedEsFruito
			End Get
		End Property
		
		Public ReadOnly Property S134LimMaxDedResColumn() As System.Data.DataColumn
			Get
				Return Me.dcS134LimMaxDedRes
			End Get
		End Property
		
		Public ReadOnly Property S411Column() As System.Data.DataColumn
			Get
				Return Me.dcS411
			End Get
		End Property
		
		Public ReadOnly Property Calc_EsteroColumn() As System.Data.DataColumn
			Get
				Return Me.dcCalc_Estero
			End Get
		End Property
		
		Public ReadOnly Property R1_AnnoColumn() As System.Data.DataColumn
			Get
				Return Me.dcR1_Anno
			End Get
		End Property
		
		Public ReadOnly Property R1_CodEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR1_CodEst
			End Get
		End Property
		
		Public ReadOnly Property R1_RedEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR1_RedEst
			End Get
		End Property
		
		Public ReadOnly Property R1_ImpEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR1_ImpEst
			End Get
		End Property
		
		Public ReadOnly Property R1_FigEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR1_FigEst
			End Get
		End Property
		
		Public ReadOnly Property R1_ImpFigColumn() As System.Data.DataColumn
			Get
				Return Me.dcR1_ImpFig
			End Get
		End Property
		
		Public ReadOnly Property R1_QuaRifEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR1_QuaRifEst
			End Get
		End Property
		
		Public ReadOnly Property R2_AnnoColumn() As System.Data.DataColumn
			Get
				Return Me.dcR2_Anno
			End Get
		End Property
		
		Public ReadOnly Property R2_CodEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR2_CodEst
			End Get
		End Property
		
		Public ReadOnly Property R2_RedEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR2_RedEst
			End Get
		End Property
		
		Public ReadOnly Property R2_ImpEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR2_ImpEst
			End Get
		End Property
		
		Public ReadOnly Property R2_FigEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR2_FigEst
			End Get
		End Property
		
		Public ReadOnly Property R2_ImpFigColumn() As System.Data.DataColumn
			Get
				Return Me.dcR2_ImpFig
			End Get
		End Property
		
		Public ReadOnly Property R2_QuaRifEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR2_QuaRifEst
			End Get
		End Property
		
		Public ReadOnly Property R3_AnnoColumn() As System.Data.DataColumn
			Get
				Return Me.dcR3_Anno
			End Get
		End Property
		
		Public ReadOnly Property R3_CodEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR3_CodEst
			End Get
		End Property
		
		Public ReadOnly Property R3_RedEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR3_RedEst
			End Get
		End Property
		
		Public ReadOnly Property R3_ImpEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR3_ImpEst
			End Get
		End Property
		
		Public ReadOnly Property R3_FigEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR3_FigEst
			End Get
		End Property
		
		Public ReadOnly Property R3_ImpFigColumn() As System.Data.DataColumn
			Get
				Return Me.dcR3_ImpFig
			End Get
		End Property
		
		Public ReadOnly Property R3_QuaRifEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR3_QuaRifEst
			End Get
		End Property
		
		Public ReadOnly Property R4_AnnoColumn() As System.Data.DataColumn
			Get
				Return Me.dcR4_Anno
			End Get
		End Property
		
		Public ReadOnly Property R4_CodEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR4_CodEst
			End Get
		End Property
		
		Public ReadOnly Property R4_RedEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR4_RedEst
			End Get
		End Property
		
		Public ReadOnly Property R4_ImpEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR4_ImpEst
			End Get
		End Property
		
		Public ReadOnly Property R4_FigEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR4_FigEst
			End Get
		End Property
		
		Public ReadOnly Property R4_ImpFigColumn() As System.Data.DataColumn
			Get
				Return Me.dcR4_ImpFig
			End Get
		End Property
		
		Public ReadOnly Property R4_QuaRifEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcR4_QuaRifEst
			End Get
		End Property
		
		Public ReadOnly Property TotRedEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcTotRedEst
			End Get
		End Property
		
		Public ReadOnly Property TotImpEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcTotImpEst
			End Get
		End Property
		
		Public ReadOnly Property TotFigEstColumn() As System.Data.DataColumn
			Get
				Return Me.dcTotFigEst
			End Get
		End Property
		
		Public ReadOnly Property TotImpFigColumn() As System.Data.DataColumn
			Get
				Return Me.dcTotImpFig
			End Get
		End Property
		
		Public ReadOnly Property RipRMColumn() As System.Data.DataColumn
			Get
				Return Me.dcRipRM
			End Get
		End Property
		
		Public ReadOnly Property R1_CodFisContColumn() As System.Data.DataColumn
			Get
				Return Me.dcR1_CodFisCont
			End Get
		End Property
		
		Public ReadOnly Property R1_Denom1Column() As System.Data.DataColumn
			Get
				Return Me.dcR1_Denom1
			End Get
		End Property
		
		Public ReadOnly Property R1_SoggNoResColumn() As System.Data.DataColumn
			Get
				Return Me.dcR1_SoggNoRes
			End Get
		End Property
		
		Public ReadOnly Property R1_RedditoColumn() As System.Data.DataColumn
			Get
				Return Me.dcR1_Reddito
			End Get
		End Property
		
		Public ReadOnly Property R1_ImpEstCorrColumn() As System.Data.DataColumn
			Get
				Return Me.dcR1_ImpEstCorr
			End Get
		End Property
		
		Public ReadOnly Property R1_ImpEstPrecColumn() As System.Data.DataColumn
			Get
				Return Me.dcR1_ImpEstPrec
			End Get
		End Property
		
		Public ReadOnly Property R1_UtiDistrColumn() As System.Data.DataColumn
			Get
				Return Me.dcR1_UtiDistr
			End Get
		End Property
		
		Public ReadOnly Property R1_ImpostaColumn() As System.Data.DataColumn
			Get
				Return Me.dcR1_Imposta
			End Get
		End Property
		
		Public ReadOnly Property R1_QuaRifColumn() As System.Data.DataColumn
			Get
				Return Me.dcR1_QuaRif
			End Get
		End Property
		
		Public ReadOnly Property R2_CodFisContColumn() As System.Data.DataColumn
			Get
				Return Me.dcR2_CodFisCont
			End Get
		End Property
		
		Public ReadOnly Property R2_Denom1Column() As System.Data.DataColumn
			Get
				Return Me.dcR2_Denom1
			End Get
		End Property
		
		Public ReadOnly Property R2_SoggNoResColumn() As System.Data.DataColumn
			Get
				Return Me.dcR2_SoggNoRes
			End Get
		End Property
		
		Public ReadOnly Property R2_RedditoColumn() As System.Data.DataColumn
			Get
				Return Me.dcR2_Reddito
			End Get
		End Property
		
		Public ReadOnly Property R2_ImpEstCorrColumn() As System.Data.DataColumn
			Get
				Return Me.dcR2_ImpEstCorr
			End Get
		End Property
		
		Public ReadOnly Property R2_ImpEstPrecColumn() As System.Data.DataColumn
			Get
				Return Me.dcR2_ImpEstPrec
			End Get
		End Property
		
		Public ReadOnly Property R2_UtiDistrColumn() As System.Data.DataColumn
			Get
				Return Me.dcR2_UtiDistr
			End Get
		End Property
		
		Public ReadOnly Property R2_ImpostaColumn() As System.Data.DataColumn
			Get
				Return Me.dcR2_Imposta
			End Get
		End Property
		
		Public ReadOnly Property R2_QuaRifColumn() As System.Data.DataColumn
			Get
				Return Me.dcR2_QuaRif
			End Get
		End Property
		
		Public ReadOnly Property R3_CodFisContColumn() As System.Data.DataColumn
			Get
				Return Me.dcR3_CodFisCont
			End Get
		End Property
		
		Public ReadOnly Property R3_Denom1Column() As System.Data.DataColumn
			Get
				Return Me.dcR3_Denom1
			End Get
		End Property
		
		Public ReadOnly Property R3_SoggNoResColumn() As System.Data.DataColumn
			Get
				Return Me.dcR3_SoggNoRes
			End Get
		End Property
		
		Public ReadOnly Property R3_RedditoColumn() As System.Data.DataColumn
			Get
				Return Me.dcR3_Reddito
			End Get
		End Property
		
		Public ReadOnly Property R3_ImpEstCorrColumn() As System.Data.DataColumn
			Get
				Return Me.dcR3_ImpEstCorr
			End Get
		End Property
		
		Public ReadOnly Property R3_ImpEstPrecColumn() As System.Data.DataColumn
			Get
				Return Me.dcR3_ImpEstPrec
			End Get
		End Property
		
		Public ReadOnly Property R3_UtiDistrColumn() As System.Data.DataColumn
			Get
				Return Me.dcR3_UtiDistr
			End Get
		End Property
		
		Public ReadOnly Property R3_ImpostaColumn() As System.Data.DataColumn
			Get
				Return Me.dcR3_Imposta
			End Get
		End Property
		
		Public ReadOnly Property R3_QuaRifColumn() As System.Data.DataColumn
			Get
				Return Me.dcR3_QuaRif
			End Get
		End Property
		
		Public ReadOnly Property R4_CodFisContColumn() As System.Data.DataColumn
			Get
				Return Me.dcR4_CodFisCont
			End Get
		End Property
		
		Public ReadOnly Property R4_Denom1Column() As System.Data.DataColumn
			Get
				Return Me.dcR4_Denom1
			End Get
		End Property
		
		Public ReadOnly Property R4_SoggNoResColumn() As System.Data.DataColumn
			Get
				Return Me.dcR4_SoggNoRes
			End Get
		End Property
		
		Public ReadOnly Property R4_RedditoColumn() As System.Data.DataColumn
			Get
				Return Me.dcR4_Reddito
			End Get
		End Property
		
		Public ReadOnly Property R4_ImpEstCorrColumn() As System.Data.DataColumn
			Get
				Return Me.dcR4_ImpEstCorr
			End Get
		End Property
		
		Public ReadOnly Property R4_ImpEstPrecColumn() As System.Data.DataColumn
			Get
				Return Me.dcR4_ImpEstPrec
			End Get
		End Property
		
		Public ReadOnly Property R4_UtiDistrColumn() As System.Data.DataColumn
			Get
				Return Me.dcR4_UtiDistr
			End Get
		End Property
		
		Public ReadOnly Property R4_ImpostaColumn() As System.Data.DataColumn
			Get
				Return Me.dcR4_Imposta
			End Get
		End Property
		
		Public ReadOnly Property R4_QuaRifColumn() As System.Data.DataColumn
			Get
				Return Me.dcR4_QuaRif
			End Get
		End Property
		
		Public ReadOnly Property ReddMinRidRFColumn() As System.Data.DataColumn
			Get
				Return Me.dcReddMinRidRF
			End Get
		End Property
		
		Public ReadOnly Property ReddMinRidRGColumn() As System.Data.DataColumn
			Get
				Return Me.dcReddMinRidRG
			End Get
		End Property
		
		Public ReadOnly Property ReddMinRidRHColumn() As System.Data.DataColumn
			Get
				Return Me.dcReddMinRidRH
			End Get
		End Property
		
		Public ReadOnly Property ReddMinRidTOTColumn() As System.Data.DataColumn
			Get
				Return Me.dcReddMinRidTOT
			End Get
		End Property
		
		Public ReadOnly Property N14DaRGPerd_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcN14DaRGPerd_Ires
			End Get
		End Property
		
		Public ReadOnly Property N14DaRFPerd_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcN14DaRFPerd_Ires
			End Get
		End Property
		
		Public ReadOnly Property N14DaRFPerdIll_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcN14DaRFPerdIll_Ires
			End Get
		End Property
		
		Public ReadOnly Property N14DaRD15Perd_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcN14DaRD15Perd_Ires
			End Get
		End Property
		
		Public ReadOnly Property N14DaRF64Perd_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcN14DaRF64Perd_Ires
			End Get
		End Property
		
		Public ReadOnly Property N14DaRG32Perd_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcN14DaRG32Perd_Ires
			End Get
		End Property
		
		Public ReadOnly Property N14DaRH10Perd_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcN14DaRH10Perd_Ires
			End Get
		End Property
		
		Public ReadOnly Property N14DiPeriodo_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcN14DiPeriodo_Ires
			End Get
		End Property
		
		Public ReadOnly Property N14Piena_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcN14Piena_Ires
			End Get
		End Property
		
		Public ReadOnly Property N14LavAut_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcN14LavAut_Ires
			End Get
		End Property
		
		Public ReadOnly Property S45ReddImpr_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45ReddImpr_Ires
			End Get
		End Property
		
		Public ReadOnly Property S45RendUt_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45RendUt_Ires
			End Get
		End Property
		
		Public ReadOnly Property S45EccCreIrap_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45EccCreIrap_Ires
			End Get
		End Property
		
		Public ReadOnly Property S45EccAttr_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcS45EccAttr_Ires
			End Get
		End Property
		
		Public ReadOnly Property RJ_DedACE_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcRJ_DedACE_Ires
			End Get
		End Property
		
		Public ReadOnly Property RF_DedACE_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcRF_DedACE_Ires
			End Get
		End Property
		
		Public ReadOnly Property RG_DedACE_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcRG_DedACE_Ires
			End Get
		End Property
		
		Public ReadOnly Property RH_DedACE_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcRH_DedACE_Ires
			End Get
		End Property
		
		Public ReadOnly Property RD_DedACE_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcRD_DedACE_Ires
			End Get
		End Property
		
		Public ReadOnly Property RJ_ACE_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcRJ_ACE_Ires
			End Get
		End Property
		
		Public ReadOnly Property RF_ACE_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcRF_ACE_Ires
			End Get
		End Property
		
		Public ReadOnly Property RG_ACE_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcRG_ACE_Ires
			End Get
		End Property
		
		Public ReadOnly Property RH_ACE_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcRH_ACE_Ires
			End Get
		End Property
		
		Public ReadOnly Property RD_ACE_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcRD_ACE_Ires
			End Get
		End Property
		
		Public ReadOnly Property TotUtil_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcTotUtil_Ires
			End Get
		End Property
		
		Public ReadOnly Property Residuo_ACE_IresColumn() As System.Data.DataColumn
			Get
				Return Me.dcResiduo_ACE_Ires
			End Get
		End Property
		
		Public ReadOnly Property S11_ProvenienzaColumn() As System.Data.DataColumn
			Get
				Return Me.dcS11_Provenienza
			End Get
		End Property
	End Class
	
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_027 As _750_027DataTable
        
        Public Property N5ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N5ReddPerdColumn), Me.dt750_027.N5ReddPerdColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N5ReddPerdColumn), value, Me.dt750_027.N5ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N5ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N5ReddPerdColumn), Me.dt750_027.N5ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N5RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N5RitAccColumn), Me.dt750_027.N5RitAccColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N5RitAccColumn), value, Me.dt750_027.N5RitAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N5RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N5RitAccColumn), Me.dt750_027.N5RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N6ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N6ReddPerdColumn), Me.dt750_027.N6ReddPerdColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N6ReddPerdColumn), value, Me.dt750_027.N6ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N6ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N6ReddPerdColumn), Me.dt750_027.N6ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N6ReddPerdBis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N6ReddPerdBisColumn), Me.dt750_027.N6ReddPerdBisColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N6ReddPerdBisColumn), value, Me.dt750_027.N6ReddPerdBisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N6ReddPerdBis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N6ReddPerdBisColumn), Me.dt750_027.N6ReddPerdBisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N7ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7ReddPerdColumn), Me.dt750_027.N7ReddPerdColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N7ReddPerdColumn), value, Me.dt750_027.N7ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N7ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7ReddPerdColumn), Me.dt750_027.N7ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N7RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7RitAccColumn), Me.dt750_027.N7RitAccColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N7RitAccColumn), value, Me.dt750_027.N7RitAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N7RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7RitAccColumn), Me.dt750_027.N7RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N7ImpEst() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7ImpEstColumn), Me.dt750_027.N7ImpEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N7ImpEstColumn), value, Me.dt750_027.N7ImpEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N7ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N7ImpEstColumn), Me.dt750_027.N7ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdColumn), Me.dt750_027.N8ReddPerdColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8ReddPerdColumn), value, Me.dt750_027.N8ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdColumn), Me.dt750_027.N8ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccColumn), Me.dt750_027.N8RitAccColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8RitAccColumn), value, Me.dt750_027.N8RitAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccColumn), Me.dt750_027.N8RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8ImpEst() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstColumn), Me.dt750_027.N8ImpEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8ImpEstColumn), value, Me.dt750_027.N8ImpEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstColumn), Me.dt750_027.N8ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8Altri() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriColumn), Me.dt750_027.N8AltriColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8AltriColumn), value, Me.dt750_027.N8AltriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8Altri(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriColumn), Me.dt750_027.N8AltriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8ReddPerdA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdAColumn), Me.dt750_027.N8ReddPerdAColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8ReddPerdAColumn), value, Me.dt750_027.N8ReddPerdAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8ReddPerdA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdAColumn), Me.dt750_027.N8ReddPerdAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8RitAccA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccAColumn), Me.dt750_027.N8RitAccAColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8RitAccAColumn), value, Me.dt750_027.N8RitAccAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8RitAccA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccAColumn), Me.dt750_027.N8RitAccAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8ImpEstA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstAColumn), Me.dt750_027.N8ImpEstAColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8ImpEstAColumn), value, Me.dt750_027.N8ImpEstAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8ImpEstA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstAColumn), Me.dt750_027.N8ImpEstAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8AltriA() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriAColumn), Me.dt750_027.N8AltriAColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8AltriAColumn), value, Me.dt750_027.N8AltriAColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8AltriA(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriAColumn), Me.dt750_027.N8AltriAColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8ReddPerdB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdBColumn), Me.dt750_027.N8ReddPerdBColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8ReddPerdBColumn), value, Me.dt750_027.N8ReddPerdBColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8ReddPerdB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ReddPerdBColumn), Me.dt750_027.N8ReddPerdBColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8RitAccB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccBColumn), Me.dt750_027.N8RitAccBColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8RitAccBColumn), value, Me.dt750_027.N8RitAccBColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8RitAccB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8RitAccBColumn), Me.dt750_027.N8RitAccBColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8ImpEstB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstBColumn), Me.dt750_027.N8ImpEstBColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8ImpEstBColumn), value, Me.dt750_027.N8ImpEstBColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8ImpEstB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8ImpEstBColumn), Me.dt750_027.N8ImpEstBColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8AltriB() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriBColumn), Me.dt750_027.N8AltriBColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N8AltriBColumn), value, Me.dt750_027.N8AltriBColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8AltriB(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N8AltriBColumn), Me.dt750_027.N8AltriBColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N9ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9ReddPerdColumn), Me.dt750_027.N9ReddPerdColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N9ReddPerdColumn), value, Me.dt750_027.N9ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N9ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9ReddPerdColumn), Me.dt750_027.N9ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N9RitAcc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9RitAccColumn), Me.dt750_027.N9RitAccColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N9RitAccColumn), value, Me.dt750_027.N9RitAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N9RitAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9RitAccColumn), Me.dt750_027.N9RitAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N9ImpEst() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9ImpEstColumn), Me.dt750_027.N9ImpEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N9ImpEstColumn), value, Me.dt750_027.N9ImpEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N9ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N9ImpEstColumn), Me.dt750_027.N9ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N10ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N10ReddPerdColumn), Me.dt750_027.N10ReddPerdColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N10ReddPerdColumn), value, Me.dt750_027.N10ReddPerdColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property N14LavAut(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N14LavAutColumn), Me.dt750_027.N14LavAutColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N15RipCFC() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.N15RipCFCColumn), Me.dt750_027.N15RipCFCColumn.ColumnName)
            End Get
            Set
                If (CStr("0|1").Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna N15RipCFC della tabella 750_027", value.ToString))
                    Exit Property
                End If
                Me.SetField(Me(Me.dt750_027.N15RipCFCColumn), value, Me.dt750_027.N15RipCFCColumn.ColumnName)
            End Set
        End Property
        
        Public Property N15c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15c1Column), Me.dt750_027.N15c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N15c1Column), value, Me.dt750_027.N15c1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N15c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15c1Column), Me.dt750_027.N15c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N15c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15c2Column), Me.dt750_027.N15c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N15c2Column), value, Me.dt750_027.N15c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N15c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15c2Column), Me.dt750_027.N15c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N15c3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15c3Column), Me.dt750_027.N15c3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N15c3Column), value, Me.dt750_027.N15c3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N15c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15c3Column), Me.dt750_027.N15c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N15UtiDistr_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15UtiDistr_IresColumn), Me.dt750_027.N15UtiDistr_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N15UtiDistr_IresColumn), value, Me.dt750_027.N15UtiDistr_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N15UtiDistr_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15UtiDistr_IresColumn), Me.dt750_027.N15UtiDistr_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N15c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15c4Column), Me.dt750_027.N15c4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N15c4Column), value, Me.dt750_027.N15c4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N15c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N15c4Column), Me.dt750_027.N15c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c1Column), Me.dt750_027.N18c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c1Column), value, Me.dt750_027.N18c1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c1Column), Me.dt750_027.N18c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c2Column), Me.dt750_027.N18c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c2Column), value, Me.dt750_027.N18c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c2Column), Me.dt750_027.N18c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c3Column), Me.dt750_027.N18c3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c3Column), value, Me.dt750_027.N18c3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c3Column), Me.dt750_027.N18c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c4Column), Me.dt750_027.N18c4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c4Column), value, Me.dt750_027.N18c4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c4Column), Me.dt750_027.N18c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c5Column), Me.dt750_027.N18c5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c5Column), value, Me.dt750_027.N18c5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c5Column), Me.dt750_027.N18c5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c6() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c6Column), Me.dt750_027.N18c6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c6Column), value, Me.dt750_027.N18c6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c6Column), Me.dt750_027.N18c6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c7Column), Me.dt750_027.N18c7Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c7Column), value, Me.dt750_027.N18c7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c7Column), Me.dt750_027.N18c7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N22c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N22c1Column), Me.dt750_027.N22c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N22c1Column), value, Me.dt750_027.N22c1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N22c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N22c1Column), Me.dt750_027.N22c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N22c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N22c2Column), Me.dt750_027.N22c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N22c2Column), value, Me.dt750_027.N22c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N22c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N22c2Column), Me.dt750_027.N22c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreImp_RF() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_RFColumn), Me.dt750_027.CreImp_RFColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CreImp_RFColumn), value, Me.dt750_027.CreImp_RFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreImp_RF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_RFColumn), Me.dt750_027.CreImp_RFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreImp_RG() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_RGColumn), Me.dt750_027.CreImp_RGColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CreImp_RGColumn), value, Me.dt750_027.CreImp_RGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreImp_RG(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_RGColumn), Me.dt750_027.CreImp_RGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreImp_RH() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_RHColumn), Me.dt750_027.CreImp_RHColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CreImp_RHColumn), value, Me.dt750_027.CreImp_RHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreImp_RH(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_RHColumn), Me.dt750_027.CreImp_RHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreImp_Altro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_AltroColumn), Me.dt750_027.CreImp_AltroColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CreImp_AltroColumn), value, Me.dt750_027.CreImp_AltroColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreImp_Altro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_AltroColumn), Me.dt750_027.CreImp_AltroColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreImp_Tot() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_TotColumn), Me.dt750_027.CreImp_TotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CreImp_TotColumn), value, Me.dt750_027.CreImp_TotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreImp_Tot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.CreImp_TotColumn), Me.dt750_027.CreImp_TotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltriCre_RF() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AltriCre_RFColumn), Me.dt750_027.AltriCre_RFColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.AltriCre_RFColumn), value, Me.dt750_027.AltriCre_RFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltriCre_RF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AltriCre_RFColumn), Me.dt750_027.AltriCre_RFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltriCre_RG() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AltriCre_RGColumn), Me.dt750_027.AltriCre_RGColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.AltriCre_RGColumn), value, Me.dt750_027.AltriCre_RGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltriCre_RG(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AltriCre_RGColumn), Me.dt750_027.AltriCre_RGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltriCre_RH() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AltriCre_RHColumn), Me.dt750_027.AltriCre_RHColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.AltriCre_RHColumn), value, Me.dt750_027.AltriCre_RHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltriCre_RH(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AltriCre_RHColumn), Me.dt750_027.AltriCre_RHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property Perd_RH_F() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_FColumn), Me.dt750_027.Perd_RH_FColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RH_FColumn), value, Me.dt750_027.Perd_RH_FColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_F(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_FColumn), Me.dt750_027.Perd_RH_FColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RH_G() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_GColumn), Me.dt750_027.Perd_RH_GColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RH_GColumn), value, Me.dt750_027.Perd_RH_GColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_G(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_GColumn), Me.dt750_027.Perd_RH_GColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RH_D() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_DColumn), Me.dt750_027.Perd_RH_DColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RH_DColumn), value, Me.dt750_027.Perd_RH_DColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_D(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_DColumn), Me.dt750_027.Perd_RH_DColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RH_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_ResColumn), Me.dt750_027.Perd_RH_ResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RH_ResColumn), value, Me.dt750_027.Perd_RH_ResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_Res(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RH_ResColumn), Me.dt750_027.Perd_RH_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_ProvColumn), Me.dt750_027.Perd_RF_ProvColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RF_ProvColumn), value, Me.dt750_027.Perd_RF_ProvColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_ProvColumn), Me.dt750_027.Perd_RF_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_D() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_DColumn), Me.dt750_027.Perd_RF_DColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RF_DColumn), value, Me.dt750_027.Perd_RF_DColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_D(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_DColumn), Me.dt750_027.Perd_RF_DColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_H() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_HColumn), Me.dt750_027.Perd_RF_HColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RF_HColumn), value, Me.dt750_027.Perd_RF_HColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_H(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_HColumn), Me.dt750_027.Perd_RF_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RF_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_ResColumn), Me.dt750_027.Perd_RF_ResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RF_ResColumn), value, Me.dt750_027.Perd_RF_ResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RF_Res(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RF_ResColumn), Me.dt750_027.Perd_RF_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_ProvColumn), Me.dt750_027.Perd_RG_ProvColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RG_ProvColumn), value, Me.dt750_027.Perd_RG_ProvColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_ProvColumn), Me.dt750_027.Perd_RG_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_D() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_DColumn), Me.dt750_027.Perd_RG_DColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RG_DColumn), value, Me.dt750_027.Perd_RG_DColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_D(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_DColumn), Me.dt750_027.Perd_RG_DColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_H() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_HColumn), Me.dt750_027.Perd_RG_HColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RG_HColumn), value, Me.dt750_027.Perd_RG_HColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_H(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_HColumn), Me.dt750_027.Perd_RG_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RG_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_ResColumn), Me.dt750_027.Perd_RG_ResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RG_ResColumn), value, Me.dt750_027.Perd_RG_ResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RG_Res(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RG_ResColumn), Me.dt750_027.Perd_RG_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c5_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_ProvColumn), Me.dt750_027.Perd_RS134c5_ProvColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c5_ProvColumn), value, Me.dt750_027.Perd_RS134c5_ProvColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_ProvColumn), Me.dt750_027.Perd_RS134c5_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c5_H() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_HColumn), Me.dt750_027.Perd_RS134c5_HColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c5_HColumn), value, Me.dt750_027.Perd_RS134c5_HColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_H(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_HColumn), Me.dt750_027.Perd_RS134c5_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c5_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_ResColumn), Me.dt750_027.Perd_RS134c5_ResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c5_ResColumn), value, Me.dt750_027.Perd_RS134c5_ResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c5_Res(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c5_ResColumn), Me.dt750_027.Perd_RS134c5_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c6_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_ProvColumn), Me.dt750_027.Perd_RS134c6_ProvColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c6_ProvColumn), value, Me.dt750_027.Perd_RS134c6_ProvColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_ProvColumn), Me.dt750_027.Perd_RS134c6_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c6_H() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_HColumn), Me.dt750_027.Perd_RS134c6_HColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c6_HColumn), value, Me.dt750_027.Perd_RS134c6_HColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_H(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_HColumn), Me.dt750_027.Perd_RS134c6_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c6_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_ResColumn), Me.dt750_027.Perd_RS134c6_ResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c6_ResColumn), value, Me.dt750_027.Perd_RS134c6_ResColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c6_Res(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c6_ResColumn), Me.dt750_027.Perd_RS134c6_ResColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_ProvColumn), Me.dt750_027.Perd_RS134c7_ProvColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c7_ProvColumn), value, Me.dt750_027.Perd_RS134c7_ProvColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_ProvColumn), Me.dt750_027.Perd_RS134c7_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_F() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_FColumn), Me.dt750_027.Perd_RS134c7_FColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c7_FColumn), value, Me.dt750_027.Perd_RS134c7_FColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_F(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_FColumn), Me.dt750_027.Perd_RS134c7_FColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_G() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_GColumn), Me.dt750_027.Perd_RS134c7_GColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c7_GColumn), value, Me.dt750_027.Perd_RS134c7_GColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RS134c7_G(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_GColumn), Me.dt750_027.Perd_RS134c7_GColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RS134c7_Res() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_RS134c7_ResColumn), Me.dt750_027.Perd_RS134c7_ResColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_RS134c7_ResColumn), value, Me.dt750_027.Perd_RS134c7_ResColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    
    Partial Public Class _750_027Row
        Inherits DataRowBase
        
        Public Property Perd_Lim_Prov_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_Prov_IresColumn), Me.dt750_027.Perd_Lim_Prov_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Lim_Prov_IresColumn), value, Me.dt750_027.Perd_Lim_Prov_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Lim_Prov_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_Prov_IresColumn), Me.dt750_027.Perd_Lim_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Lim_J_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_J_IresColumn), Me.dt750_027.Perd_Lim_J_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Lim_J_IresColumn), value, Me.dt750_027.Perd_Lim_J_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Lim_J_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_J_IresColumn), Me.dt750_027.Perd_Lim_J_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Lim_F_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_F_IresColumn), Me.dt750_027.Perd_Lim_F_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Lim_F_IresColumn), value, Me.dt750_027.Perd_Lim_F_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Lim_F_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_F_IresColumn), Me.dt750_027.Perd_Lim_F_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Lim_G_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_G_IresColumn), Me.dt750_027.Perd_Lim_G_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Lim_G_IresColumn), value, Me.dt750_027.Perd_Lim_G_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Lim_G_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_G_IresColumn), Me.dt750_027.Perd_Lim_G_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Lim_D_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_D_IresColumn), Me.dt750_027.Perd_Lim_D_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Lim_D_IresColumn), value, Me.dt750_027.Perd_Lim_D_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Lim_D_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_D_IresColumn), Me.dt750_027.Perd_Lim_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Lim_H_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_H_IresColumn), Me.dt750_027.Perd_Lim_H_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Lim_H_IresColumn), value, Me.dt750_027.Perd_Lim_H_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Lim_H_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_H_IresColumn), Me.dt750_027.Perd_Lim_H_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Lim_Res_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_Res_IresColumn), Me.dt750_027.Perd_Lim_Res_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Lim_Res_IresColumn), value, Me.dt750_027.Perd_Lim_Res_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Lim_Res_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Lim_Res_IresColumn), Me.dt750_027.Perd_Lim_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Piena_Prov_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_Prov_IresColumn), Me.dt750_027.Perd_Piena_Prov_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Piena_Prov_IresColumn), value, Me.dt750_027.Perd_Piena_Prov_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Piena_Prov_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_Prov_IresColumn), Me.dt750_027.Perd_Piena_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Piena_J_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_J_IresColumn), Me.dt750_027.Perd_Piena_J_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Piena_J_IresColumn), value, Me.dt750_027.Perd_Piena_J_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Piena_J_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_J_IresColumn), Me.dt750_027.Perd_Piena_J_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Piena_F_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_F_IresColumn), Me.dt750_027.Perd_Piena_F_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Piena_F_IresColumn), value, Me.dt750_027.Perd_Piena_F_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Piena_F_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_F_IresColumn), Me.dt750_027.Perd_Piena_F_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Piena_G_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_G_IresColumn), Me.dt750_027.Perd_Piena_G_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Piena_G_IresColumn), value, Me.dt750_027.Perd_Piena_G_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Piena_G_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_G_IresColumn), Me.dt750_027.Perd_Piena_G_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Piena_D_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_D_IresColumn), Me.dt750_027.Perd_Piena_D_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Piena_D_IresColumn), value, Me.dt750_027.Perd_Piena_D_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Piena_D_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_D_IresColumn), Me.dt750_027.Perd_Piena_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Piena_H_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_H_IresColumn), Me.dt750_027.Perd_Piena_H_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Piena_H_IresColumn), value, Me.dt750_027.Perd_Piena_H_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Piena_H_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_H_IresColumn), Me.dt750_027.Perd_Piena_H_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_Piena_Res_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_Res_IresColumn), Me.dt750_027.Perd_Piena_Res_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.Perd_Piena_Res_IresColumn), value, Me.dt750_027.Perd_Piena_Res_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_Piena_Res_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Perd_Piena_Res_IresColumn), Me.dt750_027.Perd_Piena_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotPerdite1_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite1_IresColumn), Me.dt750_027.TotPerdite1_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotPerdite1_IresColumn), value, Me.dt750_027.TotPerdite1_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotPerdite1_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite1_IresColumn), Me.dt750_027.TotPerdite1_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotPerdite2_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite2_IresColumn), Me.dt750_027.TotPerdite2_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotPerdite2_IresColumn), value, Me.dt750_027.TotPerdite2_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotPerdite2_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite2_IresColumn), Me.dt750_027.TotPerdite2_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotPerdite3_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite3_IresColumn), Me.dt750_027.TotPerdite3_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotPerdite3_IresColumn), value, Me.dt750_027.TotPerdite3_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotPerdite3_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite3_IresColumn), Me.dt750_027.TotPerdite3_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotPerdite4_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite4_IresColumn), Me.dt750_027.TotPerdite4_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotPerdite4_IresColumn), value, Me.dt750_027.TotPerdite4_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotPerdite4_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite4_IresColumn), Me.dt750_027.TotPerdite4_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotPerdite5_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite5_IresColumn), Me.dt750_027.TotPerdite5_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotPerdite5_IresColumn), value, Me.dt750_027.TotPerdite5_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotPerdite5_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite5_IresColumn), Me.dt750_027.TotPerdite5_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotPerdite6_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite6_IresColumn), Me.dt750_027.TotPerdite6_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotPerdite6_IresColumn), value, Me.dt750_027.TotPerdite6_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotPerdite6_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite6_IresColumn), Me.dt750_027.TotPerdite6_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotPerdite7_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite7_IresColumn), Me.dt750_027.TotPerdite7_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_027.TotPerdite7_IresColumn), value, Me.dt750_027.TotPerdite7_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotPerdite7_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotPerdite7_IresColumn), Me.dt750_027.TotPerdite7_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property N16Somme() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16SommeColumn), Me.dt750_027.N16SommeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N16SommeColumn), value, Me.dt750_027.N16SommeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Somme(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16SommeColumn), Me.dt750_027.N16SommeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16Contr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16ContrColumn), Me.dt750_027.N16ContrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N16ContrColumn), value, Me.dt750_027.N16ContrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Contr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16ContrColumn), Me.dt750_027.N16ContrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16Inden() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16IndenColumn), Me.dt750_027.N16IndenColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N16IndenColumn), value, Me.dt750_027.N16IndenColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Inden(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16IndenColumn), Me.dt750_027.N16IndenColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16Enasarco() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16EnasarcoColumn), Me.dt750_027.N16EnasarcoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N16EnasarcoColumn), value, Me.dt750_027.N16EnasarcoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Enasarco(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16EnasarcoColumn), Me.dt750_027.N16EnasarcoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16c1Column), Me.dt750_027.N16c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N16c1Column), value, Me.dt750_027.N16c1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16c1Column), Me.dt750_027.N16c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16c2Column), Me.dt750_027.N16c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N16c2Column), value, Me.dt750_027.N16c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N16c2Column), Me.dt750_027.N16c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiAgr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiAgrColumn), Me.dt750_027.N17MutuiAgrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17MutuiAgrColumn), value, Me.dt750_027.N17MutuiAgrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiAgr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiAgrColumn), Me.dt750_027.N17MutuiAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiAgrNew() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiAgrNewColumn), Me.dt750_027.N17MutuiAgrNewColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17MutuiAgrNewColumn), value, Me.dt750_027.N17MutuiAgrNewColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiAgrNew(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiAgrNewColumn), Me.dt750_027.N17MutuiAgrNewColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiImm() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiImmColumn), Me.dt750_027.N17MutuiImmColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17MutuiImmColumn), value, Me.dt750_027.N17MutuiImmColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiImm(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiImmColumn), Me.dt750_027.N17MutuiImmColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiMan() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiManColumn), Me.dt750_027.N17MutuiManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17MutuiManColumn), value, Me.dt750_027.N17MutuiManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiManColumn), Me.dt750_027.N17MutuiManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17Spese() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17SpeseColumn), Me.dt750_027.N17SpeseColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17SpeseColumn), value, Me.dt750_027.N17SpeseColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17Spese(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17SpeseColumn), Me.dt750_027.N17SpeseColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogStudio() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogStudioColumn), Me.dt750_027.N17ErogStudioColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogStudioColumn), value, Me.dt750_027.N17ErogStudioColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogStudio(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogStudioColumn), Me.dt750_027.N17ErogStudioColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogSpett() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogSpettColumn), Me.dt750_027.N17ErogSpettColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogSpettColumn), value, Me.dt750_027.N17ErogSpettColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogSpett(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogSpettColumn), Me.dt750_027.N17ErogSpettColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogMusic() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogMusicColumn), Me.dt750_027.N17ErogMusicColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogMusicColumn), value, Me.dt750_027.N17ErogMusicColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogMusic(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogMusicColumn), Me.dt750_027.N17ErogMusicColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogSocc() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogSoccColumn), Me.dt750_027.N17ErogSoccColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogSoccColumn), value, Me.dt750_027.N17ErogSoccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogSocc(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogSoccColumn), Me.dt750_027.N17ErogSoccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogVenezia() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogVeneziaColumn), Me.dt750_027.N17ErogVeneziaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogVeneziaColumn), value, Me.dt750_027.N17ErogVeneziaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogVenezia(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogVeneziaColumn), Me.dt750_027.N17ErogVeneziaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogCalamStraord() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogCalamStraordColumn), Me.dt750_027.N17ErogCalamStraordColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogCalamStraordColumn), value, Me.dt750_027.N17ErogCalamStraordColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogCalamStraord(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogCalamStraordColumn), Me.dt750_027.N17ErogCalamStraordColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17AltriOneri() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17AltriOneriColumn), Me.dt750_027.N17AltriOneriColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17AltriOneriColumn), value, Me.dt750_027.N17AltriOneriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17AltriOneri(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17AltriOneriColumn), Me.dt750_027.N17AltriOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17Verde() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17VerdeColumn), Me.dt750_027.N17VerdeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17VerdeColumn), value, Me.dt750_027.N17VerdeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17Verde(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17VerdeColumn), Me.dt750_027.N17VerdeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17VerdeCond() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17VerdeCondColumn), Me.dt750_027.N17VerdeCondColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17VerdeCondColumn), value, Me.dt750_027.N17VerdeCondColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17VerdeCond(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17VerdeCondColumn), Me.dt750_027.N17VerdeCondColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogONLUS() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogONLUSColumn), Me.dt750_027.N17ErogONLUSColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogONLUSColumn), value, Me.dt750_027.N17ErogONLUSColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogONLUS(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogONLUSColumn), Me.dt750_027.N17ErogONLUSColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogOV() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogOVColumn), Me.dt750_027.N17ErogOVColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogOVColumn), value, Me.dt750_027.N17ErogOVColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogOV(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogOVColumn), Me.dt750_027.N17ErogOVColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c1Column), Me.dt750_027.N17c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c1Column), value, Me.dt750_027.N17c1Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public ReadOnly Property N17c24(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c24Column), dt750_027.N17c24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumModRN17_24_24C As Short
            Get
                Return GetFieldShort(Me(dt750_027.NumModRN17_24_24CColumn), dt750_027.NumModRN17_24_24CColumn.ColumnName)
            End Get
            Set
                SetField(Me(dt750_027.NumModRN17_24_24CColumn), Value, dt750_027.NumModRN17_24_24CColumn.ColumnName)
            End Set
        End Property
        
        Public Property N17c25() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c25Column), dt750_027.N17c25Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c25Column), Value, dt750_027.N17c25Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c25(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c25Column), dt750_027.N17c25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c26() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c26Column), dt750_027.N17c26Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c26Column), Value, dt750_027.N17c26Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c26(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c26Column), dt750_027.N17c26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c27() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c27Column), dt750_027.N17c27Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c27Column), Value, dt750_027.N17c27Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c27(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c27Column), dt750_027.N17c27Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c28() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c28Column), dt750_027.N17c28Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c28Column), Value, dt750_027.N17c28Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c28(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c28Column), dt750_027.N17c28Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c29() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c29Column), dt750_027.N17c29Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c29Column), Value, dt750_027.N17c29Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c29(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c29Column), dt750_027.N17c29Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c30() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c30Column), dt750_027.N17c30Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c30Column), Value, dt750_027.N17c30Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c30(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c30Column), dt750_027.N17c30Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c31() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c31Column), dt750_027.N17c31Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c31Column), Value, dt750_027.N17c31Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c31(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c31Column), dt750_027.N17c31Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c32() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c32Column), dt750_027.N17c32Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c32Column), Value, dt750_027.N17c32Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c32(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c32Column), dt750_027.N17c32Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c33() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c33Column), dt750_027.N17c33Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c33Column), Value, dt750_027.N17c33Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c33(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c33Column), dt750_027.N17c33Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c34() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c34Column), dt750_027.N17c34Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c34Column), Value, dt750_027.N17c34Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c34(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c34Column), dt750_027.N17c34Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c35() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c35Column), dt750_027.N17c35Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c35Column), Value, dt750_027.N17c35Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c35(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c35Column), dt750_027.N17c35Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumModRN17_33_35A As Short
            Get
                Return GetFieldShort(Me(dt750_027.NumModRN17_33_35AColumn), dt750_027.NumModRN17_33_35AColumn.ColumnName)
            End Get
            Set
                SetField(Me(dt750_027.NumModRN17_33_35AColumn), Value, dt750_027.NumModRN17_33_35AColumn.ColumnName)
            End Set
        End Property
        
        Public Property N17c36() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c36Column), dt750_027.N17c36Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c36Column), Value, dt750_027.N17c36Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c36(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c36Column), dt750_027.N17c36Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c37() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c37Column), dt750_027.N17c37Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c37Column), Value, dt750_027.N17c37Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c37(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c37Column), dt750_027.N17c37Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c38() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c38Column), dt750_027.N17c38Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c38Column), Value, dt750_027.N17c38Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c38(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c38Column), dt750_027.N17c38Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c39() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c39Column), dt750_027.N17c39Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c39Column), Value, dt750_027.N17c39Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c39(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c39Column), dt750_027.N17c39Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c40() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c40Column), dt750_027.N17c40Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c40Column), Value, dt750_027.N17c40Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c40(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c40Column), dt750_027.N17c40Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c41() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c41Column), dt750_027.N17c41Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c41Column), Value, dt750_027.N17c41Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c41(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c41Column), dt750_027.N17c41Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c42() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c42Column), dt750_027.N17c42Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c42Column), Value, dt750_027.N17c42Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c42(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c42Column), dt750_027.N17c42Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c43() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c43Column), dt750_027.N17c43Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N17c43Column), Value, dt750_027.N17c43Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c43(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N17c43Column), dt750_027.N17c43Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N19c1 As String
            Get
                Return GetFieldString(Me(dt750_027.N19c1Column), dt750_027.N19c1Column.ColumnName)
            End Get
            Set
                SetField(Me(dt750_027.N19c1Column), Value, dt750_027.N19c1Column.ColumnName)
            End Set
        End Property
        
        Public Property N19c2() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N19c2Column), dt750_027.N19c2Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N19c2Column), Value, dt750_027.N19c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N19c2(bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.N19c2Column), dt750_027.N19c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N19c3 As String
            Get
                Return GetFieldString(Me(dt750_027.N19c3Column), dt750_027.N19c3Column.ColumnName)
            End Get
            Set
                SetField(Me(dt750_027.N19c3Column), Value, dt750_027.N19c3Column.ColumnName)
            End Set
        End Property
        
        Public Property N19c4() As Long
            Get
                Return GetFieldlong(Me(dt750_027.N19c4Column), dt750_027.N19c4Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dt750_027.N19c4Column), Value, dt750_027.N19c4Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property S45Rend(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45RendColumn), dt750_027.S45RendColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S45DaRV() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45DaRVColumn), dt750_027.S45DaRVColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S45DaRVColumn), value, Me.dt750_027.S45DaRVColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S45DaRV(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45DaRVColumn), dt750_027.S45DaRVColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S45TotRendAttr() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45TotRendAttrColumn), dt750_027.S45TotRendAttrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S45TotRendAttrColumn), value, Me.dt750_027.S45TotRendAttrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S45TotRendAttr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45TotRendAttrColumn), dt750_027.S45TotRendAttrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S45RendTot() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45RendTotColumn), dt750_027.S45RendTotColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S45RendTotColumn), value, Me.dt750_027.S45RendTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S45RendTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45RendTotColumn), dt750_027.S45RendTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S45EccCreIrap() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45EccCreIrapColumn), dt750_027.S45EccCreIrapColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S45EccCreIrapColumn), value, Me.dt750_027.S45EccCreIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S45EccCreIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45EccCreIrapColumn), dt750_027.S45EccCreIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S45EccAttr() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45EccAttrColumn), dt750_027.S45EccAttrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S45EccAttrColumn), value, Me.dt750_027.S45EccAttrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S45EccAttr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45EccAttrColumn), dt750_027.S45EccAttrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S45RecACEInn() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45RecACEInnColumn), dt750_027.S45RecACEInnColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S45RecACEInnColumn), value, Me.dt750_027.S45RecACEInnColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S45RecACEInn(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S45RecACEInnColumn), dt750_027.S45RecACEInnColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S45ParIva() As String
            Get
                Return GetFieldString(MyBase.Item(Me.dt750_027.S45ParIvaColumn), dt750_027.S45ParIvaColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Of String)(MyBase.Item(Me.dt750_027.S45ParIvaColumn), value, Me.dt750_027.S45ParIvaColumn.ColumnName)
            End Set
        End Property
        Public Property S46c1() As Short
            Get
                Return GetFieldShort(MyBase.Item(Me.dt750_027.S46c1Column), dt750_027.S46c1Column.ColumnName)
            End Get
            Set(value As Short)
                If "0|1|2".Contains(value.ToString) Then
                    SetField(Of Short)(MyBase.Item(Me.dt750_027.S46c1Column), value, Me.dt750_027.S46c1Column.ColumnName)
                Else
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S46c1 della tabella 750_027", value.ToString))
                End If
            End Set
        End Property
        Public Property S46c2() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c2Column), dt750_027.S46c2Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c2Column), value, Me.dt750_027.S46c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c2Column), dt750_027.S46c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c3() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c3Column), dt750_027.S46c3Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c3Column), value, Me.dt750_027.S46c3Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c3Column), dt750_027.S46c3Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c4() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c4Column), dt750_027.S46c4Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c4Column), value, Me.dt750_027.S46c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c4Column), dt750_027.S46c4Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c5() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c5Column), dt750_027.S46c5Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c5Column), value, Me.dt750_027.S46c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c5Column), dt750_027.S46c5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c6() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c6Column), dt750_027.S46c6Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c6Column), value, Me.dt750_027.S46c6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c6Column), dt750_027.S46c6Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c7() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c7Column), dt750_027.S46c7Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c7Column), value, Me.dt750_027.S46c7Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c7(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c7Column), dt750_027.S46c7Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c8() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c8Column), dt750_027.S46c8Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c8Column), value, Me.dt750_027.S46c8Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c8(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c8Column), dt750_027.S46c8Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c9() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c9Column), dt750_027.S46c9Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c9Column), value, Me.dt750_027.S46c9Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c9(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c9Column), dt750_027.S46c9Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c10() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c10Column), dt750_027.S46c10Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c10Column), value, Me.dt750_027.S46c10Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c10(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c10Column), dt750_027.S46c10Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property S46c11() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c11Column), dt750_027.S46c11Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.S46c11Column), value, Me.dt750_027.S46c11Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property S46c11(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.S46c11Column), dt750_027.S46c11Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RJ_DedACE() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RJ_DedACEColumn), dt750_027.RJ_DedACEColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.RJ_DedACEColumn), value, Me.dt750_027.RJ_DedACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RJ_DedACE(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RJ_DedACEColumn), dt750_027.RJ_DedACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RF_DedACE() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RF_DedACEColumn), dt750_027.RF_DedACEColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.RF_DedACEColumn), value, Me.dt750_027.RF_DedACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RF_DedACE(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RF_DedACEColumn), dt750_027.RF_DedACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RG_DedACE() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RG_DedACEColumn), dt750_027.RG_DedACEColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.RG_DedACEColumn), value, Me.dt750_027.RG_DedACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RG_DedACE(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RG_DedACEColumn), dt750_027.RG_DedACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RH_DedACE() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RH_DedACEColumn), dt750_027.RH_DedACEColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.RH_DedACEColumn), value, Me.dt750_027.RH_DedACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RH_DedACE(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RH_DedACEColumn), dt750_027.RH_DedACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property RD_DedACE() As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RD_DedACEColumn), dt750_027.RD_DedACEColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Of Long)(MyBase.Item(Me.dt750_027.RD_DedACEColumn), value, Me.dt750_027.RD_DedACEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RD_DedACE(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(Me.dt750_027.RD_DedACEColumn), dt750_027.RD_DedACEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_027Row
        Inherits DataRowBase

        Public Property PerdRH_Z() As Long
            Get
                Dim Col As DataColumn = dt750_027.PerdRH_ZColumn
                Dim Valore As Object = Me(Col)
                PerdRH_Z = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.PerdRH_ZColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property PerdRH_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.PerdRH_ZColumn
                Dim Valore As Object = Me(Col)
                PerdRH_Z = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property PerdRE() As Long
            Get
                Dim Col As DataColumn = dt750_027.PerdREColumn
                Dim Valore As Object = Me(Col)
                PerdRE = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.PerdREColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property PerdRE(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.PerdREColumn
                Dim Valore As Object = Me(Col)
                PerdRE = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property PerdRHDiCuiIll_Z() As Long
            Get
                Dim Col As DataColumn = dt750_027.PerdRHDiCuiIll_ZColumn
                Dim Valore As Object = Me(Col)
                PerdRHDiCuiIll_Z = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.PerdRHDiCuiIll_ZColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property PerdRHDiCuiIll_Z(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.PerdRHDiCuiIll_ZColumn
                Dim Valore As Object = Me(Col)
                PerdRHDiCuiIll_Z = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property S134TraspStrada() As String
            Get
                Dim Col As DataColumn = dt750_027.S134TraspStradaColumn
                Dim Valore As Object = Me(Col)
                S134TraspStrada = GetFieldString(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As String)
                Dim Col As DataColumn = dt750_027.S134TraspStradaColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property

        Public Property S134LimDed() As Long
            Get
                Dim Col As DataColumn = dt750_027.S134LimDedColumn
                Dim Valore As Object = Me(Col)
                S134LimDed = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.S134LimDedColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property S134LimDed(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.S134LimDedColumn
                Dim Valore As Object = Me(Col)
                S134LimDed = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property S134TotDip() As Short
            Get
                Dim Col As DataColumn = dt750_027.S134TotDipColumn
                Dim Valore As Object = Me(Col)
                S134TotDip = GetFieldShort(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Short)
                Dim Col As DataColumn = dt750_027.S134TotDipColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property

        Public Property S134GG() As Short
            Get
                Dim Col As DataColumn = dt750_027.S134GGColumn
                Dim Valore As Object = Me(Col)
                S134GG = GetFieldShort(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Short)
                Dim Col As DataColumn = dt750_027.S134GGColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property

        Public Property S134LimMaxDed() As Long
            Get
                Dim Col As DataColumn = dt750_027.S134LimMaxDedColumn
                Dim Valore As Object = Me(Col)
                S134LimMaxDed = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.S134LimMaxDedColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property S134LimMaxDed(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.S134LimMaxDedColumn
                Dim Valore As Object = Me(Col)
                S134LimMaxDed = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property S134TotRedEsFruito() As Long
            Get
                Dim Col As DataColumn = dt750_027.S134TotRedEsFruitoColumn
                Dim Valore As Object = Me(Col)
                S134TotRedEsFruito = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.S134TotRedEsFruitoColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property S134TotRedEsFruito(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.S134TotRedEsFruitoColumn
                Dim Valore As Object = Me(Col)
                S134TotRedEsFruito = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property S134LimMaxDedRes() As Long
            Get
                Dim Col As DataColumn = dt750_027.S134LimMaxDedResColumn
                Dim Valore As Object = Me(Col)
                S134LimMaxDedRes = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.S134LimMaxDedResColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property S134LimMaxDedRes(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.S134LimMaxDedResColumn
                Dim Valore As Object = Me(Col)
                S134LimMaxDedRes = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property S411() As Long
            Get
                Dim Col As DataColumn = dt750_027.S411Column
                Dim Valore As Object = Me(Col)
                S411 = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.S411Column
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property S411(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.S411Column
                Dim Valore As Object = Me(Col)
                S411 = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property Calc_Estero() As Short '0|1
            Get
                Dim Col As DataColumn = dt750_027.Calc_EsteroColumn
                Dim Valore As Object = Me(Col)
                Calc_Estero = GetFieldShort(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Short)
                If "0|1".Contains(value.ToString) Then
                    Dim Col As DataColumn = dt750_027.Calc_EsteroColumn
                    Dim Valore As Object = Me(Col)
                    SetField(Valore, value, Col.ColumnName)
                    Me(Col) = Valore
                Else
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Estero della tabella 750_027", value.ToString))
                End If
            End Set
        End Property

        Public Property R1_Anno() As String
            Get
                Dim Col As DataColumn = dt750_027.R1_AnnoColumn
                Dim Valore As Object = Me(Col)
                R1_Anno = GetFieldString(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As String)
                Dim Col As DataColumn = dt750_027.R1_AnnoColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property

        Public Property R1_CodEst() As String
            Get
                Dim Col As DataColumn = dt750_027.R1_CodEstColumn
                Dim Valore As Object = Me(Col)
                R1_CodEst = GetFieldString(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As String)
                Dim Col As DataColumn = dt750_027.R1_CodEstColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property

        Public Property R1_RedEst() As Long
            Get
                Dim Col As DataColumn = dt750_027.R1_RedEstColumn
                Dim Valore As Object = Me(Col)
                R1_RedEst = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.R1_RedEstColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property R1_RedEst(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.R1_RedEstColumn
                Dim Valore As Object = Me(Col)
                R1_RedEst = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property R1_ImpEst() As Long
            Get
                Dim Col As DataColumn = dt750_027.R1_ImpEstColumn
                Dim Valore As Object = Me(Col)
                R1_ImpEst = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.R1_ImpEstColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property R1_ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.R1_ImpEstColumn
                Dim Valore As Object = Me(Col)
                R1_ImpEst = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property R1_FigEst() As Long
            Get
                Dim Col As DataColumn = dt750_027.R1_FigEstColumn
                Dim Valore As Object = Me(Col)
                R1_FigEst = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.R1_FigEstColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property R1_FigEst(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.R1_FigEstColumn
                Dim Valore As Object = Me(Col)
                R1_FigEst = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property R1_ImpFig() As Long
            Get
                Dim Col As DataColumn = dt750_027.R1_ImpFigColumn
                Dim Valore As Object = Me(Col)
                R1_ImpFig = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.R1_ImpFigColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property R1_ImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.R1_ImpFigColumn
                Dim Valore As Object = Me(Col)
                R1_ImpFig = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property R1_QuaRifEst() As Short
            Get
                Dim Col As DataColumn = dt750_027.R1_QuaRifEstColumn
                Dim Valore As Object = Me(Col)
                R1_QuaRifEst = GetFieldShort(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Short)
                If "0|1|2|3|4|5|6|7|8".Contains(value.ToString) Then
                    Dim Col As DataColumn = dt750_027.R1_QuaRifEstColumn
                    Dim Valore As Object = Me(Col)
                    SetField(Valore, value, Col.ColumnName)
                    Me(Col) = Valore
                Else
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R1_QuaRifEst della tabella 750_027", value.ToString))
                End If
            End Set
        End Property

        Public Property R2_Anno() As String
            Get
                Dim Col As DataColumn = dt750_027.R2_AnnoColumn
                Dim Valore As Object = Me(Col)
                R2_Anno = GetFieldString(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As String)
                Dim Col As DataColumn = dt750_027.R2_AnnoColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property

        Public Property R2_CodEst() As String
            Get
                Dim Col As DataColumn = dt750_027.R2_CodEstColumn
                Dim Valore As Object = Me(Col)
                R2_CodEst = GetFieldString(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As String)
                Dim Col As DataColumn = dt750_027.R2_CodEstColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property

        Public Property R2_RedEst() As Long
            Get
                Dim Col As DataColumn = dt750_027.R2_RedEstColumn
                Dim Valore As Object = Me(Col)
                R2_RedEst = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.R2_RedEstColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property R2_RedEst(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.R2_RedEstColumn
                Dim Valore As Object = Me(Col)
                R2_RedEst = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property R2_ImpEst() As Long
            Get
                Dim Col As DataColumn = dt750_027.R2_ImpEstColumn
                Dim Valore As Object = Me(Col)
                R2_ImpEst = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.R2_ImpEstColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property R2_ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.R2_ImpEstColumn
                Dim Valore As Object = Me(Col)
                R2_ImpEst = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property R2_FigEst() As Long
            Get
                Dim Col As DataColumn = dt750_027.R2_FigEstColumn
                Dim Valore As Object = Me(Col)
                R2_FigEst = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.R2_FigEstColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property R2_FigEst(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.R2_FigEstColumn
                Dim Valore As Object = Me(Col)
                R2_FigEst = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

        Public Property R2_ImpFig() As Long
            Get
                Dim Col As DataColumn = dt750_027.R2_ImpFigColumn
                Dim Valore As Object = Me(Col)
                R2_ImpFig = GetFieldlong(Valore, Col.ColumnName)
                Me(Col) = Valore
            End Get
            Set(ByVal value As Long)
                Dim Col As DataColumn = dt750_027.R2_ImpFigColumn
                Dim Valore As Object = Me(Col)
                SetField(Valore, value, Col.ColumnName)
                Me(Col) = Valore
            End Set
        End Property
        Public ReadOnly Property R2_ImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Dim Col As DataColumn = dt750_027.R2_ImpFigColumn
                Dim Valore As Object = Me(Col)
                R2_ImpFig = GetFieldlong(Valore, Col.ColumnName, bolNegative)
                Me(Col) = Valore
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property R1_ImpEstPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R1_ImpEstPrecColumn), Me.dt750_027.R1_ImpEstPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R1_UtiDistr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R1_UtiDistrColumn), Me.dt750_027.R1_UtiDistrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R1_UtiDistrColumn), value, Me.dt750_027.R1_UtiDistrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R1_UtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R1_UtiDistrColumn), Me.dt750_027.R1_UtiDistrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R1_Imposta() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R1_ImpostaColumn), Me.dt750_027.R1_ImpostaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R1_ImpostaColumn), value, Me.dt750_027.R1_ImpostaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R1_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R1_ImpostaColumn), Me.dt750_027.R1_ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R1_QuaRif() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.R1_QuaRifColumn), Me.dt750_027.R1_QuaRifColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5|6|7|8".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R1_QuaRif della tabella 750_027", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_027.R1_QuaRifColumn), value, Me.dt750_027.R1_QuaRifColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property R2_CodFisCont() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R2_CodFisContColumn), Me.dt750_027.R2_CodFisContColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R2_CodFisContColumn), value, Me.dt750_027.R2_CodFisContColumn.ColumnName)
            End Set
        End Property
        
        Public Property R2_Denom1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R2_Denom1Column), Me.dt750_027.R2_Denom1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R2_Denom1Column), value, Me.dt750_027.R2_Denom1Column.ColumnName)
            End Set
        End Property
        
        Public Property R2_SoggNoRes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R2_SoggNoResColumn), Me.dt750_027.R2_SoggNoResColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R2_SoggNoResColumn), value, Me.dt750_027.R2_SoggNoResColumn.ColumnName)
            End Set
        End Property
        
        Public Property R2_Reddito() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_RedditoColumn), Me.dt750_027.R2_RedditoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R2_RedditoColumn), value, Me.dt750_027.R2_RedditoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R2_Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_RedditoColumn), Me.dt750_027.R2_RedditoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R2_ImpEstCorr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_ImpEstCorrColumn), Me.dt750_027.R2_ImpEstCorrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R2_ImpEstCorrColumn), value, Me.dt750_027.R2_ImpEstCorrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R2_ImpEstCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_ImpEstCorrColumn), Me.dt750_027.R2_ImpEstCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R2_ImpEstPrec() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_ImpEstPrecColumn), Me.dt750_027.R2_ImpEstPrecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R2_ImpEstPrecColumn), value, Me.dt750_027.R2_ImpEstPrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R2_ImpEstPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_ImpEstPrecColumn), Me.dt750_027.R2_ImpEstPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R2_UtiDistr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_UtiDistrColumn), Me.dt750_027.R2_UtiDistrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R2_UtiDistrColumn), value, Me.dt750_027.R2_UtiDistrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R2_UtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_UtiDistrColumn), Me.dt750_027.R2_UtiDistrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R2_Imposta() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_ImpostaColumn), Me.dt750_027.R2_ImpostaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R2_ImpostaColumn), value, Me.dt750_027.R2_ImpostaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R2_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R2_ImpostaColumn), Me.dt750_027.R2_ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R2_QuaRif() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.R2_QuaRifColumn), Me.dt750_027.R2_QuaRifColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5|6|7|8".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R2_QuaRif della tabella 750_027", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_027.R2_QuaRifColumn), value, Me.dt750_027.R2_QuaRifColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property R3_CodFisCont() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R3_CodFisContColumn), Me.dt750_027.R3_CodFisContColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R3_CodFisContColumn), value, Me.dt750_027.R3_CodFisContColumn.ColumnName)
            End Set
        End Property
        
        Public Property R3_Denom1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R3_Denom1Column), Me.dt750_027.R3_Denom1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R3_Denom1Column), value, Me.dt750_027.R3_Denom1Column.ColumnName)
            End Set
        End Property
        
        Public Property R3_SoggNoRes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R3_SoggNoResColumn), Me.dt750_027.R3_SoggNoResColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R3_SoggNoResColumn), value, Me.dt750_027.R3_SoggNoResColumn.ColumnName)
            End Set
        End Property
        
        Public Property R3_Reddito() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_RedditoColumn), Me.dt750_027.R3_RedditoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R3_RedditoColumn), value, Me.dt750_027.R3_RedditoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_RedditoColumn), Me.dt750_027.R3_RedditoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_ImpEstCorr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_ImpEstCorrColumn), Me.dt750_027.R3_ImpEstCorrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R3_ImpEstCorrColumn), value, Me.dt750_027.R3_ImpEstCorrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_ImpEstCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_ImpEstCorrColumn), Me.dt750_027.R3_ImpEstCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_ImpEstPrec() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_ImpEstPrecColumn), Me.dt750_027.R3_ImpEstPrecColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R3_ImpEstPrecColumn), value, Me.dt750_027.R3_ImpEstPrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_ImpEstPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_ImpEstPrecColumn), Me.dt750_027.R3_ImpEstPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_UtiDistr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_UtiDistrColumn), Me.dt750_027.R3_UtiDistrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R3_UtiDistrColumn), value, Me.dt750_027.R3_UtiDistrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_UtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_UtiDistrColumn), Me.dt750_027.R3_UtiDistrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_Imposta() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_ImpostaColumn), Me.dt750_027.R3_ImpostaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R3_ImpostaColumn), value, Me.dt750_027.R3_ImpostaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R3_ImpostaColumn), Me.dt750_027.R3_ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_QuaRif() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.R3_QuaRifColumn), Me.dt750_027.R3_QuaRifColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5|6|7|8".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R3_QuaRif della tabella 750_027", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_027.R3_QuaRifColumn), value, Me.dt750_027.R3_QuaRifColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property R4_CodFisCont() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R4_CodFisContColumn), Me.dt750_027.R4_CodFisContColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R4_CodFisContColumn), value, Me.dt750_027.R4_CodFisContColumn.ColumnName)
            End Set
        End Property
        
        Public Property R4_Denom1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R4_Denom1Column), Me.dt750_027.R4_Denom1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R4_Denom1Column), value, Me.dt750_027.R4_Denom1Column.ColumnName)
            End Set
        End Property
        
        Public Property R4_SoggNoRes() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_027.R4_SoggNoResColumn), Me.dt750_027.R4_SoggNoResColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R4_SoggNoResColumn), value, Me.dt750_027.R4_SoggNoResColumn.ColumnName)
            End Set
        End Property
        
        Public Property R4_Reddito() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_RedditoColumn), Me.dt750_027.R4_RedditoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R4_RedditoColumn), value, Me.dt750_027.R4_RedditoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_RedditoColumn), Me.dt750_027.R4_RedditoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_ImpEstCorr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_ImpEstCorrColumn), Me.dt750_027.R4_ImpEstCorrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R4_ImpEstCorrColumn), value, Me.dt750_027.R4_ImpEstCorrColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    
    Partial Public Class _750_027Row
        Inherits DataRowBase
        
        Public ReadOnly Property R4_ImpEstCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_ImpEstCorrColumn), Me.dt750_027.R4_ImpEstCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_ImpEstPrec() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_ImpEstPrecColumn), Me.dt750_027.R4_ImpEstPrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R4_ImpEstPrecColumn), value, Me.dt750_027.R4_ImpEstPrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_ImpEstPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_ImpEstPrecColumn), Me.dt750_027.R4_ImpEstPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_UtiDistr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_UtiDistrColumn), Me.dt750_027.R4_UtiDistrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R4_UtiDistrColumn), value, Me.dt750_027.R4_UtiDistrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_UtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_UtiDistrColumn), Me.dt750_027.R4_UtiDistrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_Imposta() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_ImpostaColumn), Me.dt750_027.R4_ImpostaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.R4_ImpostaColumn), value, Me.dt750_027.R4_ImpostaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.R4_ImpostaColumn), Me.dt750_027.R4_ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_QuaRif() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.R4_QuaRifColumn), Me.dt750_027.R4_QuaRifColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5|6|7|8".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R4_QuaRif della tabella 750_027", value.ToString))
                    Exit Property
                End If
                MyBase.SetField(Me(Me.dt750_027.R4_QuaRifColumn), value, Me.dt750_027.R4_QuaRifColumn.ColumnName)
            End Set
        End Property
        
        Public Property ReddMinRidRF() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddMinRidRFColumn), Me.dt750_027.ReddMinRidRFColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.ReddMinRidRFColumn), value, Me.dt750_027.ReddMinRidRFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddMinRidRF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddMinRidRFColumn), Me.dt750_027.ReddMinRidRFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddMinRidRG() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddMinRidRGColumn), Me.dt750_027.ReddMinRidRGColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.ReddMinRidRGColumn), value, Me.dt750_027.ReddMinRidRGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddMinRidRG(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddMinRidRGColumn), Me.dt750_027.ReddMinRidRGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddMinRidRH() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddMinRidRHColumn), Me.dt750_027.ReddMinRidRHColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.ReddMinRidRHColumn), value, Me.dt750_027.ReddMinRidRHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddMinRidRH(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddMinRidRHColumn), Me.dt750_027.ReddMinRidRHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddMinRidTOT() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddMinRidTOTColumn), Me.dt750_027.ReddMinRidTOTColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.ReddMinRidTOTColumn), value, Me.dt750_027.ReddMinRidTOTColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddMinRidTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.ReddMinRidTOTColumn), Me.dt750_027.ReddMinRidTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRGPerd_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRGPerd_IresColumn), Me.dt750_027.N14DaRGPerd_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14DaRGPerd_IresColumn), value, Me.dt750_027.N14DaRGPerd_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRGPerd_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRGPerd_IresColumn), Me.dt750_027.N14DaRGPerd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRFPerd_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRFPerd_IresColumn), Me.dt750_027.N14DaRFPerd_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14DaRFPerd_IresColumn), value, Me.dt750_027.N14DaRFPerd_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRFPerd_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRFPerd_IresColumn), Me.dt750_027.N14DaRFPerd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRFPerdIll_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRFPerdIll_IresColumn), Me.dt750_027.N14DaRFPerdIll_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14DaRFPerdIll_IresColumn), value, Me.dt750_027.N14DaRFPerdIll_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRFPerdIll_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRFPerdIll_IresColumn), Me.dt750_027.N14DaRFPerdIll_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRD15Perd_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRD15Perd_IresColumn), Me.dt750_027.N14DaRD15Perd_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14DaRD15Perd_IresColumn), value, Me.dt750_027.N14DaRD15Perd_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRD15Perd_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRD15Perd_IresColumn), Me.dt750_027.N14DaRD15Perd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRF64Perd_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRF64Perd_IresColumn), Me.dt750_027.N14DaRF64Perd_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14DaRF64Perd_IresColumn), value, Me.dt750_027.N14DaRF64Perd_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRF64Perd_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRF64Perd_IresColumn), Me.dt750_027.N14DaRF64Perd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRG32Perd_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRG32Perd_IresColumn), Me.dt750_027.N14DaRG32Perd_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14DaRG32Perd_IresColumn), value, Me.dt750_027.N14DaRG32Perd_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRG32Perd_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRG32Perd_IresColumn), Me.dt750_027.N14DaRG32Perd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DaRH10Perd_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRH10Perd_IresColumn), Me.dt750_027.N14DaRH10Perd_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14DaRH10Perd_IresColumn), value, Me.dt750_027.N14DaRH10Perd_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DaRH10Perd_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DaRH10Perd_IresColumn), Me.dt750_027.N14DaRH10Perd_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14DiPeriodo_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DiPeriodo_IresColumn), Me.dt750_027.N14DiPeriodo_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14DiPeriodo_IresColumn), value, Me.dt750_027.N14DiPeriodo_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14DiPeriodo_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14DiPeriodo_IresColumn), Me.dt750_027.N14DiPeriodo_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14Piena_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14Piena_IresColumn), Me.dt750_027.N14Piena_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14Piena_IresColumn), value, Me.dt750_027.N14Piena_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14Piena_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14Piena_IresColumn), Me.dt750_027.N14Piena_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N14LavAut_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14LavAut_IresColumn), Me.dt750_027.N14LavAut_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N14LavAut_IresColumn), value, Me.dt750_027.N14LavAut_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N14LavAut_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N14LavAut_IresColumn), Me.dt750_027.N14LavAut_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S45ReddImpr_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45ReddImpr_IresColumn), Me.dt750_027.S45ReddImpr_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45ReddImpr_IresColumn), value, Me.dt750_027.S45ReddImpr_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S45ReddImpr_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45ReddImpr_IresColumn), Me.dt750_027.S45ReddImpr_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S45RendUt_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45RendUt_IresColumn), Me.dt750_027.S45RendUt_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45RendUt_IresColumn), value, Me.dt750_027.S45RendUt_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S45RendUt_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45RendUt_IresColumn), Me.dt750_027.S45RendUt_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S45EccCreIrap_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45EccCreIrap_IresColumn), Me.dt750_027.S45EccCreIrap_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45EccCreIrap_IresColumn), value, Me.dt750_027.S45EccCreIrap_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S45EccCreIrap_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45EccCreIrap_IresColumn), Me.dt750_027.S45EccCreIrap_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property S45EccAttr_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S45EccAttr_IresColumn), Me.dt750_027.S45EccAttr_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.S45EccAttr_IresColumn), value, Me.dt750_027.S45EccAttr_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S45EccAttr_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S45EccAttr_IresColumn), Me.dt750_027.S45EccAttr_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RJ_DedACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RJ_DedACE_IresColumn), Me.dt750_027.RJ_DedACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RJ_DedACE_IresColumn), value, Me.dt750_027.RJ_DedACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RJ_DedACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RJ_DedACE_IresColumn), Me.dt750_027.RJ_DedACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RF_DedACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_DedACE_IresColumn), Me.dt750_027.RF_DedACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RF_DedACE_IresColumn), value, Me.dt750_027.RF_DedACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RF_DedACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_DedACE_IresColumn), Me.dt750_027.RF_DedACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RG_DedACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_DedACE_IresColumn), Me.dt750_027.RG_DedACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RG_DedACE_IresColumn), value, Me.dt750_027.RG_DedACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RG_DedACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_DedACE_IresColumn), Me.dt750_027.RG_DedACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RH_DedACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH_DedACE_IresColumn), Me.dt750_027.RH_DedACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RH_DedACE_IresColumn), value, Me.dt750_027.RH_DedACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RH_DedACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH_DedACE_IresColumn), Me.dt750_027.RH_DedACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RD_DedACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RD_DedACE_IresColumn), Me.dt750_027.RD_DedACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RD_DedACE_IresColumn), value, Me.dt750_027.RD_DedACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RD_DedACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RD_DedACE_IresColumn), Me.dt750_027.RD_DedACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RJ_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RJ_ACE_IresColumn), Me.dt750_027.RJ_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RJ_ACE_IresColumn), value, Me.dt750_027.RJ_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RJ_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RJ_ACE_IresColumn), Me.dt750_027.RJ_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RF_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_ACE_IresColumn), Me.dt750_027.RF_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RF_ACE_IresColumn), value, Me.dt750_027.RF_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RF_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_ACE_IresColumn), Me.dt750_027.RF_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RG_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_ACE_IresColumn), Me.dt750_027.RG_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RG_ACE_IresColumn), value, Me.dt750_027.RG_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RG_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_ACE_IresColumn), Me.dt750_027.RG_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RH_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH_ACE_IresColumn), Me.dt750_027.RH_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RH_ACE_IresColumn), value, Me.dt750_027.RH_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RH_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH_ACE_IresColumn), Me.dt750_027.RH_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RD_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RD_ACE_IresColumn), Me.dt750_027.RD_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.RD_ACE_IresColumn), value, Me.dt750_027.RD_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RD_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RD_ACE_IresColumn), Me.dt750_027.RD_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotUtil_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotUtil_IresColumn), Me.dt750_027.TotUtil_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotUtil_IresColumn), value, Me.dt750_027.TotUtil_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotUtil_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotUtil_IresColumn), Me.dt750_027.TotUtil_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Residuo_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Residuo_ACE_IresColumn), Me.dt750_027.Residuo_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Residuo_ACE_IresColumn), value, Me.dt750_027.Residuo_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Residuo_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Residuo_ACE_IresColumn), Me.dt750_027.Residuo_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S11_Provenienza() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.S11_ProvenienzaColumn), Me.dt750_027.S11_ProvenienzaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.S11_ProvenienzaColumn), value, Me.dt750_027.S11_ProvenienzaColumn.ColumnName)
            End Set
        End Property
        
        Public Property N1NoAde_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N1NoAde_IresColumn), Me.dt750_027.N1NoAde_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.N1NoAde_IresColumn), value, Me.dt750_027.N1NoAde_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1NoAde_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N1NoAde_IresColumn), Me.dt750_027.N1NoAde_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2NoAde_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N2NoAde_IresColumn), Me.dt750_027.N2NoAde_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.N2NoAde_IresColumn), value, Me.dt750_027.N2NoAde_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2NoAde_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N2NoAde_IresColumn), Me.dt750_027.N2NoAde_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8DaRH() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N8DaRHColumn), Me.dt750_027.N8DaRHColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.N8DaRHColumn), value, Me.dt750_027.N8DaRHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8DaRH(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N8DaRHColumn), Me.dt750_027.N8DaRHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S41TotRitRG() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S41TotRitRGColumn), Me.dt750_027.S41TotRitRGColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.S41TotRitRGColumn), value, Me.dt750_027.S41TotRitRGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S41TotRitRG(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S41TotRitRGColumn), Me.dt750_027.S41TotRitRGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S41TotRitRD() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S41TotRitRDColumn), Me.dt750_027.S41TotRitRDColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.S41TotRitRDColumn), value, Me.dt750_027.S41TotRitRDColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S41TotRitRD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.S41TotRitRDColumn), Me.dt750_027.S41TotRitRDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1DaRF() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N1DaRFColumn), Me.dt750_027.N1DaRFColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.N1DaRFColumn), value, Me.dt750_027.N1DaRFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1DaRF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N1DaRFColumn), Me.dt750_027.N1DaRFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2DaRG() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N2DaRGColumn), Me.dt750_027.N2DaRGColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.N2DaRGColumn), value, Me.dt750_027.N2DaRGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2DaRG(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N2DaRGColumn), Me.dt750_027.N2DaRGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N5DaRD() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N5DaRDColumn), Me.dt750_027.N5DaRDColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.N5DaRDColumn), value, Me.dt750_027.N5DaRDColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N5DaRD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N5DaRDColumn), Me.dt750_027.N5DaRDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property N17MutuiAgrTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17MutuiAgrTraColumn), Me.dt750_027.N17MutuiAgrTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17MutuiAgrNewTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17MutuiAgrNewTraColumn), Me.dt750_027.N17MutuiAgrNewTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17MutuiAgrNewTraColumn), value, Me.dt750_027.N17MutuiAgrNewTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiAgrNewTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17MutuiAgrNewTraColumn), Me.dt750_027.N17MutuiAgrNewTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17MutuiImmTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17MutuiImmTraColumn), Me.dt750_027.N17MutuiImmTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17MutuiImmTraColumn), value, Me.dt750_027.N17MutuiImmTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiImmTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17MutuiImmTraColumn), Me.dt750_027.N17MutuiImmTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17MutuiManTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17MutuiManTraColumn), Me.dt750_027.N17MutuiManTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17MutuiManTraColumn), value, Me.dt750_027.N17MutuiManTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiManTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17MutuiManTraColumn), Me.dt750_027.N17MutuiManTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17SpeseTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17SpeseTraColumn), Me.dt750_027.N17SpeseTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17SpeseTraColumn), value, Me.dt750_027.N17SpeseTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17SpeseTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17SpeseTraColumn), Me.dt750_027.N17SpeseTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17ErogStudioTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogStudioTraColumn), Me.dt750_027.N17ErogStudioTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17ErogStudioTraColumn), value, Me.dt750_027.N17ErogStudioTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogStudioTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogStudioTraColumn), Me.dt750_027.N17ErogStudioTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17ErogSpettTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogSpettTraColumn), Me.dt750_027.N17ErogSpettTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17ErogSpettTraColumn), value, Me.dt750_027.N17ErogSpettTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogSpettTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogSpettTraColumn), Me.dt750_027.N17ErogSpettTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17ErogMusicTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogMusicTraColumn), Me.dt750_027.N17ErogMusicTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17ErogMusicTraColumn), value, Me.dt750_027.N17ErogMusicTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogMusicTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogMusicTraColumn), Me.dt750_027.N17ErogMusicTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17ErogSoccTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogSoccTraColumn), Me.dt750_027.N17ErogSoccTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17ErogSoccTraColumn), value, Me.dt750_027.N17ErogSoccTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogSoccTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogSoccTraColumn), Me.dt750_027.N17ErogSoccTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17ErogVeneziaTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogVeneziaTraColumn), Me.dt750_027.N17ErogVeneziaTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17ErogVeneziaTraColumn), value, Me.dt750_027.N17ErogVeneziaTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogVeneziaTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogVeneziaTraColumn), Me.dt750_027.N17ErogVeneziaTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17ErogCalamStraTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogCalamStraTraColumn), Me.dt750_027.N17ErogCalamStraTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17ErogCalamStraTraColumn), value, Me.dt750_027.N17ErogCalamStraTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogCalamStraTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogCalamStraTraColumn), Me.dt750_027.N17ErogCalamStraTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17AltriOneriTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17AltriOneriTraColumn), Me.dt750_027.N17AltriOneriTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17AltriOneriTraColumn), value, Me.dt750_027.N17AltriOneriTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17AltriOneriTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17AltriOneriTraColumn), Me.dt750_027.N17AltriOneriTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17c10Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c10TraColumn), Me.dt750_027.N17c10TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17c10TraColumn), value, Me.dt750_027.N17c10TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c10Tra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c10TraColumn), Me.dt750_027.N17c10TraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17c20Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c20TraColumn), Me.dt750_027.N17c20TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17c20TraColumn), value, Me.dt750_027.N17c20TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c20Tra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c20TraColumn), Me.dt750_027.N17c20TraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17c21Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c21TraColumn), Me.dt750_027.N17c21TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17c21TraColumn), value, Me.dt750_027.N17c21TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c21Tra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c21TraColumn), Me.dt750_027.N17c21TraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17c22Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c22TraColumn), Me.dt750_027.N17c22TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17c22TraColumn), value, Me.dt750_027.N17c22TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c22Tra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c22TraColumn), Me.dt750_027.N17c22TraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17c23Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c23TraColumn), Me.dt750_027.N17c23TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17c23TraColumn), value, Me.dt750_027.N17c23TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c23Tra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c23TraColumn), Me.dt750_027.N17c23TraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17c26Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c26TraColumn), Me.dt750_027.N17c26TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17c26TraColumn), value, Me.dt750_027.N17c26TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c26Tra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c26TraColumn), Me.dt750_027.N17c26TraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17ErogONLUSTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogONLUSTraColumn), Me.dt750_027.N17ErogONLUSTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17ErogONLUSTraColumn), value, Me.dt750_027.N17ErogONLUSTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogONLUSTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogONLUSTraColumn), Me.dt750_027.N17ErogONLUSTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N17ErogOVTra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogOVTraColumn), Me.dt750_027.N17ErogOVTraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N17ErogOVTraColumn), value, Me.dt750_027.N17ErogOVTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogOVTra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17ErogOVTraColumn), Me.dt750_027.N17ErogOVTraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N18c7Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N18c7TraColumn), Me.dt750_027.N18c7TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N18c7TraColumn), value, Me.dt750_027.N18c7TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N18c7Tra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N18c7TraColumn), Me.dt750_027.N18c7TraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N23Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N23TraColumn), Me.dt750_027.N23TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N23TraColumn), value, Me.dt750_027.N23TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N23Tra(bolNegative As Boolean) As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N23TraColumn), Me.dt750_027.N23TraColumn.ColumnName, bolNegative),Long)
            End Get
        End Property

        Public Property N24Tra As Long
            Get
                Return CType(Me.GetFieldlong(MyBase.Item(Me.dt750_027.N24TraColumn), Me.dt750_027.N24TraColumn.ColumnName, false),Long)
            End Get
            Set
                Me.SetField(MyBase.Item(Me.dt750_027.N24TraColumn), value, Me.dt750_027.N24TraColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property N24Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N24TraColumn), dt750_027.N24TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N25Tra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N25TraColumn), dt750_027.N25TraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N25TraColumn), value, dt750_027.N25TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N25Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N25TraColumn), dt750_027.N25TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ProvNolImbarTra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.ProvNolImbarTraColumn), dt750_027.ProvNolImbarTraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.ProvNolImbarTraColumn), value, dt750_027.ProvNolImbarTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ProvNolImbarTra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.ProvNolImbarTraColumn), dt750_027.ProvNolImbarTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16SommeMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16SommeManColumn), dt750_027.N16SommeManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N16SommeManColumn), value, dt750_027.N16SommeManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16SommeMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16SommeManColumn), dt750_027.N16SommeManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16ContrMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16ContrManColumn), dt750_027.N16ContrManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N16ContrManColumn), value, dt750_027.N16ContrManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16ContrMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16ContrManColumn), dt750_027.N16ContrManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16IndenMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16IndenManColumn), dt750_027.N16IndenManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N16IndenManColumn), value, dt750_027.N16IndenManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16IndenMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16IndenManColumn), dt750_027.N16IndenManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16EnasarcoMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16EnasarcoManColumn), dt750_027.N16EnasarcoManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N16EnasarcoManColumn), value, dt750_027.N16EnasarcoManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16EnasarcoMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16EnasarcoManColumn), dt750_027.N16EnasarcoManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16c1Man() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16c1ManColumn), dt750_027.N16c1ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N16c1ManColumn), value, dt750_027.N16c1ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16c1Man(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N16c1ManColumn), dt750_027.N16c1ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiAgrMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17MutuiAgrManColumn), dt750_027.N17MutuiAgrManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17MutuiAgrManColumn), value, dt750_027.N17MutuiAgrManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiAgrMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17MutuiAgrManColumn), dt750_027.N17MutuiAgrManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiAgrNewMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17MutuiAgrNewManColumn), dt750_027.N17MutuiAgrNewManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17MutuiAgrNewManColumn), value, dt750_027.N17MutuiAgrNewManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiAgrNewMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17MutuiAgrNewManColumn), dt750_027.N17MutuiAgrNewManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiImmMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17MutuiImmManColumn), dt750_027.N17MutuiImmManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17MutuiImmManColumn), value, dt750_027.N17MutuiImmManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiImmMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17MutuiImmManColumn), dt750_027.N17MutuiImmManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiManMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17MutuiManManColumn), dt750_027.N17MutuiManManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17MutuiManManColumn), value, dt750_027.N17MutuiManManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiManMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17MutuiManManColumn), dt750_027.N17MutuiManManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17SpeseMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17SpeseManColumn), dt750_027.N17SpeseManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17SpeseManColumn), value, dt750_027.N17SpeseManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17SpeseMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17SpeseManColumn), dt750_027.N17SpeseManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogStudioMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogStudioManColumn), dt750_027.N17ErogStudioManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17ErogStudioManColumn), value, dt750_027.N17ErogStudioManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogStudioMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogStudioManColumn), dt750_027.N17ErogStudioManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogSpettMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogSpettManColumn), dt750_027.N17ErogSpettManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17ErogSpettManColumn), value, dt750_027.N17ErogSpettManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogSpettMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogSpettManColumn), dt750_027.N17ErogSpettManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogMusicMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogMusicManColumn), dt750_027.N17ErogMusicManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17ErogMusicManColumn), value, dt750_027.N17ErogMusicManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogMusicMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogMusicManColumn), dt750_027.N17ErogMusicManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogSoccMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogSoccManColumn), dt750_027.N17ErogSoccManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17ErogSoccManColumn), value, dt750_027.N17ErogSoccManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogSoccMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogSoccManColumn), dt750_027.N17ErogSoccManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogVeneziaMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogVeneziaManColumn), dt750_027.N17ErogVeneziaManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17ErogVeneziaManColumn), value, dt750_027.N17ErogVeneziaManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogVeneziaMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogVeneziaManColumn), dt750_027.N17ErogVeneziaManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogCalamStraMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogCalamStraManColumn), dt750_027.N17ErogCalamStraManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17ErogCalamStraManColumn), value, dt750_027.N17ErogCalamStraManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogCalamStraMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17ErogCalamStraManColumn), dt750_027.N17ErogCalamStraManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17AltriOneriMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17AltriOneriManColumn), dt750_027.N17AltriOneriManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17AltriOneriManColumn), value, dt750_027.N17AltriOneriManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17AltriOneriMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17AltriOneriManColumn), dt750_027.N17AltriOneriManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c10Man() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17c10ManColumn), dt750_027.N17c10ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17c10ManColumn), value, dt750_027.N17c10ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c10Man(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17c10ManColumn), dt750_027.N17c10ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c20Man() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17c20ManColumn), dt750_027.N17c20ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17c20ManColumn), value, dt750_027.N17c20ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c20Man(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17c20ManColumn), dt750_027.N17c20ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c21Man() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17c21ManColumn), dt750_027.N17c21ManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dt750_027.N17c21ManColumn), value, dt750_027.N17c21ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c21Man(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_027.N17c21ManColumn), dt750_027.N17c21ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property N17c22Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c22ManColumn), Me.dt750_027.N17c22ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c22ManColumn), value, Me.dt750_027.N17c22ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c22Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c22ManColumn), Me.dt750_027.N17c22ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c23Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c23ManColumn), Me.dt750_027.N17c23ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c23ManColumn), value, Me.dt750_027.N17c23ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c23Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c23ManColumn), Me.dt750_027.N17c23ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c26Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c26ManColumn), Me.dt750_027.N17c26ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c26ManColumn), value, Me.dt750_027.N17c26ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c26Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c26ManColumn), Me.dt750_027.N17c26ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogONLUSMan() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogONLUSManColumn), Me.dt750_027.N17ErogONLUSManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogONLUSManColumn), value, Me.dt750_027.N17ErogONLUSManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogONLUSMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogONLUSManColumn), Me.dt750_027.N17ErogONLUSManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogOVMan() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogOVManColumn), Me.dt750_027.N17ErogOVManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogOVManColumn), value, Me.dt750_027.N17ErogOVManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogOVMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogOVManColumn), Me.dt750_027.N17ErogOVManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c7Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c7ManColumn), Me.dt750_027.N18c7ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c7ManColumn), value, Me.dt750_027.N18c7ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c7Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c7ManColumn), Me.dt750_027.N18c7ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N23Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N23ManColumn), Me.dt750_027.N23ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N23ManColumn), value, Me.dt750_027.N23ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N23Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N23ManColumn), Me.dt750_027.N23ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N24Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N24ManColumn), Me.dt750_027.N24ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N24ManColumn), value, Me.dt750_027.N24ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N24Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N24ManColumn), Me.dt750_027.N24ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N25Man() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N25ManColumn), Me.dt750_027.N25ManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N25ManColumn), value, Me.dt750_027.N25ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N25Man(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N25ManColumn), Me.dt750_027.N25ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ProvNolImbarMan() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.ProvNolImbarManColumn), Me.dt750_027.ProvNolImbarManColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.ProvNolImbarManColumn), value, Me.dt750_027.ProvNolImbarManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ProvNolImbarMan(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.ProvNolImbarManColumn), Me.dt750_027.ProvNolImbarManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N22c1TR() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N22c1TRColumn), Me.dt750_027.N22c1TRColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N22c1TRColumn), value, Me.dt750_027.N22c1TRColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N22c1TR(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N22c1TRColumn), Me.dt750_027.N22c1TRColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N22c2TR() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N22c2TRColumn), Me.dt750_027.N22c2TRColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N22c2TRColumn), value, Me.dt750_027.N22c2TRColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N22c2TR(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N22c2TRColumn), Me.dt750_027.N22c2TRColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ProvNolImbarRF() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.ProvNolImbarRFColumn), Me.dt750_027.ProvNolImbarRFColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.ProvNolImbarRFColumn), value, Me.dt750_027.ProvNolImbarRFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ProvNolImbarRF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.ProvNolImbarRFColumn), Me.dt750_027.ProvNolImbarRFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_N14_IlliImp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_N14_IlliImpColumn), Me.dt750_027.Perd_N14_IlliImpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.Perd_N14_IlliImpColumn), value, Me.dt750_027.Perd_N14_IlliImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_N14_IlliImp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Perd_N14_IlliImpColumn), Me.dt750_027.Perd_N14_IlliImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdN14IlliImp_Ires() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdN14IlliImp_IresColumn), Me.dt750_027.PerdN14IlliImp_IresColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.PerdN14IlliImp_IresColumn), value, Me.dt750_027.PerdN14IlliImp_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdN14IlliImp_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.PerdN14IlliImp_IresColumn), Me.dt750_027.PerdN14IlliImp_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CalcN14DiPeriodo_Acc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.CalcN14DiPeriodo_AccColumn), Me.dt750_027.CalcN14DiPeriodo_AccColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CalcN14DiPeriodo_AccColumn), value, Me.dt750_027.CalcN14DiPeriodo_AccColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcN14Piena_Acc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.CalcN14Piena_AccColumn), Me.dt750_027.CalcN14Piena_AccColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CalcN14Piena_AccColumn), value, Me.dt750_027.CalcN14Piena_AccColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcN14LavAut_Acc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.CalcN14LavAut_AccColumn), Me.dt750_027.CalcN14LavAut_AccColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CalcN14LavAut_AccColumn), value, Me.dt750_027.CalcN14LavAut_AccColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcPerdRHDiCuiIll_Z() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.CalcPerdRHDiCuiIll_ZColumn), Me.dt750_027.CalcPerdRHDiCuiIll_ZColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CalcPerdRHDiCuiIll_ZColumn), value, Me.dt750_027.CalcPerdRHDiCuiIll_ZColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcPerdRH_Z() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.CalcPerdRH_ZColumn), Me.dt750_027.CalcPerdRH_ZColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.CalcPerdRH_ZColumn), value, Me.dt750_027.CalcPerdRH_ZColumn.ColumnName)
            End Set
        End Property
        
        Public Property ForzaQuadroSocNoOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_027.ForzaQuadroSocNoOpColumn), Me.dt750_027.ForzaQuadroSocNoOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.ForzaQuadroSocNoOpColumn), value, Me.dt750_027.ForzaQuadroSocNoOpColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_Impegno() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_027.S11_ImpegnoColumn), Me.dt750_027.S11_ImpegnoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.S11_ImpegnoColumn), value, Me.dt750_027.S11_ImpegnoColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_SoggNoObblComp() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_027.S11_SoggNoObblCompColumn), Me.dt750_027.S11_SoggNoObblCompColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.S11_SoggNoObblCompColumn), value, Me.dt750_027.S11_SoggNoObblCompColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_Esclusione() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.S11_EsclusioneColumn), Me.dt750_027.S11_EsclusioneColumn.ColumnName)
            End Get
            Set
                If Not "|0|2|3|4|5|6|7|8|9|10|11|".Contains("|" & value.ToString & "|") Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_Esclusione della tabella 750_027", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_027.S11_EsclusioneColumn), value, Me.dt750_027.S11_EsclusioneColumn.ColumnName)
                End If
                
            End Set
        End Property
        
        Public Property S11_CausaDisap() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.S11_CausaDisapColumn), Me.dt750_027.S11_CausaDisapColumn.ColumnName)
            End Get
            Set
                If Not "0|2|3|4|5|6|7|8|9|99".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_CausaDisap della tabella 750_027", value.ToString))
                Else
                    Me.SetField(Me(Me.dt750_027.S11_CausaDisapColumn), value, Me.dt750_027.S11_CausaDisapColumn.ColumnName)
                End If
                
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
Inherits DataSetBase
  Partial Public Class _750_027Row
    Inherits DataRowBase

			Public Property S11_SocNonOp() As Int16
    		Get
					Return Me.GetFieldShort(Me(Me.dt750_027.S11_SocNonOpColumn), Me.dt750_027.S11_SocNonOpColumn.ColumnName)
    		End Get
    		Set(ByVal value As Int16)
					If "0|1|2|3".Contains(value.ToString) = False Then
						MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_SocNonOp della tabella 750_027", value.ToString))
					Else
						Me.SetField(Me(Me.dt750_027.S11_SocNonOpColumn), value, Me.dt750_027.S11_SocNonOpColumn.ColumnName)
					End If
    		End Set
    	End Property

			Public Property S11_Irap() As Int16
    		Get
					Return Me.GetFieldShort(Me(Me.dt750_027.S11_IrapColumn), Me.dt750_027.S11_IrapColumn.ColumnName)
    		End Get
    		Set(ByVal value As Int16)
					If "0|1|2|3".Contains(value.ToString) = False Then
						MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_Irap della tabella 750_027", value.ToString))
					Else
						Me.SetField(Me(Me.dt750_027.S11_IrapColumn), value, Me.dt750_027.S11_IrapColumn.ColumnName)
					End If
    		End Set
    	End Property

			Public Property S11_IVA() As Int16
    		Get
					Return Me.GetFieldShort(Me(Me.dt750_027.S11_IVAColumn), Me.dt750_027.S11_IVAColumn.ColumnName)
    		End Get
    		Set(ByVal value As Int16)
					If "0|1|2|3".Contains(value.ToString) = False Then
						MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_IVA della tabella 750_027", value.ToString))
					Else
						Me.SetField(Me(Me.dt750_027.S11_IVAColumn), value, Me.dt750_027.S11_IVAColumn.ColumnName)
					End If
    		End Set
    	End Property

			Public Property S11_CasiPar() As Int16
    		Get
					Return Me.GetFieldShort(Me(Me.dt750_027.S11_CasiParColumn), Me.dt750_027.S11_CasiParColumn.ColumnName)
    		End Get
    		Set(ByVal value As Int16)
					If "0|1|2".Contains(value.ToString) = False Then
						MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S11_CasiPar della tabella 750_027", value.ToString))
					Else
						Me.SetField(Me(Me.dt750_027.S11_CasiParColumn), value, Me.dt750_027.S11_CasiParColumn.ColumnName)
					End If
    		End Set
    	End Property

			Public Property AnnoPrec3_GG() As Int16
    		Get
					Return Me.GetFieldShort(Me(Me.dt750_027.AnnoPrec3_GGColumn), Me.dt750_027.AnnoPrec3_GGColumn.ColumnName)
    		End Get
    		Set(ByVal value As Int16)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_GGColumn), value, Me.dt750_027.AnnoPrec3_GGColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads Property AnnoPrec3_Beni() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_BeniColumn), Me.dt750_027.AnnoPrec3_BeniColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_BeniColumn), value, Me.dt750_027.AnnoPrec3_BeniColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_Beni(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_BeniColumn), Me.dt750_027.AnnoPrec3_BeniColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec3_ImmA10() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ImmA10Column), Me.dt750_027.AnnoPrec3_ImmA10Column.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_ImmA10Column), value, Me.dt750_027.AnnoPrec3_ImmA10Column.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_ImmA10(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ImmA10Column), Me.dt750_027.AnnoPrec3_ImmA10Column.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec3_ImmAb() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ImmAbColumn), Me.dt750_027.AnnoPrec3_ImmAbColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_ImmAbColumn), value, Me.dt750_027.AnnoPrec3_ImmAbColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_ImmAb(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ImmAbColumn), Me.dt750_027.AnnoPrec3_ImmAbColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec3_Imm() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ImmColumn), Me.dt750_027.AnnoPrec3_ImmColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_ImmColumn), value, Me.dt750_027.AnnoPrec3_ImmColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_Imm(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ImmColumn), Me.dt750_027.AnnoPrec3_ImmColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec3_Altre() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_AltreColumn), Me.dt750_027.AnnoPrec3_AltreColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_AltreColumn), value, Me.dt750_027.AnnoPrec3_AltreColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_Altre(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_AltreColumn), Me.dt750_027.AnnoPrec3_AltreColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec3_Ricavi() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_RicaviColumn), Me.dt750_027.AnnoPrec3_RicaviColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_RicaviColumn), value, Me.dt750_027.AnnoPrec3_RicaviColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_Ricavi(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_RicaviColumn), Me.dt750_027.AnnoPrec3_RicaviColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec3_IncRim() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_IncRimColumn), Me.dt750_027.AnnoPrec3_IncRimColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_IncRimColumn), value, Me.dt750_027.AnnoPrec3_IncRimColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_IncRim(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_IncRimColumn), Me.dt750_027.AnnoPrec3_IncRimColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec3_Prov() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ProvColumn), Me.dt750_027.AnnoPrec3_ProvColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_ProvColumn), value, Me.dt750_027.AnnoPrec3_ProvColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_Prov(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ProvColumn), Me.dt750_027.AnnoPrec3_ProvColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec3_Comuni() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ComuniColumn), Me.dt750_027.AnnoPrec3_ComuniColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec3_ComuniColumn), value, Me.dt750_027.AnnoPrec3_ComuniColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec3_Comuni(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec3_ComuniColumn), Me.dt750_027.AnnoPrec3_ComuniColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Property AnnoPrec2_GG() As Int16
    		Get
					Return Me.GetFieldShort(Me(Me.dt750_027.AnnoPrec2_GGColumn), Me.dt750_027.AnnoPrec2_GGColumn.ColumnName)
    		End Get
    		Set(ByVal value As Int16)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_GGColumn), value, Me.dt750_027.AnnoPrec2_GGColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads Property AnnoPrec2_Beni() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_BeniColumn), Me.dt750_027.AnnoPrec2_BeniColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_BeniColumn), value, Me.dt750_027.AnnoPrec2_BeniColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec2_Beni(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_BeniColumn), Me.dt750_027.AnnoPrec2_BeniColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec2_ImmA10() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ImmA10Column), Me.dt750_027.AnnoPrec2_ImmA10Column.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_ImmA10Column), value, Me.dt750_027.AnnoPrec2_ImmA10Column.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec2_ImmA10(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ImmA10Column), Me.dt750_027.AnnoPrec2_ImmA10Column.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec2_ImmAb() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ImmAbColumn), Me.dt750_027.AnnoPrec2_ImmAbColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_ImmAbColumn), value, Me.dt750_027.AnnoPrec2_ImmAbColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec2_ImmAb(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ImmAbColumn), Me.dt750_027.AnnoPrec2_ImmAbColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec2_Imm() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ImmColumn), Me.dt750_027.AnnoPrec2_ImmColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_ImmColumn), value, Me.dt750_027.AnnoPrec2_ImmColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec2_Imm(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ImmColumn), Me.dt750_027.AnnoPrec2_ImmColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec2_Altre() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_AltreColumn), Me.dt750_027.AnnoPrec2_AltreColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_AltreColumn), value, Me.dt750_027.AnnoPrec2_AltreColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec2_Altre(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_AltreColumn), Me.dt750_027.AnnoPrec2_AltreColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec2_Ricavi() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_RicaviColumn), Me.dt750_027.AnnoPrec2_RicaviColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_RicaviColumn), value, Me.dt750_027.AnnoPrec2_RicaviColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec2_Ricavi(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_RicaviColumn), Me.dt750_027.AnnoPrec2_RicaviColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec2_IncRim() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_IncRimColumn), Me.dt750_027.AnnoPrec2_IncRimColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_IncRimColumn), value, Me.dt750_027.AnnoPrec2_IncRimColumn.ColumnName)
    		End Set
    	End Property

			Public Overloads ReadOnly Property AnnoPrec2_IncRim(bolNegative as Boolean) as Long
    		Get
    					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_IncRimColumn), Me.dt750_027.AnnoPrec2_IncRimColumn.ColumnName, bolNegative)
    		End Get
    	End Property

			Public Overloads Property AnnoPrec2_Prov() As Long
    		Get
					Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ProvColumn), Me.dt750_027.AnnoPrec2_ProvColumn.ColumnName, False)
    		End Get
    		Set(ByVal value as Long)
    				Me.SetField(Me(Me.dt750_027.AnnoPrec2_ProvColumn), value, Me.dt750_027.AnnoPrec2_ProvColumn.ColumnName)
    		End Set
    	End Property

	End Class


End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Overloads ReadOnly Property AnnoPrec2_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ProvColumn), Me.dt750_027.AnnoPrec2_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec2_Comuni() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ComuniColumn), Me.dt750_027.AnnoPrec2_ComuniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec2_ComuniColumn), value, Me.dt750_027.AnnoPrec2_ComuniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec2_Comuni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec2_ComuniColumn), Me.dt750_027.AnnoPrec2_ComuniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_GG() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_027.AnnoPrec_GGColumn), Me.dt750_027.AnnoPrec_GGColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_GGColumn), value, Me.dt750_027.AnnoPrec_GGColumn.ColumnName)
            End Set
        End Property

        Public Property AnnoPrec_Beni() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_BeniColumn), Me.dt750_027.AnnoPrec_BeniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_BeniColumn), value, Me.dt750_027.AnnoPrec_BeniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_Beni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_BeniColumn), Me.dt750_027.AnnoPrec_BeniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_ImmA10() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ImmA10Column), Me.dt750_027.AnnoPrec_ImmA10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_ImmA10Column), value, Me.dt750_027.AnnoPrec_ImmA10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_ImmA10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ImmA10Column), Me.dt750_027.AnnoPrec_ImmA10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_ImmAb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ImmAbColumn), Me.dt750_027.AnnoPrec_ImmAbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_ImmAbColumn), value, Me.dt750_027.AnnoPrec_ImmAbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_ImmAb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ImmAbColumn), Me.dt750_027.AnnoPrec_ImmAbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_Imm() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ImmColumn), Me.dt750_027.AnnoPrec_ImmColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_ImmColumn), value, Me.dt750_027.AnnoPrec_ImmColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_Imm(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ImmColumn), Me.dt750_027.AnnoPrec_ImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_Altre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_AltreColumn), Me.dt750_027.AnnoPrec_AltreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_AltreColumn), value, Me.dt750_027.AnnoPrec_AltreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_Altre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_AltreColumn), Me.dt750_027.AnnoPrec_AltreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_Ricavi() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_RicaviColumn), Me.dt750_027.AnnoPrec_RicaviColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_RicaviColumn), value, Me.dt750_027.AnnoPrec_RicaviColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_Ricavi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_RicaviColumn), Me.dt750_027.AnnoPrec_RicaviColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_IncRim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_IncRimColumn), Me.dt750_027.AnnoPrec_IncRimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_IncRimColumn), value, Me.dt750_027.AnnoPrec_IncRimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_IncRim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_IncRimColumn), Me.dt750_027.AnnoPrec_IncRimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ProvColumn), Me.dt750_027.AnnoPrec_ProvColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_ProvColumn), value, Me.dt750_027.AnnoPrec_ProvColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ProvColumn), Me.dt750_027.AnnoPrec_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AnnoPrec_Comuni() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ComuniColumn), Me.dt750_027.AnnoPrec_ComuniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.AnnoPrec_ComuniColumn), value, Me.dt750_027.AnnoPrec_ComuniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AnnoPrec_Comuni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.AnnoPrec_ComuniColumn), Me.dt750_027.AnnoPrec_ComuniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_Beni() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_BeniColumn), Me.dt750_027.Med_BeniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_BeniColumn), value, Me.dt750_027.Med_BeniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_Beni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_BeniColumn), Me.dt750_027.Med_BeniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_ImmA10() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ImmA10Column), Me.dt750_027.Med_ImmA10Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_ImmA10Column), value, Me.dt750_027.Med_ImmA10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_ImmA10(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ImmA10Column), Me.dt750_027.Med_ImmA10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_ImmAb() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ImmAbColumn), Me.dt750_027.Med_ImmAbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_ImmAbColumn), value, Me.dt750_027.Med_ImmAbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_ImmAb(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ImmAbColumn), Me.dt750_027.Med_ImmAbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_Imm() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ImmColumn), Me.dt750_027.Med_ImmColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_ImmColumn), value, Me.dt750_027.Med_ImmColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_Imm(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ImmColumn), Me.dt750_027.Med_ImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_Altre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_AltreColumn), Me.dt750_027.Med_AltreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_AltreColumn), value, Me.dt750_027.Med_AltreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_Altre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_AltreColumn), Me.dt750_027.Med_AltreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_Ricavi() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_RicaviColumn), Me.dt750_027.Med_RicaviColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_RicaviColumn), value, Me.dt750_027.Med_RicaviColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_Ricavi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_RicaviColumn), Me.dt750_027.Med_RicaviColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_IncRim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_IncRimColumn), Me.dt750_027.Med_IncRimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_IncRimColumn), value, Me.dt750_027.Med_IncRimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_IncRim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_IncRimColumn), Me.dt750_027.Med_IncRimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_Prov() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ProvColumn), Me.dt750_027.Med_ProvColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_ProvColumn), value, Me.dt750_027.Med_ProvColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ProvColumn), Me.dt750_027.Med_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Med_Comuni() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ComuniColumn), Me.dt750_027.Med_ComuniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.Med_ComuniColumn), value, Me.dt750_027.Med_ComuniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Med_Comuni(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.Med_ComuniColumn), Me.dt750_027.Med_ComuniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S12_c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S12_c1Column), Me.dt750_027.S12_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.S12_c1Column), value, Me.dt750_027.S12_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S12_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S12_c1Column), Me.dt750_027.S12_c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S12_c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S12_c4Column), Me.dt750_027.S12_c4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_027.S12_c4Column), value, Me.dt750_027.S12_c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S12_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.S12_c4Column), Me.dt750_027.S12_c4Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class _750_034DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcCalc_X = MyBase.Columns("Calc_X")
            Me.dcForzaQuadro = MyBase.Columns("ForzaQuadro")
            Me.dcIniUtiCre = MyBase.Columns("IniUtiCre")
            Me.dcX1_DI = MyBase.Columns("X1_DI")
            Me.dcX1_DaRT = MyBase.Columns("X1_DaRT")
            Me.dcX1Debito = MyBase.Columns("X1Debito")
            Me.dcX1Cred = MyBase.Columns("X1Cred")
            Me.dcX1Ecc = MyBase.Columns("X1Ecc")
            Me.dcX1Rimb = MyBase.Columns("X1Rimb")
            Me.dcX1Comp = MyBase.Columns("X1Comp")
            Me.dcX2Debito = MyBase.Columns("X2Debito")
            Me.dcX2Cred = MyBase.Columns("X2Cred")
            Me.dcX2Ecc = MyBase.Columns("X2Ecc")
            Me.dcX2Rimb = MyBase.Columns("X2Rimb")
            Me.dcX2Comp = MyBase.Columns("X2Comp")
            Me.dcX3Debito = MyBase.Columns("X3Debito")
            Me.dcX3Ecc = MyBase.Columns("X3Ecc")
            Me.dcX3Rimb = MyBase.Columns("X3Rimb")
            Me.dcX3Comp = MyBase.Columns("X3Comp")
            Me.dcX4Debito = MyBase.Columns("X4Debito")
            Me.dcX4Ecc = MyBase.Columns("X4Ecc")
            Me.dcX4Rimb = MyBase.Columns("X4Rimb")
            Me.dcX4ADebito = MyBase.Columns("X4ADebito")
            Me.dcX4AEcc = MyBase.Columns("X4AEcc")
            Me.dcX4ARimb = MyBase.Columns("X4ARimb")
            Me.dcX5Debito = MyBase.Columns("X5Debito")
            Me.dcX5Ecc = MyBase.Columns("X5Ecc")
            Me.dcX5Rimb = MyBase.Columns("X5Rimb")
            Me.dcX6Debito = MyBase.Columns("X6Debito")
            Me.dcX6Ecc = MyBase.Columns("X6Ecc")
            Me.dcX6Rimb = MyBase.Columns("X6Rimb")
            Me.dcX6Comp = MyBase.Columns("X6Comp")
            Me.dcX7Debito = MyBase.Columns("X7Debito")
            Me.dcX7Ecc = MyBase.Columns("X7Ecc")
            Me.dcX7Rimb = MyBase.Columns("X7Rimb")
            Me.dcX8Debito = MyBase.Columns("X8Debito")
            Me.dcX8Ecc = MyBase.Columns("X8Ecc")
            Me.dcX8Rimb = MyBase.Columns("X8Rimb")
            Me.dcX8Comp = MyBase.Columns("X8Comp")
            Me.dcX9Debito = MyBase.Columns("X9Debito")
            Me.dcX9Ecc = MyBase.Columns("X9Ecc")
            Me.dcX9Rimb = MyBase.Columns("X9Rimb")
            Me.dcX9Comp = MyBase.Columns("X9Comp")
            Me.dcX10Debito = MyBase.Columns("X10Debito")
            Me.dcX10Ecc = MyBase.Columns("X10Ecc")
            Me.dcX10Rimb = MyBase.Columns("X10Rimb")
            Me.dcX10Comp = MyBase.Columns("X10Comp")
            Me.dcX11Debito = MyBase.Columns("X11Debito")
            Me.dcX11Ecc = MyBase.Columns("X11Ecc")
            Me.dcX11Rimb = MyBase.Columns("X11Rimb")
            Me.dcX11Comp = MyBase.Columns("X11Comp")
            Me.dcX12Debito = MyBase.Columns("X12Debito")
            Me.dcX12Ecc = MyBase.Columns("X12Ecc")
            Me.dcX12Rimb = MyBase.Columns("X12Rimb")
            Me.dcX12Comp = MyBase.Columns("X12Comp")
            Me.dcX13Debito = MyBase.Columns("X13Debito")
            Me.dcX13Ecc = MyBase.Columns("X13Ecc")
            Me.dcX13Rimb = MyBase.Columns("X13Rimb")
            Me.dcX13Comp = MyBase.Columns("X13Comp")
            Me.dcX14_DI = MyBase.Columns("X14_DI")
            Me.dcX14_DaRQ = MyBase.Columns("X14_DaRQ")
            Me.dcX14Debito = MyBase.Columns("X14Debito")
            Me.dcX14Cred = MyBase.Columns("X14Cred")
            Me.dcX14Ecc = MyBase.Columns("X14Ecc")
            Me.dcX14Rimb = MyBase.Columns("X14Rimb")
            Me.dcX14Comp = MyBase.Columns("X14Comp")
            Me.dcX15Debito = MyBase.Columns("X15Debito")
            Me.dcX15Ecc = MyBase.Columns("X15Ecc")
            Me.dcX15Rimb = MyBase.Columns("X15Rimb")
            Me.dcX16Debito = MyBase.Columns("X16Debito")
            Me.dcX16Ecc = MyBase.Columns("X16Ecc")
            Me.dcX16Rimb = MyBase.Columns("X16Rimb")
            Me.dcX16Comp = MyBase.Columns("X16Comp")
            Me.dcX17Debito = MyBase.Columns("X17Debito")
            Me.dcX17Ecc = MyBase.Columns("X17Ecc")
            Me.dcX17Rimb = MyBase.Columns("X17Rimb")
            Me.dcX17Comp = MyBase.Columns("X17Comp")
            Me.dcX18Debito = MyBase.Columns("X18Debito")
            Me.dcX18Ecc = MyBase.Columns("X18Ecc")
            Me.dcX18Rimb = MyBase.Columns("X18Rimb")
            Me.dcX18Comp = MyBase.Columns("X18Comp")
            Me.dcX21Debito = MyBase.Columns("X21Debito")
            Me.dcX21Ecc = MyBase.Columns("X21Ecc")
            Me.dcX21Rimb = MyBase.Columns("X21Rimb")
            Me.dcX24_DI = MyBase.Columns("X24_DI")
            Me.dcX24_DaRW = MyBase.Columns("X24_DaRW")
            Me.dcX24Debito = MyBase.Columns("X24Debito")
            Me.dcX24Cred = MyBase.Columns("X24Cred")
            Me.dcX24Ecc = MyBase.Columns("X24Ecc")
            Me.dcX24Rimb = MyBase.Columns("X24Rimb")
            Me.dcX24Comp = MyBase.Columns("X24Comp")
            Me.dcX25_DI = MyBase.Columns("X25_DI")
            Me.dcX25_DaRW = MyBase.Columns("X25_DaRW")
            Me.dcX25Debito = MyBase.Columns("X25Debito")
            Me.dcX25Cred = MyBase.Columns("X25Cred")
            Me.dcX25Ecc = MyBase.Columns("X25Ecc")
            Me.dcX25Rimb = MyBase.Columns("X25Rimb")
            Me.dcX25Comp = MyBase.Columns("X25Comp")
            Me.dcSezIITotComp = MyBase.Columns("SezIITotComp")
            Me.dcNumRighi_SezII = MyBase.Columns("NumRighi_SezII")
            Me.dcUtiCreQuaRQ = MyBase.Columns("UtiCreQuaRQ")
            Me.dcUtiCreAltri_I = MyBase.Columns("UtiCreAltri_I")
            Me.dcUtiCreAltri_III = MyBase.Columns("UtiCreAltri_III")
            Me.dcModCompInt = MyBase.Columns("ModCompInt")
            Me.dcSezII_EccCre = MyBase.Columns("SezII_EccCre")
            Me.dcSezII_Rimb = MyBase.Columns("SezII_Rimb")
            Me.dcX35EsoneroGar = MyBase.Columns("X35EsoneroGar")
            Me.dcX35Firma = MyBase.Columns("X35Firma")
            Me.dcX35Interpello = MyBase.Columns("X35Interpello")
            Me.dcX35_A = MyBase.Columns("X35_A")
            Me.dcX35_B = MyBase.Columns("X35_B")
            Me.dcX35_C = MyBase.Columns("X35_C")
            Me.dcX35Firma_2 = MyBase.Columns("X35Firma_2")
            Me.dcNumModSezIV = MyBase.Columns("NumModSezIV")
            Me.dcTotSez_IV = MyBase.Columns("TotSez_IV")
            Me.dcX51Ecc = MyBase.Columns("X51Ecc")
            Me.dcX51DiCui = MyBase.Columns("X51DiCui")
            Me.dcX51Rit = MyBase.Columns("X51Rit")
            Me.dcX51CreRimb = MyBase.Columns("X51CreRimb")
            Me.dcX51CreUt = MyBase.Columns("X51CreUt")
            Me.dcIrap_Cred = MyBase.Columns("Irap_Cred")
            Me.dcIrap_Ecc = MyBase.Columns("Irap_Ecc")
            Me.dcIrap_Rimb = MyBase.Columns("Irap_Rimb")
            Me.dcIrap_Comp = MyBase.Columns("Irap_Comp")
            Me.dcRipTributi = MyBase.Columns("RipTributi")
            Me.dcTotCreF24_RX = MyBase.Columns("TotCreF24_RX")
            Me.dcTotCreF24_IQ = MyBase.Columns("TotCreF24_IQ")
            Me.dcIS90 = MyBase.Columns("IS90")
            Me.dcTotCreF24 = MyBase.Columns("TotCreF24")
            Me.dcImpSosRidEsPrec = MyBase.Columns("ImpSosRidEsPrec")
            Me.dcImpSosRidEsCorr = MyBase.Columns("ImpSosRidEsCorr")
            Me.dcImpSosRidRate = MyBase.Columns("ImpSosRidRate")
            Me.dcFlagUtiCre = MyBase.Columns("FlagUtiCre")
            Me.dcSalIrap = MyBase.Columns("SalIrap")
            Me.dcAcc1Irap = MyBase.Columns("Acc1Irap")
            Me.dcImpSostQ49 = MyBase.Columns("ImpSostQ49")
            Me.dcAcc1Etica = MyBase.Columns("Acc1Etica")
            Me.dcSalIVAFE = MyBase.Columns("SalIVAFE")
            Me.dcAcc1IVAFE = MyBase.Columns("Acc1IVAFE")
            Me.dcSalIVIE = MyBase.Columns("SalIVIE")
            Me.dcAcc1IVIE = MyBase.Columns("Acc1IVIE")
            Me.dcDirCamPrinc = MyBase.Columns("DirCamPrinc")
            Me.dcDirCamUniLoc = MyBase.Columns("DirCamUniLoc")
            Me.dcDirCamTot = MyBase.Columns("DirCamTot")
            Me.dcIvaStuE = MyBase.Columns("IvaStuE")
            Me.dcIvaStuF = MyBase.Columns("IvaStuF")
            Me.dcIvaStuG = MyBase.Columns("IvaStuG")
            Me.dcIvaStu = MyBase.Columns("IvaStu")
            Me.dcSalSostQ8 = MyBase.Columns("SalSostQ8")
            Me.dcImpSostQ14 = MyBase.Columns("ImpSostQ14")
            Me.dcImpSostQ19Man = MyBase.Columns("ImpSostQ19Man")
            Me.dcImpSostQ19 = MyBase.Columns("ImpSostQ19")
            Me.dcImpSostQ24 = MyBase.Columns("ImpSostQ24")
            Me.dcImpSostQ25c4 = MyBase.Columns("ImpSostQ25c4")
            Me.dcImpSostQ25c6 = MyBase.Columns("ImpSostQ25c6")
            Me.dcImpSostQ28 = MyBase.Columns("ImpSostQ28")
            Me.dcImpSostQ69_1 = MyBase.Columns("ImpSostQ69_1")
            Me.dcImpSosNoleggio = MyBase.Columns("ImpSosNoleggio")
            Me.dcImpSostQ97 = MyBase.Columns("ImpSostQ97")
            Me.dcImpSostQ98 = MyBase.Columns("ImpSostQ98")
            Me.dcDataScad = MyBase.Columns("DataScad")
            Me.dcImpAdegEsIni_Giu = MyBase.Columns("ImpAdegEsIni_Giu")
            Me.dcSalSostT10 = MyBase.Columns("SalSostT10")
            Me.dcSalSostT29 = MyBase.Columns("SalSostT29")
            Me.dcSalSostT39 = MyBase.Columns("SalSostT39")
            Me.dcSalSostT105T106_II = MyBase.Columns("SalSostT105T106_II")
            Me.dcSalSostT107T108 = MyBase.Columns("SalSostT107T108")
            Me.dcImpUtiliAssogRM = MyBase.Columns("ImpUtiliAssogRM")
            Me.dcSalSostM17 = MyBase.Columns("SalSostM17")
            Me.dcSalSostM18 = MyBase.Columns("SalSostM18")
            Me.dcSostM_SezVII = MyBase.Columns("SostM_SezVII")
            Me.dcSostM_SezVII_I = MyBase.Columns("SostM_SezVII_I")
            Me.dcImpSost20_Q14_5 = MyBase.Columns("ImpSost20_Q14_5")
            Me.dcImpSost20_Q92_5 = MyBase.Columns("ImpSost20_Q92_5")
            Me.dcImpSost20_Q93_5 = MyBase.Columns("ImpSost20_Q93_5")
            Me.dcImpSost21_Q14_4 = MyBase.Columns("ImpSost21_Q14_4")
            Me.dcImpSost22_Q14_3 = MyBase.Columns("ImpSost22_Q14_3")
            Me.dcImpSost22_Q19_3 = MyBase.Columns("ImpSost22_Q19_3")
            Me.dcImpSost22_Q19_3Rid = MyBase.Columns("ImpSost22_Q19_3Rid")
            Me.dcImpSost22_Q24_3 = MyBase.Columns("ImpSost22_Q24_3")
            Me.dcImpSost22_Q92_III = MyBase.Columns("ImpSost22_Q92_III")
            Me.dcImpSost22_Q93_3 = MyBase.Columns("ImpSost22_Q93_3")
            Me.dcImpSost22_Q100_3 = MyBase.Columns("ImpSost22_Q100_3")
            Me.dcImpSost22_Q110_3 = MyBase.Columns("ImpSost22_Q110_3")
            Me.dcTotSaldo = MyBase.Columns("TotSaldo")
            Me.dcTotCreDimI = MyBase.Columns("TotCreDimI")
            Me.dcTotVersI = MyBase.Columns("TotVersI")
            Me.dcAcc2Irap = MyBase.Columns("Acc2Irap")
            Me.dcAcc2Etica = MyBase.Columns("Acc2Etica")
            Me.dcAcc2IVAFE = MyBase.Columns("Acc2IVAFE")
            Me.dcAcc2IVIE = MyBase.Columns("Acc2IVIE")
            Me.dcAcc2Cripto = MyBase.Columns("Acc2Cripto")
            Me.dcTot2Acc = MyBase.Columns("Tot2Acc")
            Me.dcTotCreDimII = MyBase.Columns("TotCreDimII")
            Me.dcTotVersII = MyBase.Columns("TotVersII")
            Me.dcTotVers = MyBase.Columns("TotVers")
            Me.dcImpSost21_Q14_5 = MyBase.Columns("ImpSost21_Q14_5")
            Me.dcImpSost22_Q14_4 = MyBase.Columns("ImpSost22_Q14_4")
            Me.dcImpSost22_Q14_5 = MyBase.Columns("ImpSost22_Q14_5")
            Me.dcImpSost22_Q92_5 = MyBase.Columns("ImpSost22_Q92_5")
            Me.dcImpSost22_Q92_6 = MyBase.Columns("ImpSost22_Q92_6")
            Me.dcImpSost22_Q93_5 = MyBase.Columns("ImpSost22_Q93_5")
            Me.dcImpSost22_Q93_6 = MyBase.Columns("ImpSost22_Q93_6")
            Me.dcImpSost22_Q110_5 = MyBase.Columns("ImpSost22_Q110_5")
            Me.dcImpSost22_Q110_6 = MyBase.Columns("ImpSost22_Q110_6")
            Me.dcImpSost23_Q14_3 = MyBase.Columns("ImpSost23_Q14_3")
            Me.dcImpSost23_Q14_4 = MyBase.Columns("ImpSost23_Q14_4")
            Me.dcImpSost23_Q14_5 = MyBase.Columns("ImpSost23_Q14_5")
            Me.dcImpSost23_Q19_3 = MyBase.Columns("ImpSost23_Q19_3")
            Me.dcImpSost23_Q19_3Rid = MyBase.Columns("ImpSost23_Q19_3Rid")
            Me.dcImpSost23_Q24_3 = MyBase.Columns("ImpSost23_Q24_3")
            Me.dcImpSost23_RM_3NovNew = MyBase.Columns("ImpSost23_RM_3NovNew")
            Me.dcImpSost23_RT_3NovNew = MyBase.Columns("ImpSost23_RT_3NovNew")
            Me.dcImpSost23_RT_3GiuNew = MyBase.Columns("ImpSost23_RT_3GiuNew")
            Me.dcImpSosResidua = MyBase.Columns("ImpSosResidua")
            Me.dcAnnotazioni = MyBase.Columns("Annotazioni")
            Me.dcCalc_Cam = MyBase.Columns("Calc_Cam")
            Me.dcTipoSez = MyBase.Columns("TipoSez")
            Me.dcCodEnteLoc = MyBase.Columns("CodEnteLoc")
            Me.dcPercMagg = MyBase.Columns("PercMagg")
            Me.dcImpMagg = MyBase.Columns("ImpMagg")
            Me.dcTipoSogg = MyBase.Columns("TipoSogg")
            Me.dcTipoCateg = MyBase.Columns("TipoCateg")
            Me.dcConfFatt = MyBase.Columns("ConfFatt")
            Me.dcCalc_Fatt = MyBase.Columns("Calc_Fatt")
            Me.dcE_Fatturato = MyBase.Columns("E_Fatturato")
            Me.dcIscritto = MyBase.Columns("Iscritto")
            Me.dcIscrittoREA = MyBase.Columns("IscrittoREA")
            Me.dcDirCamDovuto = MyBase.Columns("DirCamDovuto")
            Me.dcDirCamVers = MyBase.Columns("DirCamVers")
            Me.dcNumUniLoc = MyBase.Columns("NumUniLoc")
            Me.dcDirCamDovLoc = MyBase.Columns("DirCamDovLoc")
            Me.dcDirCamVersSede = MyBase.Columns("DirCamVersSede")
            Me.dcDirCamAnnoRif = MyBase.Columns("DirCamAnnoRif")
            Me.dcDirAnnuo = MyBase.Columns("DirAnnuo")
            Me.dcDirAnnuoTot = MyBase.Columns("DirAnnuoTot")
            Me.dcPagato = MyBase.Columns("Pagato")
            Me.dcSalIrapP = MyBase.Columns("SalIrapP")
            Me.dcAcc1IrapP = MyBase.Columns("Acc1IrapP")
            Me.dcSalAltreImpP = MyBase.Columns("SalAltreImpP")
            Me.dcTotSalP = MyBase.Columns("TotSalP")
            Me.dcTotCreDimIP = MyBase.Columns("TotCreDimIP")
            Me.dcTotVersIP = MyBase.Columns("TotVersIP")
            Me.dcAcc2IrapP = MyBase.Columns("Acc2IrapP")
            Me.dcAcc2EticaP = MyBase.Columns("Acc2EticaP")
            Me.dcTot2AccP = MyBase.Columns("Tot2AccP")
            Me.dcTotCreDimIIP = MyBase.Columns("TotCreDimIIP")
            Me.dcTotVersIIP = MyBase.Columns("TotVersIIP")
            Me.dcTotVersP = MyBase.Columns("TotVersP")
            Me.dcSalIrapD = MyBase.Columns("SalIrapD")
            Me.dcAcc1IrapD = MyBase.Columns("Acc1IrapD")
            Me.dcIvaParD = MyBase.Columns("IvaParD")
            Me.dcIvaStuD = MyBase.Columns("IvaStuD")
            Me.dcTotMagStudiD = MyBase.Columns("TotMagStudiD")
            Me.dcSalAltreImpD = MyBase.Columns("SalAltreImpD")
            Me.dcTotSalD = MyBase.Columns("TotSalD")
            Me.dcTotCreDimID = MyBase.Columns("TotCreDimID")
            Me.dcTotVersID = MyBase.Columns("TotVersID")
            Me.dcAcc2IrapD = MyBase.Columns("Acc2IrapD")
            Me.dcAcc2EticaD = MyBase.Columns("Acc2EticaD")
            Me.dcTot2AccD = MyBase.Columns("Tot2AccD")
            Me.dcTotCreDimIID = MyBase.Columns("TotCreDimIID")
            Me.dcTotVersIID = MyBase.Columns("TotVersIID")
            Me.dcTotVersD = MyBase.Columns("TotVersD")
            Me.dcSaldoDebCred = MyBase.Columns("SaldoDebCred")
            Me.dcIva_No241 = MyBase.Columns("Iva_No241")
            Me.dcIva_NoVistoConf = MyBase.Columns("Iva_NoVistoConf")
            Me.dcCreImp = MyBase.Columns("CreImp")
            Me.dcIR30 = MyBase.Columns("IR30")
            Me.dcPrato = MyBase.Columns("Prato")
            Me.dcW2_CalcCredIRES = MyBase.Columns("W2_CalcCredIRES")
            Me.dcW_CalcCredIRES = MyBase.Columns("W_CalcCredIRES")
            Me.dcW8_CalcCredIRES = MyBase.Columns("W8_CalcCredIRES")
            Me.dcTipoCalcolo = MyBase.Columns("TipoCalcolo")
            Me.dcCalc_RavvAcc = MyBase.Columns("Calc_RavvAcc")
            Me.dcIAccIrap_Prec = MyBase.Columns("IAccIrap_Prec")
            Me.dcIIAccIrap_Prec = MyBase.Columns("IIAccIrap_Prec")
            Me.dcIAccIrapVers_Prec = MyBase.Columns("IAccIrapVers_Prec")
            Me.dcIIAccIrapVers_Prec = MyBase.Columns("IIAccIrapVers_Prec")
            Me.dcIAccIrap_Ric = MyBase.Columns("IAccIrap_Ric")
            Me.dcIIAccIrap_Ric = MyBase.Columns("IIAccIrap_Ric")
            Me.dcR_IAccIrap_Prec = MyBase.Columns("R_IAccIrap_Prec")
            Me.dcR_IIAccIrap_Prec = MyBase.Columns("R_IIAccIrap_Prec")
            Me.dcImpSostQ96 = MyBase.Columns("ImpSostQ96")
            Me.dcImpSost24_Q96 = MyBase.Columns("ImpSost24_Q96")
            Me.dcImpSost24_Q97 = MyBase.Columns("ImpSost24_Q97")
            Me.dcImpSost23_Q92Min3_3 = MyBase.Columns("ImpSost23_Q92Min3_3")
            Me.dcImpSost23_Q92Sup3_5 = MyBase.Columns("ImpSost23_Q92Sup3_5")
            Me.dcImpSost23_Q92Sup3_6 = MyBase.Columns("ImpSost23_Q92Sup3_6")
            Me.dcImpSost23_Q93Min3_3 = MyBase.Columns("ImpSost23_Q93Min3_3")
            Me.dcImpSost23_Q93Sup3_5 = MyBase.Columns("ImpSost23_Q93Sup3_5")
            Me.dcImpSost23_Q93Sup3_6 = MyBase.Columns("ImpSost23_Q93Sup3_6")
            Me.dcImpSost24_Q14_2 = MyBase.Columns("ImpSost24_Q14_2")
            Me.dcImpSost24_Q14_3 = MyBase.Columns("ImpSost24_Q14_3")
            Me.dcImpSost24_Q14_4 = MyBase.Columns("ImpSost24_Q14_4")
            Me.dcImpSost24_Q14_5 = MyBase.Columns("ImpSost24_Q14_5")
            Me.dcImpSost24_Q19_2 = MyBase.Columns("ImpSost24_Q19_2")
            Me.dcImpSost24_Q19_2Rid = MyBase.Columns("ImpSost24_Q19_2Rid")
            Me.dcImpSost24_Q19_3 = MyBase.Columns("ImpSost24_Q19_3")
            Me.dcImpSost24_Q19_3Rid = MyBase.Columns("ImpSost24_Q19_3Rid")
            Me.dcImpSost24_Q24_2 = MyBase.Columns("ImpSost24_Q24_2")
            Me.dcImpSost24_Q24_3 = MyBase.Columns("ImpSost24_Q24_3")
            Me.dcImpSost24_RM_3Nov = MyBase.Columns("ImpSost24_RM_3Nov")
            Me.dcImpSost24_RM_2Giu = MyBase.Columns("ImpSost24_RM_2Giu")
            Me.dcImpSost24_RM_3Giu = MyBase.Columns("ImpSost24_RM_3Giu")
            Me.dcImpSost24_RT105 = MyBase.Columns("ImpSost24_RT105")
            Me.dcImpSost24_RT107 = MyBase.Columns("ImpSost24_RT107")
            Me.dcImpAdegEsIni = MyBase.Columns("ImpAdegEsIni")
            Me.dcX20Debito = MyBase.Columns("X20Debito")
            Me.dcX20Cred = MyBase.Columns("X20Cred")
            Me.dcX20Ecc = MyBase.Columns("X20Ecc")
            Me.dcX20Rimb = MyBase.Columns("X20Rimb")
            Me.dcX20Comp = MyBase.Columns("X20Comp")
            Me.dcImpCripto = MyBase.Columns("ImpCripto")
            Me.dcAcc1Cripto = MyBase.Columns("Acc1Cripto")
            Me.dcImpSost23_Q14_2 = MyBase.Columns("ImpSost23_Q14_2")
            Me.dcImpSost23_Q19_2 = MyBase.Columns("ImpSost23_Q19_2")
            Me.dcImpSost23_Q19_2Rid = MyBase.Columns("ImpSost23_Q19_2Rid")
            Me.dcImpSost23_Q24_2 = MyBase.Columns("ImpSost23_Q24_2")
            Me.dcDaVers23_RM_Nov_2 = MyBase.Columns("DaVers23_RM_Nov_2")
            Me.dcDaVers23_RT105_Nov_2 = MyBase.Columns("DaVers23_RT105_Nov_2")
            Me.dcDaVers23_RT107_Set_2 = MyBase.Columns("DaVers23_RT107_Set_2")
            Me.dcImpSost23_Q92_2 = MyBase.Columns("ImpSost23_Q92_2")
            Me.dcImpSost23_Q92_3 = MyBase.Columns("ImpSost23_Q92_3")
            Me.dcImpSost23_Q93_2 = MyBase.Columns("ImpSost23_Q93_2")
            Me.dcImpSost23_Q93_3 = MyBase.Columns("ImpSost23_Q93_3")
            Me.dcImpSost23_Q92_4 = MyBase.Columns("ImpSost23_Q92_4")
            Me.dcImpSost23_Q93_4 = MyBase.Columns("ImpSost23_Q93_4")
            Me.dcX19Debito = MyBase.Columns("X19Debito")
            Me.dcX19Ecc = MyBase.Columns("X19Ecc")
            Me.dcX19Rimb = MyBase.Columns("X19Rimb")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_034DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFLAG
            End Get
        End Property
        
        Public ReadOnly Property DatVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVar
            End Get
        End Property
        
        Public ReadOnly Property OraVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVar
            End Get
        End Property
        
        Public ReadOnly Property FlagEditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagEdit
            End Get
        End Property
        
        Public ReadOnly Property ChiavePadreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiavePadre
            End Get
        End Property
        
        Public ReadOnly Property ChiaveCustomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcChiaveCustom
            End Get
        End Property
        
        Public ReadOnly Property Calc_XColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_X
            End Get
        End Property
        
        Public ReadOnly Property ForzaQuadroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcForzaQuadro
            End Get
        End Property
        
        Public ReadOnly Property IniUtiCreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIniUtiCre
            End Get
        End Property
        
        Public ReadOnly Property X1_DIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX1_DI
            End Get
        End Property
        
        Public ReadOnly Property X1_DaRTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX1_DaRT
            End Get
        End Property
        
        Public ReadOnly Property X1DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX1Debito
            End Get
        End Property
        
        Public ReadOnly Property X1CredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX1Cred
            End Get
        End Property
        
        Public ReadOnly Property X1EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX1Ecc
            End Get
        End Property
        
        Public ReadOnly Property X1RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX1Rimb
            End Get
        End Property
        
        Public ReadOnly Property X1CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX1Comp
            End Get
        End Property
        
        Public ReadOnly Property X2DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX2Debito
            End Get
        End Property
        
        Public ReadOnly Property X2CredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX2Cred
            End Get
        End Property
        
        Public ReadOnly Property X2EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX2Ecc
            End Get
        End Property
        
        Public ReadOnly Property X2RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX2Rimb
            End Get
        End Property
        
        Public ReadOnly Property X2CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX2Comp
            End Get
        End Property
        
        Public ReadOnly Property X3DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX3Debito
            End Get
        End Property
        
        Public ReadOnly Property X3EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX3Ecc
            End Get
        End Property
        
        Public ReadOnly Property X3RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX3Rimb
            End Get
        End Property
        
        Public ReadOnly Property X3CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX3Comp
            End Get
        End Property
        
        Public ReadOnly Property X4DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX4Debito
            End Get
        End Property
        
        Public ReadOnly Property X4EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX4Ecc
            End Get
        End Property
        
        Public ReadOnly Property X4RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX4Rimb
            End Get
        End Property
        
        Public ReadOnly Property X4ADebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX4ADebito
            End Get
        End Property
        
        Public ReadOnly Property X4AEccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX4AEcc
            End Get
        End Property
        
        Public ReadOnly Property X4ARimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX4ARimb
            End Get
        End Property
        
        Public ReadOnly Property X5DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX5Debito
            End Get
        End Property
        
        Public ReadOnly Property X5EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX5Ecc
            End Get
        End Property
        
        Public ReadOnly Property X5RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX5Rimb
            End Get
        End Property
        
        Public ReadOnly Property X6DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX6Debito
            End Get
        End Property
        
        Public ReadOnly Property X6EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX6Ecc
            End Get
        End Property
        
        Public ReadOnly Property X6RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX6Rimb
            End Get
        End Property
        
        Public ReadOnly Property X6CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX6Comp
            End Get
        End Property
        
        Public ReadOnly Property X7DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX7Debito
            End Get
        End Property
        
        Public ReadOnly Property X7EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX7Ecc
            End Get
        End Property
        
        Public ReadOnly Property X7RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX7Rimb
            End Get
        End Property
        
        Public ReadOnly Property X8DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX8Debito
            End Get
        End Property
        
        Public ReadOnly Property X8EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX8Ecc
            End Get
        End Property
        
        Public ReadOnly Property X8RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX8Rimb
            End Get
        End Property
        
        Public ReadOnly Property X8CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX8Comp
            End Get
        End Property
        
        Public ReadOnly Property X9DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX9Debito
            End Get
        End Property
        
        Public ReadOnly Property X9EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX9Ecc
            End Get
        End Property
        
        Public ReadOnly Property X9RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX9Rimb
            End Get
        End Property
        
        Public ReadOnly Property X9CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX9Comp
            End Get
        End Property
        
        Public ReadOnly Property X10DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX10Debito
            End Get
        End Property
        
        Public ReadOnly Property X10EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX10Ecc
            End Get
        End Property
        
        Public ReadOnly Property X10RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX10Rimb
            End Get
        End Property
        
        Public ReadOnly Property X10CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX10Comp
            End Get
        End Property
        
        Public ReadOnly Property X11DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX11Debito
            End Get
        End Property
        
        Public ReadOnly Property X11EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX11Ecc
            End Get
        End Property
        
        Public ReadOnly Property X11RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX11Rimb
            End Get
        End Property
        
        Public ReadOnly Property X11CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX11Comp
            End Get
        End Property
        
        Public ReadOnly Property X12DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX12Debito
            End Get
        End Property
        
        Public ReadOnly Property X12EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX12Ecc
            End Get
        End Property
        
        Public ReadOnly Property X12RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX12Rimb
            End Get
        End Property
        
        Public ReadOnly Property X12CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX12Comp
            End Get
        End Property
        
        Public ReadOnly Property X13DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX13Debito
            End Get
        End Property
        
        Public ReadOnly Property X13EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX13Ecc
            End Get
        End Property
        
        Public ReadOnly Property X13RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX13Rimb
            End Get
        End Property
        
        Public ReadOnly Property X13CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX13Comp
            End Get
        End Property
        
        Public ReadOnly Property X14_DIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX14_DI
            End Get
        End Property
        
        Public ReadOnly Property X14_DaRQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX14_DaRQ
            End Get
        End Property
        
        Public ReadOnly Property X14DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX14Debito
            End Get
        End Property
        
        Public ReadOnly Property X14CredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX14Cred
            End Get
        End Property
        
        Public ReadOnly Property X14EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX14Ecc
            End Get
        End Property
        
        Public ReadOnly Property X14RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX14Rimb
            End Get
        End Property
        
        Public ReadOnly Property X14CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX14Comp
            End Get
        End Property
        
        Public ReadOnly Property X15DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX15Debito
            End Get
        End Property
        
        Public ReadOnly Property X15EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX15Ecc
            End Get
        End Property
        
        Public ReadOnly Property X15RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX15Rimb
            End Get
        End Property
        
        Public ReadOnly Property X16DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX16Debito
            End Get
        End Property
        
        Public ReadOnly Property X16EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX16Ecc
            End Get
        End Property
        
        Public ReadOnly Property X16RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX16Rimb
            End Get
        End Property
        
        Public ReadOnly Property X16CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX16Comp
            End Get
        End Property
        
        Public ReadOnly Property X17DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX17Debito
            End Get
        End Property
        
        Public ReadOnly Property X17EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX17Ecc
            End Get
        End Property
        
        Public ReadOnly Property X17RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX17Rimb
            End Get
        End Property
        
        Public ReadOnly Property X17CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX17Comp
            End Get
        End Property
        
        Public ReadOnly Property X18DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX18Debito
            End Get
        End Property
        
        Public ReadOnly Property X18EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX18Ecc
            End Get
        End Property
        
        Public ReadOnly Property X18RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX18Rimb
            End Get
        End Property
        
        Public ReadOnly Property X18CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX18Comp
            End Get
        End Property
        
        Public ReadOnly Property X21DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX21Debito
            End Get
        End Property
        
        Public ReadOnly Property X21EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX21Ecc
            End Get
        End Property
        
        Public ReadOnly Property X21RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX21Rimb
            End Get
        End Property
        
        Public ReadOnly Property X24_DIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX24_DI
            End Get
        End Property
        
        Public ReadOnly Property X24_DaRWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX24_DaRW
            End Get
        End Property
        
        Public ReadOnly Property X24DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX24Debito
            End Get
        End Property
        
        Public ReadOnly Property X24CredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX24Cred
            End Get
        End Property
        
        Public ReadOnly Property X24EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX24Ecc
            End Get
        End Property
        
        Public ReadOnly Property X24RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX24Rimb
            End Get
        End Property
        
        Public ReadOnly Property X24CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX24Comp
            End Get
        End Property
        
        Public ReadOnly Property X25_DIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX25_DI
            End Get
        End Property
        
        Public ReadOnly Property X25_DaRWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX25_DaRW
            End Get
        End Property
        
        Public ReadOnly Property X25DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX25Debito
            End Get
        End Property
        
        Public ReadOnly Property X25CredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX25Cred
            End Get
        End Property
        
        Public ReadOnly Property X25EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX25Ecc
            End Get
        End Property
        
        Public ReadOnly Property X25RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX25Rimb
            End Get
        End Property
        
        Public ReadOnly Property X25CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX25Comp
            End Get
        End Property
        
        Public ReadOnly Property SezIITotCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSezIITotComp
            End Get
        End Property
        
        Public ReadOnly Property NumRighi_SezIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumRighi_SezII
            End Get
        End Property
        
        Public ReadOnly Property UtiCreQuaRQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiCreQuaRQ
            End Get
        End Property
        
        Public ReadOnly Property UtiCreAltri_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiCreAltri_I
            End Get
        End Property
        
        Public ReadOnly Property UtiCreAltri_IIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiCreAltri_III
            End Get
        End Property
        
        Public ReadOnly Property ModCompIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcModCompInt
            End Get
        End Property
        
        Public ReadOnly Property SezII_EccCreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSezII_EccCre
            End Get
        End Property
        
        Public ReadOnly Property SezII_RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSezII_Rimb
            End Get
        End Property
        
        Public ReadOnly Property X35EsoneroGarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX35EsoneroGar
            End Get
        End Property
        
        Public ReadOnly Property X35FirmaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX35Firma
            End Get
        End Property
        
        Public ReadOnly Property X35InterpelloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX35Interpello
            End Get
        End Property
        
        Public ReadOnly Property X35_AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX35_A
            End Get
        End Property
        
        Public ReadOnly Property X35_BColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX35_B
            End Get
        End Property
        
        Public ReadOnly Property X35_CColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX35_C
            End Get
        End Property
        
        Public ReadOnly Property X35Firma_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX35Firma_2
            End Get
        End Property
        
        Public ReadOnly Property NumModSezIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumModSezIV
            End Get
        End Property
        
        Public ReadOnly Property TotSez_IVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotSez_IV
            End Get
        End Property
        
        Public ReadOnly Property X51EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX51Ecc
            End Get
        End Property
        
        Public ReadOnly Property X51DiCuiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX51DiCui
            End Get
        End Property
        
        Public ReadOnly Property X51RitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX51Rit
            End Get
        End Property
        
        Public ReadOnly Property X51CreRimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX51CreRimb
            End Get
        End Property
        
        Public ReadOnly Property X51CreUtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX51CreUt
            End Get
        End Property
        
        Public ReadOnly Property Irap_CredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIrap_Cred
            End Get
        End Property
        
        Public ReadOnly Property Irap_EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIrap_Ecc
            End Get
        End Property
        
        Public ReadOnly Property Irap_RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIrap_Rimb
            End Get
        End Property
        
        Public ReadOnly Property Irap_CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIrap_Comp
            End Get
        End Property
        
        Public ReadOnly Property RipTributiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRipTributi
            End Get
        End Property
        
        Public ReadOnly Property TotCreF24_RXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreF24_RX
            End Get
        End Property
        
        Public ReadOnly Property TotCreF24_IQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreF24_IQ
            End Get
        End Property
        
        Public ReadOnly Property IS90Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIS90
            End Get
        End Property
        
        Public ReadOnly Property TotCreF24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreF24
            End Get
        End Property
        
        Public ReadOnly Property ImpSosRidEsPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSosRidEsPrec
            End Get
        End Property
        
        Public ReadOnly Property ImpSosRidEsCorrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSosRidEsCorr
            End Get
        End Property
        
        Public ReadOnly Property ImpSosRidRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSosRidRate
            End Get
        End Property
        
        Public ReadOnly Property FlagUtiCreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFlagUtiCre
            End Get
        End Property
        
        Public ReadOnly Property SalIrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalIrap
            End Get
        End Property
        
        Public ReadOnly Property Acc1IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc1Irap
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ49Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ49
            End Get
        End Property
        
        Public ReadOnly Property Acc1EticaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc1Etica
            End Get
        End Property
        
        Public ReadOnly Property SalIVAFEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalIVAFE
            End Get
        End Property
        
        Public ReadOnly Property Acc1IVAFEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc1IVAFE
            End Get
        End Property
        
        Public ReadOnly Property SalIVIEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalIVIE
            End Get
        End Property
        
        Public ReadOnly Property Acc1IVIEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc1IVIE
            End Get
        End Property
        
        Public ReadOnly Property DirCamPrincColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirCamPrinc
            End Get
        End Property
        
        Public ReadOnly Property DirCamUniLocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirCamUniLoc
            End Get
        End Property
        
        Public ReadOnly Property DirCamTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirCamTot
            End Get
        End Property
        
        Public ReadOnly Property IvaStuEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIvaStuE
            End Get
        End Property
        
        Public ReadOnly Property IvaStuFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIvaStuF
            End Get
        End Property
        
        Public ReadOnly Property IvaStuGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIvaStuG
            End Get
        End Property
        
        Public ReadOnly Property IvaStuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIvaStu
            End Get
        End Property
        
        Public ReadOnly Property SalSostQ8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalSostQ8
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ14
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ19ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ19Man
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ19Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ19
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ24
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ25c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ25c4
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ25c6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ25c6
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ28Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ28
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ69_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ69_1
            End Get
        End Property
        
        Public ReadOnly Property ImpSosNoleggioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSosNoleggio
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ97Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ97
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ98Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ98
            End Get
        End Property
        
        Public ReadOnly Property DataScadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDataScad
            End Get
        End Property
        
        Public ReadOnly Property ImpAdegEsIni_GiuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpAdegEsIni_Giu
            End Get
        End Property
        
        Public ReadOnly Property SalSostT10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalSostT10
            End Get
        End Property
        
        Public ReadOnly Property SalSostT29Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalSostT29
            End Get
        End Property
        
        Public ReadOnly Property SalSostT39Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalSostT39
            End Get
        End Property
        
        Public ReadOnly Property SalSostT105T106_IIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalSostT105T106_II
            End Get
        End Property
        
        Public ReadOnly Property SalSostT107T108Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalSostT107T108
            End Get
        End Property
        
        Public ReadOnly Property ImpUtiliAssogRMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpUtiliAssogRM
            End Get
        End Property
        
        Public ReadOnly Property SalSostM17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalSostM17
            End Get
        End Property
        
        Public ReadOnly Property SalSostM18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalSostM18
            End Get
        End Property
        
        Public ReadOnly Property SostM_SezVIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSostM_SezVII
            End Get
        End Property
        
        Public ReadOnly Property SostM_SezVII_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSostM_SezVII_I
            End Get
        End Property
        
        Public ReadOnly Property ImpSost20_Q14_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost20_Q14_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost20_Q92_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost20_Q92_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost20_Q93_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost20_Q93_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost21_Q14_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost21_Q14_4
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q14_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q14_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q19_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q19_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q19_3RidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q19_3Rid
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q24_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q24_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q92_IIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q92_III
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q93_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q93_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q100_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q100_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q110_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q110_3
            End Get
        End Property
        
        Public ReadOnly Property TotSaldoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotSaldo
            End Get
        End Property
        
        Public ReadOnly Property TotCreDimIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreDimI
            End Get
        End Property
        
        Public ReadOnly Property TotVersIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVersI
            End Get
        End Property
        
        Public ReadOnly Property Acc2IrapColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2Irap
            End Get
        End Property
        
        Public ReadOnly Property Acc2EticaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2Etica
            End Get
        End Property
        
        Public ReadOnly Property Acc2IVAFEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2IVAFE
            End Get
        End Property
        
        Public ReadOnly Property Acc2IVIEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2IVIE
            End Get
        End Property
        
        Public ReadOnly Property Acc2CriptoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2Cripto
            End Get
        End Property
        
        Public ReadOnly Property Tot2AccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTot2Acc
            End Get
        End Property
        
        Public ReadOnly Property TotCreDimIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreDimII
            End Get
        End Property
        
        Public ReadOnly Property TotVersIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVersII
            End Get
        End Property
        
        Public ReadOnly Property TotVersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVers
            End Get
        End Property
        
        Public ReadOnly Property ImpSost21_Q14_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost21_Q14_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q14_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q14_4
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q14_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q14_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q92_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q92_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q92_6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q92_6
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q93_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q93_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q93_6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q93_6
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q110_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q110_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost22_Q110_6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost22_Q110_6
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q14_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q14_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q14_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q14_4
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q14_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q14_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q19_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q19_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q19_3RidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q19_3Rid
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q24_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q24_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_RM_3NovNewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_RM_3NovNew
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_RT_3NovNewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_RT_3NovNew
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_RT_3GiuNewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_RT_3GiuNew
            End Get
        End Property
        
        Public ReadOnly Property ImpSosResiduaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSosResidua
            End Get
        End Property
        
        Public ReadOnly Property AnnotazioniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAnnotazioni
            End Get
        End Property
        
        Public ReadOnly Property Calc_CamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_Cam
            End Get
        End Property
        
        Public ReadOnly Property TipoSezColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoSez
            End Get
        End Property
        
        Public ReadOnly Property CodEnteLocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodEnteLoc
            End Get
        End Property
        
        Public ReadOnly Property PercMaggColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPercMagg
            End Get
        End Property
        
        Public ReadOnly Property ImpMaggColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpMagg
            End Get
        End Property
        
        Public ReadOnly Property TipoSoggColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoSogg
            End Get
        End Property
        
        Public ReadOnly Property TipoCategColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoCateg
            End Get
        End Property
        
        Public ReadOnly Property ConfFattColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcConfFatt
            End Get
        End Property
        
        Public ReadOnly Property Calc_FattColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_Fatt
            End Get
        End Property
        
        Public ReadOnly Property E_FatturatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcE_Fatturato
            End Get
        End Property
        
        Public ReadOnly Property IscrittoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIscritto
            End Get
        End Property
        
        Public ReadOnly Property IscrittoREAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIscrittoREA
            End Get
        End Property
        
        Public ReadOnly Property DirCamDovutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirCamDovuto
            End Get
        End Property
        
        Public ReadOnly Property DirCamVersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirCamVers
            End Get
        End Property
        
        Public ReadOnly Property NumUniLocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNumUniLoc
            End Get
        End Property
        
        Public ReadOnly Property DirCamDovLocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirCamDovLoc
            End Get
        End Property
        
        Public ReadOnly Property DirCamVersSedeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirCamVersSede
            End Get
        End Property
        
        Public ReadOnly Property DirCamAnnoRifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirCamAnnoRif
            End Get
        End Property
        
        Public ReadOnly Property DirAnnuoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirAnnuo
            End Get
        End Property
        
        Public ReadOnly Property DirAnnuoTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDirAnnuoTot
            End Get
        End Property
        
        Public ReadOnly Property PagatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPagato
            End Get
        End Property
        
        Public ReadOnly Property SalIrapPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalIrapP
            End Get
        End Property
        
        Public ReadOnly Property Acc1IrapPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc1IrapP
            End Get
        End Property
        
        Public ReadOnly Property SalAltreImpPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalAltreImpP
            End Get
        End Property
        
        Public ReadOnly Property TotSalPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotSalP
            End Get
        End Property
        
        Public ReadOnly Property TotCreDimIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreDimIP
            End Get
        End Property
        
        Public ReadOnly Property TotVersIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVersIP
            End Get
        End Property
        
        Public ReadOnly Property Acc2IrapPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2IrapP
            End Get
        End Property
        
        Public ReadOnly Property Acc2EticaPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2EticaP
            End Get
        End Property
        
        Public ReadOnly Property Tot2AccPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTot2AccP
            End Get
        End Property
        
        Public ReadOnly Property TotCreDimIIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreDimIIP
            End Get
        End Property
        
        Public ReadOnly Property TotVersIIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVersIIP
            End Get
        End Property
        
        Public ReadOnly Property TotVersPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVersP
            End Get
        End Property
        
        Public ReadOnly Property SalIrapDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalIrapD
            End Get
        End Property
        
        Public ReadOnly Property Acc1IrapDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc1IrapD
            End Get
        End Property
        
        Public ReadOnly Property IvaParDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIvaParD
            End Get
        End Property
        
        Public ReadOnly Property IvaStuDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIvaStuD
            End Get
        End Property
        
        Public ReadOnly Property TotMagStudiDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotMagStudiD
            End Get
        End Property
        
        Public ReadOnly Property SalAltreImpDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSalAltreImpD
            End Get
        End Property
        
        Public ReadOnly Property TotSalDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotSalD
            End Get
        End Property
        
        Public ReadOnly Property TotCreDimIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreDimID
            End Get
        End Property
        
        Public ReadOnly Property TotVersIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVersID
            End Get
        End Property
        
        Public ReadOnly Property Acc2IrapDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2IrapD
            End Get
        End Property
        
        Public ReadOnly Property Acc2EticaDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc2EticaD
            End Get
        End Property
        
        Public ReadOnly Property Tot2AccDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTot2AccD
            End Get
        End Property
        
        Public ReadOnly Property TotCreDimIIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotCreDimIID
            End Get
        End Property
        
        Public ReadOnly Property TotVersIIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVersIID
            End Get
        End Property
        
        Public ReadOnly Property TotVersDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotVersD
            End Get
        End Property
        
        Public ReadOnly Property SaldoDebCredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSaldoDebCred
            End Get
        End Property
        
        Public ReadOnly Property Iva_No241Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIva_No241
            End Get
        End Property
        
        Public ReadOnly Property Iva_NoVistoConfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIva_NoVistoConf
            End Get
        End Property
        
        Public ReadOnly Property CreImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImp
            End Get
        End Property
        
        Public ReadOnly Property IR30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcIR30
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class _750_034DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property PratoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPrato
            End Get
        End Property
        
        Public ReadOnly Property W2_CalcCredIRESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcW2_CalcCredIRES
            End Get
        End Property
        
        Public ReadOnly Property W_CalcCredIRESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcW_CalcCredIRES
            End Get
        End Property
        
        Public ReadOnly Property W8_CalcCredIRESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcW8_CalcCredIRES
            End Get
        End Property
        
        Public ReadOnly Property TipoCalcoloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTipoCalcolo
            End Get
        End Property
        
        Public ReadOnly Property Calc_RavvAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_RavvAcc
            End Get
        End Property
        
        Public ReadOnly Property IAccIrap_PrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIAccIrap_Prec
            End Get
        End Property
        
        Public ReadOnly Property IIAccIrap_PrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIIAccIrap_Prec
            End Get
        End Property
        
        Public ReadOnly Property IAccIrapVers_PrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIAccIrapVers_Prec
            End Get
        End Property
        
        Public ReadOnly Property IIAccIrapVers_PrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIIAccIrapVers_Prec
            End Get
        End Property
        
        Public ReadOnly Property IAccIrap_RicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIAccIrap_Ric
            End Get
        End Property
        
        Public ReadOnly Property IIAccIrap_RicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIIAccIrap_Ric
            End Get
        End Property
        
        Public ReadOnly Property R_IAccIrap_PrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcR_IAccIrap_Prec
            End Get
        End Property
        
        Public ReadOnly Property R_IIAccIrap_PrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcR_IIAccIrap_Prec
            End Get
        End Property
        
        Public ReadOnly Property ImpSostQ96Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSostQ96
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q96Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q96
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q97Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q97
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q92Min3_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q92Min3_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q92Sup3_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q92Sup3_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q92Sup3_6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q92Sup3_6
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q93Min3_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q93Min3_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q93Sup3_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q93Sup3_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q93Sup3_6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q93Sup3_6
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q14_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q14_2
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q14_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q14_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q14_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q14_4
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q14_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q14_5
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q19_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q19_2
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q19_2RidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q19_2Rid
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q19_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q19_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q19_3RidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q19_3Rid
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q24_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q24_2
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_Q24_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_Q24_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_RM_3NovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_RM_3Nov
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_RM_2GiuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_RM_2Giu
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_RM_3GiuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_RM_3Giu
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_RT105Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_RT105
            End Get
        End Property
        
        Public ReadOnly Property ImpSost24_RT107Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost24_RT107
            End Get
        End Property
        
        Public ReadOnly Property ImpAdegEsIniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpAdegEsIni
            End Get
        End Property
        
        Public ReadOnly Property X20DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX20Debito
            End Get
        End Property
        
        Public ReadOnly Property X20CredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX20Cred
            End Get
        End Property
        
        Public ReadOnly Property X20EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX20Ecc
            End Get
        End Property
        
        Public ReadOnly Property X20RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX20Rimb
            End Get
        End Property
        
        Public ReadOnly Property X20CompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX20Comp
            End Get
        End Property
        
        Public ReadOnly Property ImpCriptoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpCripto
            End Get
        End Property
        
        Public ReadOnly Property Acc1CriptoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAcc1Cripto
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q14_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q14_2
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q19_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q19_2
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q19_2RidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q19_2Rid
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q24_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q24_2
            End Get
        End Property
        
        Public ReadOnly Property DaVers23_RM_Nov_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDaVers23_RM_Nov_2
            End Get
        End Property
        
        Public ReadOnly Property DaVers23_RT105_Nov_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDaVers23_RT105_Nov_2
            End Get
        End Property
        
        Public ReadOnly Property DaVers23_RT107_Set_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcDaVers23_RT107_Set_2
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q92_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q92_2
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q92_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q92_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q93_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q93_2
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q93_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q93_3
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q92_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q92_4
            End Get
        End Property
        
        Public ReadOnly Property ImpSost23_Q93_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSost23_Q93_4
            End Get
        End Property
        
        Public ReadOnly Property X19DebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX19Debito
            End Get
        End Property
        
        Public ReadOnly Property X19EccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX19Ecc
            End Get
        End Property
        
        Public ReadOnly Property X19RimbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX19Rimb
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
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_034Row
            Get
                Return CType(Me.Rows(index),_750_034Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _750_034DataTable = CType(MyBase.Clone,_750_034DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_750_034Row() As _750_034Row
            Return CType(Me.NewRow,_750_034Row)
        End Function
        
        Public Sub Remove_750_034Row(ByVal row As _750_034Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_750_034Row(ByVal row As _750_034Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _750_034Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_750_034Row)
        End Function
        
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_034Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}),_750_034Row)
        End Function
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_034Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_034 = CType(Me.Table,_750_034DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Dim columnFlag As Global.System.Data.DataColumn = Me.dt750_034.FLAGColumn
                Dim objFlag As Object = Me(columnFlag)
                Dim result As String = MyBase.GetFieldString(objFlag, Me.dt750_034.FLAGColumn.ColumnName)
                Me(columnFlag) = objFlag
                Return result
            End Get
            Set
                Dim columnFlag As Global.System.Data.DataColumn = Me.dt750_034.FLAGColumn
                Dim objFlag As Object = Me(columnFlag)
                MyBase.SetField(objFlag, value, Me.dt750_034.FLAGColumn.ColumnName)
                Me(columnFlag) = objFlag
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Dim columnDatVar As Global.System.Data.DataColumn = Me.dt750_034.DatVarColumn
                Dim objDatVar As Object = Me(columnDatVar)
                Dim result As String = MyBase.GetFieldString(objDatVar, Me.dt750_034.DatVarColumn.ColumnName)
                Me(columnDatVar) = objDatVar
                Return result
            End Get
            Set
                Dim columnDatVar As Global.System.Data.DataColumn = Me.dt750_034.DatVarColumn
                Dim objDatVar As Object = Me(columnDatVar)
                MyBase.SetField(objDatVar, value, Me.dt750_034.DatVarColumn.ColumnName)
                Me(columnDatVar) = objDatVar
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Dim columnOraVar As Global.System.Data.DataColumn = Me.dt750_034.OraVarColumn
                Dim objOraVar As Object = Me(columnOraVar)
                Dim result As String = MyBase.GetFieldString(objOraVar, Me.dt750_034.OraVarColumn.ColumnName)
                Me(columnOraVar) = objOraVar
                Return result
            End Get
            Set
                Dim columnOraVar As Global.System.Data.DataColumn = Me.dt750_034.OraVarColumn
                Dim objOraVar As Object = Me(columnOraVar)
                MyBase.SetField(objOraVar, value, Me.dt750_034.OraVarColumn.ColumnName)
                Me(columnOraVar) = objOraVar
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Dim columnFlagEdit As Global.System.Data.DataColumn = Me.dt750_034.FlagEditColumn
                Dim objFlagEdit As Object = Me(columnFlagEdit)
                Dim result As String = MyBase.GetFieldString(objFlagEdit, Me.dt750_034.FlagEditColumn.ColumnName)
                Me(columnFlagEdit) = objFlagEdit
                Return result
            End Get
            Set
                Dim columnFlagEdit As Global.System.Data.DataColumn = Me.dt750_034.FlagEditColumn
                Dim objFlagEdit As Object = Me(columnFlagEdit)
                MyBase.SetField(objFlagEdit, value, Me.dt750_034.FlagEditColumn.ColumnName)
                Me(columnFlagEdit) = objFlagEdit
            End Set
        End Property
        
        Public Property ChiavePadre() As String
            Get
                Dim columnChiavePadre As Global.System.Data.DataColumn = Me.dt750_034.ChiavePadreColumn
                Dim objChiavePadre As Object = Me(columnChiavePadre)
                Dim result As String = MyBase.GetFieldString(objChiavePadre, Me.dt750_034.ChiavePadreColumn.ColumnName)
                Me(columnChiavePadre) = objChiavePadre
                Return result
            End Get
            Set
                Dim columnChiavePadre As Global.System.Data.DataColumn = Me.dt750_034.ChiavePadreColumn
                Dim objChiavePadre As Object = Me(columnChiavePadre)
                MyBase.SetField(objChiavePadre, value, Me.dt750_034.ChiavePadreColumn.ColumnName)
                Me(columnChiavePadre) = objChiavePadre
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Dim columnChiaveCustom As Global.System.Data.DataColumn = Me.dt750_034.ChiaveCustomColumn
                Dim objChiaveCustom As Object = Me(columnChiaveCustom)
                Dim result As String = MyBase.GetFieldString(objChiaveCustom, Me.dt750_034.ChiaveCustomColumn.ColumnName)
                Me(columnChiaveCustom) = objChiaveCustom
                Return result
            End Get
            Set
                Dim columnChiaveCustom As Global.System.Data.DataColumn = Me.dt750_034.ChiaveCustomColumn
                Dim objChiaveCustom As Object = Me(columnChiaveCustom)
                MyBase.SetField(objChiaveCustom, value, Me.dt750_034.ChiaveCustomColumn.ColumnName)
                Me(columnChiaveCustom) = objChiaveCustom
            End Set
        End Property
        
        Public Property Calc_X() As Short
            Get
                Dim columnCalc_X As Global.System.Data.DataColumn = Me.dt750_034.Calc_XColumn
                Dim objCalc_X As Object = Me(columnCalc_X)
                Dim result As Short = MyBase.GetFieldShort(objCalc_X, Me.dt750_034.Calc_XColumn.ColumnName)
                Me(columnCalc_X) = objCalc_X
                Return result
            End Get
            Set
                If Not "0|1".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_X della tabella 750_034", value.ToString))
                    Return
                End If
                Dim columnCalc_X As Global.System.Data.DataColumn = Me.dt750_034.Calc_XColumn
                Dim objCalc_X As Object = Me(columnCalc_X)
                MyBase.SetField(objCalc_X, value, Me.dt750_034.Calc_XColumn.ColumnName)
                Me(columnCalc_X) = objCalc_X
            End Set
        End Property
        
        Public Property ForzaQuadro() As String
            Get
                Dim columnForzaQuadro As Global.System.Data.DataColumn = Me.dt750_034.ForzaQuadroColumn
                Dim objForzaQuadro As Object = Me(columnForzaQuadro)
                Dim result As String = MyBase.GetFieldString(objForzaQuadro, Me.dt750_034.ForzaQuadroColumn.ColumnName)
                Me(columnForzaQuadro) = objForzaQuadro
                Return result
            End Get
            Set
                Dim columnForzaQuadro As Global.System.Data.DataColumn = Me.dt750_034.ForzaQuadroColumn
                Dim objForzaQuadro As Object = Me(columnForzaQuadro)
                MyBase.SetField(objForzaQuadro, value, Me.dt750_034.ForzaQuadroColumn.ColumnName)
                Me(columnForzaQuadro) = objForzaQuadro
            End Set
        End Property
        
        Public Property IniUtiCre() As String
            Get
                Dim columnIniUtiCre As Global.System.Data.DataColumn = Me.dt750_034.IniUtiCreColumn
                Dim objIniUtiCre As Object = Me(columnIniUtiCre)
                Dim result As String = MyBase.GetFieldString(objIniUtiCre, Me.dt750_034.IniUtiCreColumn.ColumnName)
                Me(columnIniUtiCre) = objIniUtiCre
                Return result
            End Get
            Set
                Dim columnIniUtiCre As Global.System.Data.DataColumn = Me.dt750_034.IniUtiCreColumn
                Dim objIniUtiCre As Object = Me(columnIniUtiCre)
                MyBase.SetField(objIniUtiCre, value, Me.dt750_034.IniUtiCreColumn.ColumnName)
                Me(columnIniUtiCre) = objIniUtiCre
            End Set
        End Property
        
        Public Property X1_DI() As Long
            Get
                Dim columnX1_DI As Global.System.Data.DataColumn = Me.dt750_034.X1_DIColumn
                Dim objX1_DI As Object = Me(columnX1_DI)
                Dim result As Long = MyBase.GetFieldlong(objX1_DI, Me.dt750_034.X1_DIColumn.ColumnName, False)
                Me(columnX1_DI) = objX1_DI
                Return result
            End Get
            Set
                Dim columnX1_DI As Global.System.Data.DataColumn = Me.dt750_034.X1_DIColumn
                Dim objX1_DI As Object = Me(columnX1_DI)
                MyBase.SetField(objX1_DI, value, Me.dt750_034.X1_DIColumn.ColumnName)
                Me(columnX1_DI) = objX1_DI
            End Set
        End Property
        
        Public ReadOnly Property X1_DI(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX1_DI As Global.System.Data.DataColumn = Me.dt750_034.X1_DIColumn
                Dim objX1_DI As Object = Me(columnX1_DI)
                Dim result As Long = MyBase.GetFieldlong(objX1_DI, Me.dt750_034.X1_DIColumn.ColumnName, bolNegative)
                Me(columnX1_DI) = objX1_DI
                Return result
            End Get
        End Property
        
        Public Property X1_DaRT() As Long
            Get
                Dim columnX1_DaRT As Global.System.Data.DataColumn = Me.dt750_034.X1_DaRTColumn
                Dim objX1_DaRT As Object = Me(columnX1_DaRT)
                Dim result As Long = MyBase.GetFieldlong(objX1_DaRT, Me.dt750_034.X1_DaRTColumn.ColumnName, False)
                Me(columnX1_DaRT) = objX1_DaRT
                Return result
            End Get
            Set
                Dim columnX1_DaRT As Global.System.Data.DataColumn = Me.dt750_034.X1_DaRTColumn
                Dim objX1_DaRT As Object = Me(columnX1_DaRT)
                MyBase.SetField(objX1_DaRT, value, Me.dt750_034.X1_DaRTColumn.ColumnName)
                Me(columnX1_DaRT) = objX1_DaRT
            End Set
        End Property
        
        Public ReadOnly Property X1_DaRT(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX1_DaRT As Global.System.Data.DataColumn = Me.dt750_034.X1_DaRTColumn
                Dim objX1_DaRT As Object = Me(columnX1_DaRT)
                Dim result As Long = MyBase.GetFieldlong(objX1_DaRT, Me.dt750_034.X1_DaRTColumn.ColumnName, bolNegative)
                Me(columnX1_DaRT) = objX1_DaRT
                Return result
            End Get
        End Property
        
        Public Property X1Debito() As Long
            Get
                Dim columnX1Debito As Global.System.Data.DataColumn = Me.dt750_034.X1DebitoColumn
                Dim objX1Debito As Object = Me(columnX1Debito)
                Dim result As Long = MyBase.GetFieldlong(objX1Debito, Me.dt750_034.X1DebitoColumn.ColumnName, False)
                Me(columnX1Debito) = objX1Debito
                Return result
            End Get
            Set
                Dim columnX1Debito As Global.System.Data.DataColumn = Me.dt750_034.X1DebitoColumn
                Dim objX1Debito As Object = Me(columnX1Debito)
                MyBase.SetField(objX1Debito, value, Me.dt750_034.X1DebitoColumn.ColumnName)
                Me(columnX1Debito) = objX1Debito
            End Set
        End Property
        
        Public ReadOnly Property X1Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX1Debito As Global.System.Data.DataColumn = Me.dt750_034.X1DebitoColumn
                Dim objX1Debito As Object = Me(columnX1Debito)
                Dim result As Long = MyBase.GetFieldlong(objX1Debito, Me.dt750_034.X1DebitoColumn.ColumnName, bolNegative)
                Me(columnX1Debito) = objX1Debito
                Return result
            End Get
        End Property
        
        Public Property X1Cred() As Long
            Get
                Dim columnX1Cred As Global.System.Data.DataColumn = Me.dt750_034.X1CredColumn
                Dim objX1Cred As Object = Me(columnX1Cred)
                Dim result As Long = MyBase.GetFieldlong(objX1Cred, Me.dt750_034.X1CredColumn.ColumnName, False)
                Me(columnX1Cred) = objX1Cred
                Return result
            End Get
            Set
                Dim columnX1Cred As Global.System.Data.DataColumn = Me.dt750_034.X1CredColumn
                Dim objX1Cred As Object = Me(columnX1Cred)
                MyBase.SetField(objX1Cred, value, Me.dt750_034.X1CredColumn.ColumnName)
                Me(columnX1Cred) = objX1Cred
            End Set
        End Property
        
        Public ReadOnly Property X1Cred(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX1Cred As Global.System.Data.DataColumn = Me.dt750_034.X1CredColumn
                Dim objX1Cred As Object = Me(columnX1Cred)
                Dim result As Long = MyBase.GetFieldlong(objX1Cred, Me.dt750_034.X1CredColumn.ColumnName, bolNegative)
                Me(columnX1Cred) = objX1Cred
                Return result
            End Get
        End Property
        
        Public Property X1Ecc() As Long
            Get
                Dim columnX1Ecc As Global.System.Data.DataColumn = Me.dt750_034.X1EccColumn
                Dim objX1Ecc As Object = Me(columnX1Ecc)
                Dim result As Long = MyBase.GetFieldlong(objX1Ecc, Me.dt750_034.X1EccColumn.ColumnName, False)
                Me(columnX1Ecc) = objX1Ecc
                Return result
            End Get
            Set
                Dim columnX1Ecc As Global.System.Data.DataColumn = Me.dt750_034.X1EccColumn
                Dim objX1Ecc As Object = Me(columnX1Ecc)
                MyBase.SetField(objX1Ecc, value, Me.dt750_034.X1EccColumn.ColumnName)
                Me(columnX1Ecc) = objX1Ecc
            End Set
        End Property
        
        Public ReadOnly Property X1Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX1Ecc As Global.System.Data.DataColumn = Me.dt750_034.X1EccColumn
                Dim objX1Ecc As Object = Me(columnX1Ecc)
                Dim result As Long = MyBase.GetFieldlong(objX1Ecc, Me.dt750_034.X1EccColumn.ColumnName, bolNegative)
                Me(columnX1Ecc) = objX1Ecc
                Return result
            End Get
        End Property
        
        Public Property X1Rimb() As Long
            Get
                Dim columnX1Rimb As Global.System.Data.DataColumn = Me.dt750_034.X1RimbColumn
                Dim objX1Rimb As Object = Me(columnX1Rimb)
                Dim result As Long = MyBase.GetFieldlong(objX1Rimb, Me.dt750_034.X1RimbColumn.ColumnName, False)
                Me(columnX1Rimb) = objX1Rimb
                Return result
            End Get
            Set
                Dim columnX1Rimb As Global.System.Data.DataColumn = Me.dt750_034.X1RimbColumn
                Dim objX1Rimb As Object = Me(columnX1Rimb)
                MyBase.SetField(objX1Rimb, value, Me.dt750_034.X1RimbColumn.ColumnName)
                Me(columnX1Rimb) = objX1Rimb
            End Set
        End Property
        
        Public ReadOnly Property X1Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX1Rimb As Global.System.Data.DataColumn = Me.dt750_034.X1RimbColumn
                Dim objX1Rimb As Object = Me(columnX1Rimb)
                Dim result As Long = MyBase.GetFieldlong(objX1Rimb, Me.dt750_034.X1RimbColumn.ColumnName, bolNegative)
                Me(columnX1Rimb) = objX1Rimb
                Return result
            End Get
        End Property
        
        Public Property X1Comp() As Long
            Get
                Dim columnX1Comp As Global.System.Data.DataColumn = Me.dt750_034.X1CompColumn
                Dim objX1Comp As Object = Me(columnX1Comp)
                Dim result As Long = MyBase.GetFieldlong(objX1Comp, Me.dt750_034.X1CompColumn.ColumnName, False)
                Me(columnX1Comp) = objX1Comp
                Return result
            End Get
            Set
                Dim columnX1Comp As Global.System.Data.DataColumn = Me.dt750_034.X1CompColumn
                Dim objX1Comp As Object = Me(columnX1Comp)
                MyBase.SetField(objX1Comp, value, Me.dt750_034.X1CompColumn.ColumnName)
                Me(columnX1Comp) = objX1Comp
            End Set
        End Property
        
        Public ReadOnly Property X1Comp(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX1Comp As Global.System.Data.DataColumn = Me.dt750_034.X1CompColumn
                Dim objX1Comp As Object = Me(columnX1Comp)
                Dim result As Long = MyBase.GetFieldlong(objX1Comp, Me.dt750_034.X1CompColumn.ColumnName, bolNegative)
                Me(columnX1Comp) = objX1Comp
                Return result
            End Get
        End Property
        
        Public Property X2Debito() As Long
            Get
                Dim columnX2Debito As Global.System.Data.DataColumn = Me.dt750_034.X2DebitoColumn
                Dim objX2Debito As Object = Me(columnX2Debito)
                Dim result As Long = MyBase.GetFieldlong(objX2Debito, Me.dt750_034.X2DebitoColumn.ColumnName, False)
                Me(columnX2Debito) = objX2Debito
                Return result
            End Get
            Set
                Dim columnX2Debito As Global.System.Data.DataColumn = Me.dt750_034.X2DebitoColumn
                Dim objX2Debito As Object = Me(columnX2Debito)
                MyBase.SetField(objX2Debito, value, Me.dt750_034.X2DebitoColumn.ColumnName)
                Me(columnX2Debito) = objX2Debito
            End Set
        End Property
        
        Public ReadOnly Property X2Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX2Debito As Global.System.Data.DataColumn = Me.dt750_034.X2DebitoColumn
                Dim objX2Debito As Object = Me(columnX2Debito)
                Dim result As Long = MyBase.GetFieldlong(objX2Debito, Me.dt750_034.X2DebitoColumn.ColumnName, bolNegative)
                Me(columnX2Debito) = objX2Debito
                Return result
            End Get
        End Property
        
        Public Property X2Cred() As Long
            Get
                Dim columnX2Cred As Global.System.Data.DataColumn = Me.dt750_034.X2CredColumn
                Dim objX2Cred As Object = Me(columnX2Cred)
                Dim result As Long = MyBase.GetFieldlong(objX2Cred, Me.dt750_034.X2CredColumn.ColumnName, False)
                Me(columnX2Cred) = objX2Cred
                Return result
            End Get
            Set
                Dim columnX2Cred As Global.System.Data.DataColumn = Me.dt750_034.X2CredColumn
                Dim objX2Cred As Object = Me(columnX2Cred)
                MyBase.SetField(objX2Cred, value, Me.dt750_034.X2CredColumn.ColumnName)
                Me(columnX2Cred) = objX2Cred
            End Set
        End Property
        
        Public ReadOnly Property X2Cred(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnX2Cred As Global.System.Data.DataColumn = Me.dt750_034.X2CredColumn
                Dim objX2Cred As Object = Me(columnX2Cred)
                Dim result As Long = MyBase.GetFieldlong(objX2Cred, Me.dt750_034.X2CredColumn.ColumnName, bolNegative)
                Me(columnX2Cred) = objX2Cred
                Return result
            End Get
        End Property
        
        Public Property X2Ecc() As Long
            Get
                Dim columnX2Ecc As Global.System.Data.DataColumn = Me.dt750_034.X2EccColumn
                Dim objX2Ecc As Object = Me(columnX2Ecc)
                Dim result As Long = MyBase.GetFieldlong(objX2Ecc, Me.dt750_034.X2EccColumn.ColumnName, False)
                Me(columnX2Ecc) = objX2Ecc
                Return result
            End Get
            Set
                Dim columnX2Ecc As Global.System.Data.DataColumn = Me.dt750_034.X2EccColumn
                Dim objX2Ecc As Object = Me(columnX2Ecc)
                MyBase.SetField(objX2Ecc, value, Me.dt750_034.X2EccColumn.ColumnName)
                Me(columnX2Ecc) = objX2Ecc
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
	
	Partial Public Class _750_034Row
		Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property SezII_Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.SezII_RimbColumn), Me.dt750_034.SezII_RimbColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Property X35EsoneroGar() As Short
			Get
                Return MyBase.GetFieldShort(Me(Me.dt750_034.X35EsoneroGarColumn), Me.dt750_034.X35EsoneroGarColumn.ColumnName)
			End Get
            Set(ByVal value As Short)
                If Not ("0|1|3|4").Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna X35EsoneroGar della tabella 750_034", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_034.X35EsoneroGarColumn), value, Me.dt750_034.X35EsoneroGarColumn.ColumnName)
                End If
            End Set
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X35Firma() As String
			Get
                Return MyBase.GetFieldString(Me(Me.dt750_034.X35FirmaColumn), Me.dt750_034.X35FirmaColumn.ColumnName)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X35FirmaColumn), value, Me.dt750_034.X35FirmaColumn.ColumnName)
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X35Interpello() As String
			Get
                Return MyBase.GetFieldString(Me(Me.dt750_034.X35InterpelloColumn), Me.dt750_034.X35InterpelloColumn.ColumnName)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X35InterpelloColumn), value, Me.dt750_034.X35InterpelloColumn.ColumnName)
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X35_A() As String
			Get
                Return MyBase.GetFieldString(Me(Me.dt750_034.X35_AColumn), Me.dt750_034.X35_AColumn.ColumnName)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X35_AColumn), value, Me.dt750_034.X35_AColumn.ColumnName)
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X35_B() As String
			Get
                Return MyBase.GetFieldString(Me(Me.dt750_034.X35_BColumn), Me.dt750_034.X35_BColumn.ColumnName)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X35_BColumn), value, Me.dt750_034.X35_BColumn.ColumnName)
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X35_C() As String
			Get
                Return MyBase.GetFieldString(Me(Me.dt750_034.X35_CColumn), Me.dt750_034.X35_CColumn.ColumnName)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X35_CColumn), value, Me.dt750_034.X35_CColumn.ColumnName)
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X35Firma_2() As String
			Get
                Return MyBase.GetFieldString(Me(Me.dt750_034.X35Firma_2Column), Me.dt750_034.X35Firma_2Column.ColumnName)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X35Firma_2Column), value, Me.dt750_034.X35Firma_2Column.ColumnName)
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property NumModSezIV() As Short
			Get
                Return MyBase.GetFieldShort(Me(Me.dt750_034.NumModSezIVColumn), Me.dt750_034.NumModSezIVColumn.ColumnName)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.NumModSezIVColumn), value, Me.dt750_034.NumModSezIVColumn.ColumnName)
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property TotSez_IV() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.TotSez_IVColumn), Me.dt750_034.TotSez_IVColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.TotSez_IVColumn), value, Me.dt750_034.TotSez_IVColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property TotSez_IV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.TotSez_IVColumn), Me.dt750_034.TotSez_IVColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X51Ecc() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51EccColumn), Me.dt750_034.X51EccColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X51EccColumn), value, Me.dt750_034.X51EccColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property X51Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51EccColumn), Me.dt750_034.X51EccColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X51DiCui() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51DiCuiColumn), Me.dt750_034.X51DiCuiColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X51DiCuiColumn), value, Me.dt750_034.X51DiCuiColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property X51DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51DiCuiColumn), Me.dt750_034.X51DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X51Rit() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51RitColumn), Me.dt750_034.X51RitColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X51RitColumn), value, Me.dt750_034.X51RitColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property X51Rit(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51RitColumn), Me.dt750_034.X51RitColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X51CreRimb() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51CreRimbColumn), Me.dt750_034.X51CreRimbColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X51CreRimbColumn), value, Me.dt750_034.X51CreRimbColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property X51CreRimb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51CreRimbColumn), Me.dt750_034.X51CreRimbColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property X51CreUt() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51CreUtColumn), Me.dt750_034.X51CreUtColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.X51CreUtColumn), value, Me.dt750_034.X51CreUtColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property X51CreUt(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.X51CreUtColumn), Me.dt750_034.X51CreUtColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Irap_Cred() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.Irap_CredColumn), Me.dt750_034.Irap_CredColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.Irap_CredColumn), value, Me.dt750_034.Irap_CredColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property Irap_Cred(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.Irap_CredColumn), Me.dt750_034.Irap_CredColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Irap_Ecc() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.Irap_EccColumn), Me.dt750_034.Irap_EccColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.Irap_EccColumn), value, Me.dt750_034.Irap_EccColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property Irap_Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.Irap_EccColumn), Me.dt750_034.Irap_EccColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Irap_Rimb() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.Irap_RimbColumn), Me.dt750_034.Irap_RimbColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.Irap_RimbColumn), value, Me.dt750_034.Irap_RimbColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property Irap_Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.Irap_RimbColumn), Me.dt750_034.Irap_RimbColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Irap_Comp() As Long
			Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.Irap_CompColumn), Me.dt750_034.Irap_CompColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.Irap_CompColumn), value, Me.dt750_034.Irap_CompColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property Irap_Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_034.Irap_CompColumn), Me.dt750_034.Irap_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Property RipTributi() As Short
			Get
                Return MyBase.GetFieldShort(Me(Me.dt750_034.RipTributiColumn), Me.dt750_034.RipTributiColumn.ColumnName)
			End Get
            Set(ByVal value As Short)
                If Not ("0|1|2").Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna RipTributi della tabella 750_034", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_034.RipTributiColumn), value, Me.dt750_034.RipTributiColumn.ColumnName)
                End If
            End Set
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property TotCreF24_RX() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreF24_RXColumn), Me.dt750_034.TotCreF24_RXColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.TotCreF24_RXColumn), value, Me.dt750_034.TotCreF24_RXColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property TotCreF24_RX(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreF24_RXColumn), Me.dt750_034.TotCreF24_RXColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property TotCreF24_IQ() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreF24_IQColumn), Me.dt750_034.TotCreF24_IQColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.TotCreF24_IQColumn), value, Me.dt750_034.TotCreF24_IQColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property TotCreF24_IQ(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreF24_IQColumn), Me.dt750_034.TotCreF24_IQColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property IS90() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IS90Column), Me.dt750_034.IS90Column.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.IS90Column), value, Me.dt750_034.IS90Column.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property IS90(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IS90Column), Me.dt750_034.IS90Column.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property TotCreF24() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreF24Column), Me.dt750_034.TotCreF24Column.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.TotCreF24Column), value, Me.dt750_034.TotCreF24Column.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property TotCreF24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.TotCreF24Column), Me.dt750_034.TotCreF24Column.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property ImpSosRidEsPrec() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSosRidEsPrecColumn), Me.dt750_034.ImpSosRidEsPrecColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.ImpSosRidEsPrecColumn), value, Me.dt750_034.ImpSosRidEsPrecColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property ImpSosRidEsPrec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSosRidEsPrecColumn), Me.dt750_034.ImpSosRidEsPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property ImpSosRidEsCorr() As Decimal
			Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSosRidEsCorrColumn), Me.dt750_034.ImpSosRidEsCorrColumn.ColumnName, False)
			End Get
			Set
                MyBase.SetField(Me(Me.dt750_034.ImpSosRidEsCorrColumn), value, Me.dt750_034.ImpSosRidEsCorrColumn.ColumnName)
			End Set
		End Property
		
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property ImpSosRidEsCorr(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSosRidEsCorrColumn), Me.dt750_034.ImpSosRidEsCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
		
	End Class
	
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_034Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ImpSosRidRate() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSosRidRateColumn), Me.dt750_034.ImpSosRidRateColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSosRidRateColumn), value, Me.dt750_034.ImpSosRidRateColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSosRidRate(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSosRidRateColumn), Me.dt750_034.ImpSosRidRateColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property FlagUtiCre() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_034.FlagUtiCreColumn), Me.dt750_034.FlagUtiCreColumn.ColumnName)
            End Get
            Set
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna FlagUtiCre della tabella 750_034", value.ToString))
                    Exit Property
                End If
                MyBase.SetField(Me(Me.dt750_034.FlagUtiCreColumn), value, Me.dt750_034.FlagUtiCreColumn.ColumnName)
            End Set
        End Property
        
        Public Property SalIrap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.SalIrapColumn), Me.dt750_034.SalIrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.SalIrapColumn), value, Me.dt750_034.SalIrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.SalIrapColumn), Me.dt750_034.SalIrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Acc1Irap() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc1IrapColumn), Me.dt750_034.Acc1IrapColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.Acc1IrapColumn), value, Me.dt750_034.Acc1IrapColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Acc1Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc1IrapColumn), Me.dt750_034.Acc1IrapColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ49() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ49Column), Me.dt750_034.ImpSostQ49Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSostQ49Column), value, Me.dt750_034.ImpSostQ49Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ49(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ49Column), Me.dt750_034.ImpSostQ49Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Acc1Etica() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc1EticaColumn), Me.dt750_034.Acc1EticaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.Acc1EticaColumn), value, Me.dt750_034.Acc1EticaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Acc1Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc1EticaColumn), Me.dt750_034.Acc1EticaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalIVAFE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.SalIVAFEColumn), Me.dt750_034.SalIVAFEColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.SalIVAFEColumn), value, Me.dt750_034.SalIVAFEColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalIVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.SalIVAFEColumn), Me.dt750_034.SalIVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Acc1IVAFE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc1IVAFEColumn), Me.dt750_034.Acc1IVAFEColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.Acc1IVAFEColumn), value, Me.dt750_034.Acc1IVAFEColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Acc1IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc1IVAFEColumn), Me.dt750_034.Acc1IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalIVIE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.SalIVIEColumn), Me.dt750_034.SalIVIEColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.SalIVIEColumn), value, Me.dt750_034.SalIVIEColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalIVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.SalIVIEColumn), Me.dt750_034.SalIVIEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Acc1IVIE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc1IVIEColumn), Me.dt750_034.Acc1IVIEColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.Acc1IVIEColumn), value, Me.dt750_034.Acc1IVIEColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Acc1IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.Acc1IVIEColumn), Me.dt750_034.Acc1IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DirCamPrinc() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.DirCamPrincColumn), Me.dt750_034.DirCamPrincColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.DirCamPrincColumn), value, Me.dt750_034.DirCamPrincColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DirCamPrinc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.DirCamPrincColumn), Me.dt750_034.DirCamPrincColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DirCamUniLoc() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.DirCamUniLocColumn), Me.dt750_034.DirCamUniLocColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.DirCamUniLocColumn), value, Me.dt750_034.DirCamUniLocColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DirCamUniLoc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.DirCamUniLocColumn), Me.dt750_034.DirCamUniLocColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DirCamTot() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.DirCamTotColumn), Me.dt750_034.DirCamTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.DirCamTotColumn), value, Me.dt750_034.DirCamTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DirCamTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.DirCamTotColumn), Me.dt750_034.DirCamTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IvaStuE() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IvaStuEColumn), Me.dt750_034.IvaStuEColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.IvaStuEColumn), value, Me.dt750_034.IvaStuEColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IvaStuE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IvaStuEColumn), Me.dt750_034.IvaStuEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IvaStuF() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IvaStuFColumn), Me.dt750_034.IvaStuFColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.IvaStuFColumn), value, Me.dt750_034.IvaStuFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IvaStuF(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IvaStuFColumn), Me.dt750_034.IvaStuFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IvaStuG() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IvaStuGColumn), Me.dt750_034.IvaStuGColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.IvaStuGColumn), value, Me.dt750_034.IvaStuGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IvaStuG(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IvaStuGColumn), Me.dt750_034.IvaStuGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IvaStu() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IvaStuColumn), Me.dt750_034.IvaStuColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.IvaStuColumn), value, Me.dt750_034.IvaStuColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IvaStu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.IvaStuColumn), Me.dt750_034.IvaStuColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SalSostQ8() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.SalSostQ8Column), Me.dt750_034.SalSostQ8Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.SalSostQ8Column), value, Me.dt750_034.SalSostQ8Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SalSostQ8(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.SalSostQ8Column), Me.dt750_034.SalSostQ8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ14() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ14Column), Me.dt750_034.ImpSostQ14Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSostQ14Column), value, Me.dt750_034.ImpSostQ14Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ14(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ14Column), Me.dt750_034.ImpSostQ14Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ19Man() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ19ManColumn), Me.dt750_034.ImpSostQ19ManColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSostQ19ManColumn), value, Me.dt750_034.ImpSostQ19ManColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ19Man(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ19ManColumn), Me.dt750_034.ImpSostQ19ManColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ19() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ19Column), Me.dt750_034.ImpSostQ19Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSostQ19Column), value, Me.dt750_034.ImpSostQ19Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ19(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ19Column), Me.dt750_034.ImpSostQ19Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ24() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ24Column), Me.dt750_034.ImpSostQ24Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSostQ24Column), value, Me.dt750_034.ImpSostQ24Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSostQ24Column), Me.dt750_034.ImpSostQ24Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_034Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property ImpSost21_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost21_Q14_5Column), Me.dt750_034.ImpSost21_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost22_Q14_4() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q14_4Column), Me.dt750_034.ImpSost22_Q14_4Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost22_Q14_4Column), value, Me.dt750_034.ImpSost22_Q14_4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost22_Q14_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q14_4Column), Me.dt750_034.ImpSost22_Q14_4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost22_Q14_5() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q14_5Column), Me.dt750_034.ImpSost22_Q14_5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost22_Q14_5Column), value, Me.dt750_034.ImpSost22_Q14_5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost22_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q14_5Column), Me.dt750_034.ImpSost22_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost22_Q92_5() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q92_5Column), Me.dt750_034.ImpSost22_Q92_5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost22_Q92_5Column), value, Me.dt750_034.ImpSost22_Q92_5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost22_Q92_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q92_5Column), Me.dt750_034.ImpSost22_Q92_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost22_Q92_6() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q92_6Column), Me.dt750_034.ImpSost22_Q92_6Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost22_Q92_6Column), value, Me.dt750_034.ImpSost22_Q92_6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost22_Q92_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q92_6Column), Me.dt750_034.ImpSost22_Q92_6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost22_Q93_5() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q93_5Column), Me.dt750_034.ImpSost22_Q93_5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost22_Q93_5Column), value, Me.dt750_034.ImpSost22_Q93_5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost22_Q93_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q93_5Column), Me.dt750_034.ImpSost22_Q93_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost22_Q93_6() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q93_6Column), Me.dt750_034.ImpSost22_Q93_6Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost22_Q93_6Column), value, Me.dt750_034.ImpSost22_Q93_6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost22_Q93_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q93_6Column), Me.dt750_034.ImpSost22_Q93_6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost22_Q110_5() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q110_5Column), Me.dt750_034.ImpSost22_Q110_5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost22_Q110_5Column), value, Me.dt750_034.ImpSost22_Q110_5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost22_Q110_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q110_5Column), Me.dt750_034.ImpSost22_Q110_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost22_Q110_6() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q110_6Column), Me.dt750_034.ImpSost22_Q110_6Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost22_Q110_6Column), value, Me.dt750_034.ImpSost22_Q110_6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost22_Q110_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost22_Q110_6Column), Me.dt750_034.ImpSost22_Q110_6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q14_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q14_3Column), Me.dt750_034.ImpSost23_Q14_3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_Q14_3Column), value, Me.dt750_034.ImpSost23_Q14_3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q14_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q14_3Column), Me.dt750_034.ImpSost23_Q14_3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q14_4() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q14_4Column), Me.dt750_034.ImpSost23_Q14_4Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_Q14_4Column), value, Me.dt750_034.ImpSost23_Q14_4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q14_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q14_4Column), Me.dt750_034.ImpSost23_Q14_4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q14_5() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q14_5Column), Me.dt750_034.ImpSost23_Q14_5Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_Q14_5Column), value, Me.dt750_034.ImpSost23_Q14_5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q14_5Column), Me.dt750_034.ImpSost23_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q19_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q19_3Column), Me.dt750_034.ImpSost23_Q19_3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_Q19_3Column), value, Me.dt750_034.ImpSost23_Q19_3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q19_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q19_3Column), Me.dt750_034.ImpSost23_Q19_3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q19_3Rid() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q19_3RidColumn), Me.dt750_034.ImpSost23_Q19_3RidColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_Q19_3RidColumn), value, Me.dt750_034.ImpSost23_Q19_3RidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q19_3Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q19_3RidColumn), Me.dt750_034.ImpSost23_Q19_3RidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q24_3() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q24_3Column), Me.dt750_034.ImpSost23_Q24_3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_Q24_3Column), value, Me.dt750_034.ImpSost23_Q24_3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q24_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q24_3Column), Me.dt750_034.ImpSost23_Q24_3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_RM_3NovNew() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_RM_3NovNewColumn), Me.dt750_034.ImpSost23_RM_3NovNewColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_RM_3NovNewColumn), value, Me.dt750_034.ImpSost23_RM_3NovNewColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_RM_3NovNew(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_RM_3NovNewColumn), Me.dt750_034.ImpSost23_RM_3NovNewColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_RT_3NovNew() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_RT_3NovNewColumn), Me.dt750_034.ImpSost23_RT_3NovNewColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_RT_3NovNewColumn), value, Me.dt750_034.ImpSost23_RT_3NovNewColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_RT_3NovNew(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_RT_3NovNewColumn), Me.dt750_034.ImpSost23_RT_3NovNewColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_RT_3GiuNew() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_RT_3GiuNewColumn), Me.dt750_034.ImpSost23_RT_3GiuNewColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSost23_RT_3GiuNewColumn), value, Me.dt750_034.ImpSost23_RT_3GiuNewColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_RT_3GiuNew(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSost23_RT_3GiuNewColumn), Me.dt750_034.ImpSost23_RT_3GiuNewColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSosResidua() As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSosResiduaColumn), Me.dt750_034.ImpSosResiduaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.ImpSosResiduaColumn), value, Me.dt750_034.ImpSosResiduaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSosResidua(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Me(Me.dt750_034.ImpSosResiduaColumn), Me.dt750_034.ImpSosResiduaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Annotazioni() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_034.AnnotazioniColumn), Me.dt750_034.AnnotazioniColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_034.AnnotazioniColumn), value, Me.dt750_034.AnnotazioniColumn.ColumnName)
            End Set
        End Property
        
        Public Property Calc_Cam() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_034.Calc_CamColumn), Me.dt750_034.Calc_CamColumn.ColumnName)
            End Get
            Set
                If ("0|1".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Cam della tabella 750_034", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_034.Calc_CamColumn), value, Me.dt750_034.Calc_CamColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TipoSez() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_034.TipoSezColumn), Me.dt750_034.TipoSezColumn.ColumnName)
            End Get
            Set
                If ("0|1".Contains(value.ToString) = False) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoSez della tabella 750_034", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_034.TipoSezColumn), value, Me.dt750_034.TipoSezColumn.ColumnName)
                End If
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_034Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property CreImp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.CreImpColumn), Me.dt750_034.CreImpColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.CreImpColumn), value, Me.dt750_034.CreImpColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreImp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.CreImpColumn), Me.dt750_034.CreImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IR30() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IR30Column), Me.dt750_034.IR30Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.IR30Column), value, Me.dt750_034.IR30Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IR30(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IR30Column), Me.dt750_034.IR30Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Prato() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_034.PratoColumn), Me.dt750_034.PratoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.PratoColumn), value, Me.dt750_034.PratoColumn.ColumnName)
            End Set
        End Property
        
        Public Property W2_CalcCredIRES() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_034.W2_CalcCredIRESColumn), Me.dt750_034.W2_CalcCredIRESColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5|6".Contains(value.ToString) Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna W2_CalcCredIRES della tabella 750_034")
                Else
                    Me.SetField(Me(Me.dt750_034.W2_CalcCredIRESColumn), value, Me.dt750_034.W2_CalcCredIRESColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property W_CalcCredIRES() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_034.W_CalcCredIRESColumn), Me.dt750_034.W_CalcCredIRESColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5|6".Contains(value.ToString) Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna W_CalcCredIRES della tabella 750_034")
                Else
                    Me.SetField(Me(Me.dt750_034.W_CalcCredIRESColumn), value, Me.dt750_034.W_CalcCredIRESColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property W8_CalcCredIRES() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_034.W8_CalcCredIRESColumn), Me.dt750_034.W8_CalcCredIRESColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4|5|6".Contains(value.ToString) Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna W8_CalcCredIRES della tabella 750_034")
                Else
                    Me.SetField(Me(Me.dt750_034.W8_CalcCredIRESColumn), value, Me.dt750_034.W8_CalcCredIRESColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TipoCalcolo() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_034.TipoCalcoloColumn), Me.dt750_034.TipoCalcoloColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2".Contains(value.ToString) Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna TipoCalcolo della tabella 750_034")
                Else
                    Me.SetField(Me(Me.dt750_034.TipoCalcoloColumn), value, Me.dt750_034.TipoCalcoloColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Calc_RavvAcc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_034.Calc_RavvAccColumn), Me.dt750_034.Calc_RavvAccColumn.ColumnName)
            End Get
            Set
                If Not "0|1".Contains(value.ToString) Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna Calc_RavvAcc della tabella 750_034")
                Else
                    Me.SetField(Me(Me.dt750_034.Calc_RavvAccColumn), value, Me.dt750_034.Calc_RavvAccColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property IAccIrap_Prec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IAccIrap_PrecColumn), Me.dt750_034.IAccIrap_PrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.IAccIrap_PrecColumn), value, Me.dt750_034.IAccIrap_PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IAccIrap_Prec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IAccIrap_PrecColumn), Me.dt750_034.IAccIrap_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IIAccIrap_Prec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IIAccIrap_PrecColumn), Me.dt750_034.IIAccIrap_PrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.IIAccIrap_PrecColumn), value, Me.dt750_034.IIAccIrap_PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IIAccIrap_Prec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IIAccIrap_PrecColumn), Me.dt750_034.IIAccIrap_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IAccIrapVers_Prec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IAccIrapVers_PrecColumn), Me.dt750_034.IAccIrapVers_PrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.IAccIrapVers_PrecColumn), value, Me.dt750_034.IAccIrapVers_PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IAccIrapVers_Prec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IAccIrapVers_PrecColumn), Me.dt750_034.IAccIrapVers_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IIAccIrapVers_Prec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IIAccIrapVers_PrecColumn), Me.dt750_034.IIAccIrapVers_PrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.IIAccIrapVers_PrecColumn), value, Me.dt750_034.IIAccIrapVers_PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IIAccIrapVers_Prec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IIAccIrapVers_PrecColumn), Me.dt750_034.IIAccIrapVers_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IAccIrap_Ric() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IAccIrap_RicColumn), Me.dt750_034.IAccIrap_RicColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.IAccIrap_RicColumn), value, Me.dt750_034.IAccIrap_RicColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IAccIrap_Ric(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IAccIrap_RicColumn), Me.dt750_034.IAccIrap_RicColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IIAccIrap_Ric() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IIAccIrap_RicColumn), Me.dt750_034.IIAccIrap_RicColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.IIAccIrap_RicColumn), value, Me.dt750_034.IIAccIrap_RicColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IIAccIrap_Ric(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.IIAccIrap_RicColumn), Me.dt750_034.IIAccIrap_RicColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R_IAccIrap_Prec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.R_IAccIrap_PrecColumn), Me.dt750_034.R_IAccIrap_PrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.R_IAccIrap_PrecColumn), value, Me.dt750_034.R_IAccIrap_PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R_IAccIrap_Prec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.R_IAccIrap_PrecColumn), Me.dt750_034.R_IAccIrap_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R_IIAccIrap_Prec() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.R_IIAccIrap_PrecColumn), Me.dt750_034.R_IIAccIrap_PrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.R_IIAccIrap_PrecColumn), value, Me.dt750_034.R_IIAccIrap_PrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R_IIAccIrap_Prec(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.R_IIAccIrap_PrecColumn), Me.dt750_034.R_IIAccIrap_PrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSostQ96() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSostQ96Column), Me.dt750_034.ImpSostQ96Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.ImpSostQ96Column), value, Me.dt750_034.ImpSostQ96Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSostQ96(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSostQ96Column), Me.dt750_034.ImpSostQ96Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost24_Q96() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost24_Q96Column), Me.dt750_034.ImpSost24_Q96Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.ImpSost24_Q96Column), value, Me.dt750_034.ImpSost24_Q96Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost24_Q96(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost24_Q96Column), Me.dt750_034.ImpSost24_Q96Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost24_Q97() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost24_Q97Column), Me.dt750_034.ImpSost24_Q97Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.ImpSost24_Q97Column), value, Me.dt750_034.ImpSost24_Q97Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost24_Q97(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost24_Q97Column), Me.dt750_034.ImpSost24_Q97Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q92Min3_3() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Min3_3Column), Me.dt750_034.ImpSost23_Q92Min3_3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q92Min3_3Column), value, Me.dt750_034.ImpSost23_Q92Min3_3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q92Min3_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Min3_3Column), Me.dt750_034.ImpSost23_Q92Min3_3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q92Sup3_5() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Sup3_5Column), Me.dt750_034.ImpSost23_Q92Sup3_5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q92Sup3_5Column), value, Me.dt750_034.ImpSost23_Q92Sup3_5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q92Sup3_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Sup3_5Column), Me.dt750_034.ImpSost23_Q92Sup3_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSost23_Q92Sup3_6() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Sup3_6Column), Me.dt750_034.ImpSost23_Q92Sup3_6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_034.ImpSost23_Q92Sup3_6Column), value, Me.dt750_034.ImpSost23_Q92Sup3_6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSost23_Q92Sup3_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpSost23_Q92Sup3_6Column), Me.dt750_034.ImpSost23_Q92Sup3_6Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_034Row
        Inherits DataRowBase

        Public Property ImpSost23_Q93Min3_3() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93Min3_3Column), dt750_034.ImpSost23_Q93Min3_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost23_Q93Min3_3Column), value, dt750_034.ImpSost23_Q93Min3_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q93Min3_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93Min3_3Column), dt750_034.ImpSost23_Q93Min3_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q93Sup3_5() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93Sup3_5Column), dt750_034.ImpSost23_Q93Sup3_5Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost23_Q93Sup3_5Column), value, dt750_034.ImpSost23_Q93Sup3_5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q93Sup3_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93Sup3_5Column), dt750_034.ImpSost23_Q93Sup3_5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost23_Q93Sup3_6() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93Sup3_6Column), dt750_034.ImpSost23_Q93Sup3_6Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost23_Q93Sup3_6Column), value, dt750_034.ImpSost23_Q93Sup3_6Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost23_Q93Sup3_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost23_Q93Sup3_6Column), dt750_034.ImpSost23_Q93Sup3_6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q14_2() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q14_2Column), dt750_034.ImpSost24_Q14_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q14_2Column), value, dt750_034.ImpSost24_Q14_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q14_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q14_2Column), dt750_034.ImpSost24_Q14_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q14_3() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q14_3Column), dt750_034.ImpSost24_Q14_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q14_3Column), value, dt750_034.ImpSost24_Q14_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q14_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q14_3Column), dt750_034.ImpSost24_Q14_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q14_4() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q14_4Column), dt750_034.ImpSost24_Q14_4Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q14_4Column), value, dt750_034.ImpSost24_Q14_4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q14_4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q14_4Column), dt750_034.ImpSost24_Q14_4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q14_5() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q14_5Column), dt750_034.ImpSost24_Q14_5Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q14_5Column), value, dt750_034.ImpSost24_Q14_5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q14_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q14_5Column), dt750_034.ImpSost24_Q14_5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q19_2() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q19_2Column), dt750_034.ImpSost24_Q19_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q19_2Column), value, dt750_034.ImpSost24_Q19_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q19_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q19_2Column), dt750_034.ImpSost24_Q19_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q19_2Rid() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q19_2RidColumn), dt750_034.ImpSost24_Q19_2RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q19_2RidColumn), value, dt750_034.ImpSost24_Q19_2RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q19_2Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q19_2RidColumn), dt750_034.ImpSost24_Q19_2RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q19_3() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q19_3Column), dt750_034.ImpSost24_Q19_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q19_3Column), value, dt750_034.ImpSost24_Q19_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q19_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q19_3Column), dt750_034.ImpSost24_Q19_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q19_3Rid() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q19_3RidColumn), dt750_034.ImpSost24_Q19_3RidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q19_3RidColumn), value, dt750_034.ImpSost24_Q19_3RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q19_3Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q19_3RidColumn), dt750_034.ImpSost24_Q19_3RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q24_2() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q24_2Column), dt750_034.ImpSost24_Q24_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q24_2Column), value, dt750_034.ImpSost24_Q24_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q24_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q24_2Column), dt750_034.ImpSost24_Q24_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_Q24_3() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q24_3Column), dt750_034.ImpSost24_Q24_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_Q24_3Column), value, dt750_034.ImpSost24_Q24_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_Q24_3(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_Q24_3Column), dt750_034.ImpSost24_Q24_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RM_3Nov() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RM_3NovColumn), dt750_034.ImpSost24_RM_3NovColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_RM_3NovColumn), value, dt750_034.ImpSost24_RM_3NovColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_RM_3Nov(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RM_3NovColumn), dt750_034.ImpSost24_RM_3NovColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RM_2Giu() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RM_2GiuColumn), dt750_034.ImpSost24_RM_2GiuColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_RM_2GiuColumn), value, dt750_034.ImpSost24_RM_2GiuColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_RM_2Giu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RM_2GiuColumn), dt750_034.ImpSost24_RM_2GiuColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RM_3Giu() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RM_3GiuColumn), dt750_034.ImpSost24_RM_3GiuColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_RM_3GiuColumn), value, dt750_034.ImpSost24_RM_3GiuColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_RM_3Giu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RM_3GiuColumn), dt750_034.ImpSost24_RM_3GiuColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RT105() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RT105Column), dt750_034.ImpSost24_RT105Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_RT105Column), value, dt750_034.ImpSost24_RT105Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_RT105(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RT105Column), dt750_034.ImpSost24_RT105Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSost24_RT107() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RT107Column), dt750_034.ImpSost24_RT107Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpSost24_RT107Column), value, dt750_034.ImpSost24_RT107Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpSost24_RT107(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSost24_RT107Column), dt750_034.ImpSost24_RT107Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpAdegEsIni() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpAdegEsIniColumn), dt750_034.ImpAdegEsIniColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                SetField(Me(Me.dt750_034.ImpAdegEsIniColumn), value, dt750_034.ImpAdegEsIniColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpAdegEsIni(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpAdegEsIniColumn), dt750_034.ImpAdegEsIniColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X20Debito() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_034.X20DebitoColumn), dt750_034.X20DebitoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_034.X20DebitoColumn), value, dt750_034.X20DebitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X20Debito(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_034.X20DebitoColumn), dt750_034.X20DebitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property X20Cred() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_034.X20CredColumn), dt750_034.X20CredColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dt750_034.X20CredColumn), value, dt750_034.X20CredColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property X20Cred(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_034.X20CredColumn), dt750_034.X20CredColumn.ColumnName, bolNegative)
            End Get
        End Property


    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Partial Class _750_034Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property Sys_Identity() As Integer
            Get
                Return MyBase.GetFieldInt(Me(dt750_034.Sys_IdentityColumn), dt750_034.Sys_IdentityColumn.ColumnName)
            End Get
            Set(value As Integer)
                MyBase.SetField(Me(dt750_034.Sys_IdentityColumn), value, dt750_034.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_NumDic() As Integer
            Get
                Return MyBase.GetFieldInt(Me(dt750_034.Sys_NumDicColumn), dt750_034.Sys_NumDicColumn.ColumnName)
            End Get
            Set(value As Integer)
                MyBase.SetField(Me(dt750_034.Sys_NumDicColumn), value, dt750_034.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_035DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable

        Private dcFLAG As Global.System.Data.DataColumn

        Private dcDatVar As Global.System.Data.DataColumn

        Private dcOraVar As Global.System.Data.DataColumn

        Private dcFlagEdit As Global.System.Data.DataColumn

        Private dcChiavePadre As Global.System.Data.DataColumn

        Private dcChiaveCustom As Global.System.Data.DataColumn

        Private dcDicOrig As Global.System.Data.DataColumn

        Private dcCalc_X As Global.System.Data.DataColumn

        Private dcDatPre As Global.System.Data.DataColumn

        Private dcDataVer As Global.System.Data.DataColumn

        Private dcNumVer As Global.System.Data.DataColumn

        Private dcSalIrap As Global.System.Data.DataColumn

        Private dcAcc1Irap As Global.System.Data.DataColumn

        Private dcAcc2Irap As Global.System.Data.DataColumn

        Private dcImpSostQ49 As Global.System.Data.DataColumn

        Private dcAcc1Etica As Global.System.Data.DataColumn

        Private dcDirCamPrinc As Global.System.Data.DataColumn

        Private dcDirCamUniLoc As Global.System.Data.DataColumn

        Private dcDirCamTot As Global.System.Data.DataColumn

        Private dcIvaStuE As Global.System.Data.DataColumn

        Private dcIvaStuF As Global.System.Data.DataColumn

        Private dcIvaStuG As Global.System.Data.DataColumn

        Private dcIvaStu As Global.System.Data.DataColumn

        Private dcSalSostQ8 As Global.System.Data.DataColumn

        Private dcImpSostQ14 As Global.System.Data.DataColumn

        Private dcImpSostQ19 As Global.System.Data.DataColumn

        Private dcImpSostQ24 As Global.System.Data.DataColumn

        Private dcImpSostQ25c4 As Global.System.Data.DataColumn

        Private dcImpSostQ25c6 As Global.System.Data.DataColumn

        Private dcImpSostQ28 As Global.System.Data.DataColumn

        Private dcImpSostQ69_1 As Global.System.Data.DataColumn

        Private dcImpSosNoleggio As Global.System.Data.DataColumn

        Private dcImpSostQ92 As Global.System.Data.DataColumn

        Private dcImpSostQ93 As Global.System.Data.DataColumn

        Private dcSalSostT10 As Global.System.Data.DataColumn

        Private dcSalSostT29 As Global.System.Data.DataColumn

        Private dcSalSostT105T106 As Global.System.Data.DataColumn

        Private dcSalSostM17 As Global.System.Data.DataColumn

        Private dcSalSostM18 As Global.System.Data.DataColumn

        Private dcSostM_SezVII As Global.System.Data.DataColumn

        Private dcTotSaldo As Global.System.Data.DataColumn

        Private dcAcc2Etica As Global.System.Data.DataColumn

        Private dcAcc2IVAFE As Global.System.Data.DataColumn

        Private dcAcc2IVIE As Global.System.Data.DataColumn

        Private dcTot2Acc As Global.System.Data.DataColumn

        Private dcDirCamVersSede As Global.System.Data.DataColumn

        Private dcI_SalIrap As Global.System.Data.DataColumn

        Private dcI_Acc1Irap As Global.System.Data.DataColumn

        Private dcI_Acc2Irap As Global.System.Data.DataColumn

        Private dcI_ImpSostQ49 As Global.System.Data.DataColumn

        Private dcI_Acc1Etica As Global.System.Data.DataColumn

        Private dcI_DirCamPrinc As Global.System.Data.DataColumn

        Private dcI_DirCamUniLoc As Global.System.Data.DataColumn

        Private dcI_DirCamTot As Global.System.Data.DataColumn

        Private dcI_IvaStuE As Global.System.Data.DataColumn

        Private dcI_IvaStuF As Global.System.Data.DataColumn

        Private dcI_IvaStuG As Global.System.Data.DataColumn

        Private dcI_IvaStu As Global.System.Data.DataColumn

        Private dcI_SalSostQ8 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ14 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ19 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ24 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ25c4 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ25c6 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ28 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ69_1 As Global.System.Data.DataColumn

        Private dcI_ImpSosNoleggio As Global.System.Data.DataColumn

        Private dcI_ImpSostQ92 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ93 As Global.System.Data.DataColumn

        Private dcI_SalSostT10 As Global.System.Data.DataColumn

        Private dcI_SalSostT29 As Global.System.Data.DataColumn

        Private dcI_SalSostT105T106 As Global.System.Data.DataColumn

        Private dcI_SalSostM17 As Global.System.Data.DataColumn

        Private dcI_SalSostM18 As Global.System.Data.DataColumn

        Private dcI_SostM_SezVII As Global.System.Data.DataColumn

        Private dcI_EccVers09 As Global.System.Data.DataColumn

        Private dcI_EccVersVS As Global.System.Data.DataColumn

        Private dcI_EccVersTS As Global.System.Data.DataColumn

        Private dcI_EccVers50 As Global.System.Data.DataColumn

        Private dcI_TotSaldo As Global.System.Data.DataColumn

        Private dcI_Acc2Etica As Global.System.Data.DataColumn

        Private dcI_Acc2IVAFE As Global.System.Data.DataColumn

        Private dcI_Acc2IVIE As Global.System.Data.DataColumn

        Private dcI_Tot2Acc As Global.System.Data.DataColumn

        Private dcI_DirCamVersSede As Global.System.Data.DataColumn

        Private dcIrap_Comp As Global.System.Data.DataColumn

        Private dcT_Comp As Global.System.Data.DataColumn

        Private dcTSez7_Comp As Global.System.Data.DataColumn

        Private dcMSez7_Comp As Global.System.Data.DataColumn

        Private dcQSez3_Comp As Global.System.Data.DataColumn

        Private dcQSez4_Comp As Global.System.Data.DataColumn

        Private dcQSez6A_Comp As Global.System.Data.DataColumn

        Private dcQSez6BQ25c4_Comp As Global.System.Data.DataColumn

        Private dcQSez6BQ25c6_Comp As Global.System.Data.DataColumn

        Private dcQSez6BQ28_Comp As Global.System.Data.DataColumn

        Private dcEtica_Comp As Global.System.Data.DataColumn

        Private dcQSez20_Comp As Global.System.Data.DataColumn

        Private dcQSez23AB As Global.System.Data.DataColumn

        Private dcQSez23C As Global.System.Data.DataColumn

        Private dcEcc_Comp As Global.System.Data.DataColumn

        Private dcI_Irap_Comp As Global.System.Data.DataColumn

        Private dcI_T_Comp As Global.System.Data.DataColumn

        Private dcI_TSez7_Comp As Global.System.Data.DataColumn

        Private dcI_MSez7_Comp As Global.System.Data.DataColumn

        Private dcI_QSez3_Comp As Global.System.Data.DataColumn

        Private dcI_QSez4_Comp As Global.System.Data.DataColumn

        Private dcI_QSez6A_Comp As Global.System.Data.DataColumn

        Private dcI_QSez6BQ25c4_Comp As Global.System.Data.DataColumn

        Private dcI_QSez6BQ25c6_Comp As Global.System.Data.DataColumn

        Private dcI_QSez6BQ28_Comp As Global.System.Data.DataColumn

        Private dcI_Etica_Comp As Global.System.Data.DataColumn

        Private dcI_QSez20_Comp As Global.System.Data.DataColumn

        Private dcI_QSez23AB As Global.System.Data.DataColumn

        Private dcI_QSez23C As Global.System.Data.DataColumn

        Private dcI_Ecc_Comp As Global.System.Data.DataColumn

        Private dcSalIVAFE As Global.System.Data.DataColumn

        Private dcAcc1IVAFE As Global.System.Data.DataColumn

        Private dcSalIVIE As Global.System.Data.DataColumn

        Private dcAcc1IVIE As Global.System.Data.DataColumn

        Private dcQSez24Q102 As Global.System.Data.DataColumn

        Private dcIVAFE_Comp As Global.System.Data.DataColumn

        Private dcIVIE_Comp As Global.System.Data.DataColumn

        Private dcI_SalIVAFE As Global.System.Data.DataColumn

        Private dcI_Acc1IVAFE As Global.System.Data.DataColumn

        Private dcI_SalIVIE As Global.System.Data.DataColumn

        Private dcI_Acc1IVIE As Global.System.Data.DataColumn

        Private dcI_QSez24Q102 As Global.System.Data.DataColumn

        Private dcI_IVAFE_Comp As Global.System.Data.DataColumn

        Private dcI_IVIE_Comp As Global.System.Data.DataColumn

        Private dcX2Comp As Global.System.Data.DataColumn

        Private dcX4Comp As Global.System.Data.DataColumn

        Private dcX20Comp As Global.System.Data.DataColumn

        Private dcX23Comp As Global.System.Data.DataColumn

        Private dcI_X2Comp As Global.System.Data.DataColumn

        Private dcI_X20Comp As Global.System.Data.DataColumn

        Private dcI_X23Comp As Global.System.Data.DataColumn

        Private dcI_X4Comp As Global.System.Data.DataColumn

        Private dcImpSostQ96 As Global.System.Data.DataColumn

        Private dcImpSostQ97 As Global.System.Data.DataColumn

        Private dcImpSostQ101_1 As Global.System.Data.DataColumn

        Private dcImpSostQ101_2 As Global.System.Data.DataColumn

        Private dcImpSostQ105 As Global.System.Data.DataColumn

        Private dcSalSostT39 As Global.System.Data.DataColumn

        Private dcSalSostT105T106_II As Global.System.Data.DataColumn

        Private dcSalSostT107T108 As Global.System.Data.DataColumn

        Private dcSostM_SezVII_I As Global.System.Data.DataColumn

        Private dcI_ImpSostQ96 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ97 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ101_1 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ101_2 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ105 As Global.System.Data.DataColumn

        Private dcI_SalSostT39 As Global.System.Data.DataColumn

        Private dcI_SalSostT105T106_II As Global.System.Data.DataColumn

        Private dcI_SalSostT107T108 As Global.System.Data.DataColumn

        Private dcI_SostM_SezVII_I As Global.System.Data.DataColumn

        Private dcImpSost23_Q96 As Global.System.Data.DataColumn

        Private dcImpSost23_Q97 As Global.System.Data.DataColumn

        Private dcI_ImpSost23_Q96 As Global.System.Data.DataColumn

        Private dcI_ImpSost23_Q97 As Global.System.Data.DataColumn

        Private dcImpSostQ92Sup3_2 As Global.System.Data.DataColumn

        Private dcImpSostQ93Sup3_2 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ92Sup3_2 As Global.System.Data.DataColumn

        Private dcI_ImpSostQ93Sup3_2 As Global.System.Data.DataColumn

        Private dcSys_NumArc As Global.System.Data.DataColumn

        Private dcSys_Identity As Global.System.Data.DataColumn

        Private dcSys_NumDic As Global.System.Data.DataColumn

        Friend Sub New()
            MyBase.New("750_035")
            Me.InitClass()
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 3
            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = "BNSTUDIO-2024"
            Me.YearForDbUnico = "2024"
            Me.Schema = ""
            Me.OrdineAggiornamento = 3
            Me.ProgramNs = "obbedor"
        End Sub

        Friend Sub InitVars()
            Me.dcFLAG = MyBase.Columns("FLAG")
            Me.dcDatVar = MyBase.Columns("DatVar")
            Me.dcOraVar = MyBase.Columns("OraVar")
            Me.dcFlagEdit = MyBase.Columns("FlagEdit")
            Me.dcChiavePadre = MyBase.Columns("ChiavePadre")
            Me.dcChiaveCustom = MyBase.Columns("ChiaveCustom")
            Me.dcDicOrig = MyBase.Columns("DicOrig")
            Me.dcCalc_X = MyBase.Columns("Calc_X")
            Me.dcDatPre = MyBase.Columns("DatPre")
            Me.dcDataVer = MyBase.Columns("DataVer")
            Me.dcNumVer = MyBase.Columns("NumVer")
            Me.dcSalIrap = MyBase.Columns("SalIrap")
            Me.dcAcc1Irap = MyBase.Columns("Acc1Irap")
            Me.dcAcc2Irap = MyBase.Columns("Acc2Irap")
            Me.dcImpSostQ49 = MyBase.Columns("ImpSostQ49")
            Me.dcAcc1Etica = MyBase.Columns("Acc1Etica")
            Me.dcDirCamPrinc = MyBase.Columns("DirCamPrinc")
            Me.dcDirCamUniLoc = MyBase.Columns("DirCamUniLoc")
            Me.dcDirCamTot = MyBase.Columns("DirCamTot")
            Me.dcIvaStuE = MyBase.Columns("IvaStuE")
            Me.dcIvaStuF = MyBase.Columns("IvaStuF")
            Me.dcIvaStuG = MyBase.Columns("IvaStuG")
            Me.dcIvaStu = MyBase.Columns("IvaStu")
            Me.dcSalSostQ8 = MyBase.Columns("SalSostQ8")
            Me.dcImpSostQ14 = MyBase.Columns("ImpSostQ14")
            Me.dcImpSostQ19 = MyBase.Columns("ImpSostQ19")
            Me.dcImpSostQ24 = MyBase.Columns("ImpSostQ24")
            Me.dcImpSostQ25c4 = MyBase.Columns("ImpSostQ25c4")
            Me.dcImpSostQ25c6 = MyBase.Columns("ImpSostQ25c6")
            Me.dcImpSostQ28 = MyBase.Columns("ImpSostQ28")
            Me.dcImpSostQ69_1 = MyBase.Columns("ImpSostQ69_1")
            Me.dcImpSosNoleggio = MyBase.Columns("ImpSosNoleggio")
            Me.dcImpSostQ92 = MyBase.Columns("ImpSostQ92")
            Me.dcImpSostQ93 = MyBase.Columns("ImpSostQ93")
            Me.dcSalSostT10 = MyBase.Columns("SalSostT10")
            Me.dcSalSostT29 = MyBase.Columns("SalSostT29")
            Me.dcSalSostT105T106 = MyBase.Columns("SalSostT105T106")
            Me.dcSalSostM17 = MyBase.Columns("SalSostM17")
            Me.dcSalSostM18 = MyBase.Columns("SalSostM18")
            Me.dcSostM_SezVII = MyBase.Columns("SostM_SezVII")
            Me.dcTotSaldo = MyBase.Columns("TotSaldo")
            Me.dcAcc2Etica = MyBase.Columns("Acc2Etica")
            Me.dcAcc2IVAFE = MyBase.Columns("Acc2IVAFE")
            Me.dcAcc2IVIE = MyBase.Columns("Acc2IVIE")
            Me.dcTot2Acc = MyBase.Columns("Tot2Acc")
            Me.dcDirCamVersSede = MyBase.Columns("DirCamVersSede")
            Me.dcI_SalIrap = MyBase.Columns("I_SalIrap")
            Me.dcI_Acc1Irap = MyBase.Columns("I_Acc1Irap")
            Me.dcI_Acc2Irap = MyBase.Columns("I_Acc2Irap")
            Me.dcI_ImpSostQ49 = MyBase.Columns("I_ImpSostQ49")
            Me.dcI_Acc1Etica = MyBase.Columns("I_Acc1Etica")
            Me.dcI_DirCamPrinc = MyBase.Columns("I_DirCamPrinc")
            Me.dcI_DirCamUniLoc = MyBase.Columns("I_DirCamUniLoc")
            Me.dcI_DirCamTot = MyBase.Columns("I_DirCamTot")
            Me.dcI_IvaStuE = MyBase.Columns("I_IvaStuE")
            Me.dcI_IvaStuF = MyBase.Columns("I_IvaStuF")
            Me.dcI_IvaStuG = MyBase.Columns("I_IvaStuG")
            Me.dcI_IvaStu = MyBase.Columns("I_IvaStu")
            Me.dcI_SalSostQ8 = MyBase.Columns("I_SalSostQ8")
            Me.dcI_ImpSostQ14 = MyBase.Columns("I_ImpSostQ14")
            Me.dcI_ImpSostQ19 = MyBase.Columns("I_ImpSostQ19")
            Me.dcI_ImpSostQ24 = MyBase.Columns("I_ImpSostQ24")
            Me.dcI_ImpSostQ25c4 = MyBase.Columns("I_ImpSostQ25c4")
            Me.dcI_ImpSostQ25c6 = MyBase.Columns("I_ImpSostQ25c6")
            Me.dcI_ImpSostQ28 = MyBase.Columns("I_ImpSostQ28")
            Me.dcI_ImpSostQ69_1 = MyBase.Columns("I_ImpSostQ69_1")
            Me.dcI_ImpSosNoleggio = MyBase.Columns("I_ImpSosNoleggio")
            Me.dcI_ImpSostQ92 = MyBase.Columns("I_ImpSostQ92")
            Me.dcI_ImpSostQ93 = MyBase.Columns("I_ImpSostQ93")
            Me.dcI_SalSostT10 = MyBase.Columns("I_SalSostT10")
            Me.dcI_SalSostT29 = MyBase.Columns("I_SalSostT29")
            Me.dcI_SalSostT105T106 = MyBase.Columns("I_SalSostT105T106")
            Me.dcI_SalSostM17 = MyBase.Columns("I_SalSostM17")
            Me.dcI_SalSostM18 = MyBase.Columns("I_SalSostM18")
            Me.dcI_SostM_SezVII = MyBase.Columns("I_SostM_SezVII")
            Me.dcI_EccVers09 = MyBase.Columns("I_EccVers09")
            Me.dcI_EccVersVS = MyBase.Columns("I_EccVersVS")
            Me.dcI_EccVersTS = MyBase.Columns("I_EccVersTS")
            Me.dcI_EccVers50 = MyBase.Columns("I_EccVers50")
            Me.dcI_TotSaldo = MyBase.Columns("I_TotSaldo")
            Me.dcI_Acc2Etica = MyBase.Columns("I_Acc2Etica")
            Me.dcI_Acc2IVAFE = MyBase.Columns("I_Acc2IVAFE")
            Me.dcI_Acc2IVIE = MyBase.Columns("I_Acc2IVIE")
            Me.dcI_Tot2Acc = MyBase.Columns("I_Tot2Acc")
            Me.dcI_DirCamVersSede = MyBase.Columns("I_DirCamVersSede")
            Me.dcIrap_Comp = MyBase.Columns("Irap_Comp")
            Me.dcT_Comp = MyBase.Columns("T_Comp")
            Me.dcTSez7_Comp = MyBase.Columns("TSez7_Comp")
            Me.dcMSez7_Comp = MyBase.Columns("MSez7_Comp")
            Me.dcQSez3_Comp = MyBase.Columns("QSez3_Comp")
            Me.dcQSez4_Comp = MyBase.Columns("QSez4_Comp")
            Me.dcQSez6A_Comp = MyBase.Columns("QSez6A_Comp")
            Me.dcQSez6BQ25c4_Comp = MyBase.Columns("QSez6BQ25c4_Comp")
            Me.dcQSez6BQ25c6_Comp = MyBase.Columns("QSez6BQ25c6_Comp")
            Me.dcQSez6BQ28_Comp = MyBase.Columns("QSez6BQ28_Comp")
            Me.dcEtica_Comp = MyBase.Columns("Etica_Comp")
            Me.dcQSez20_Comp = MyBase.Columns("QSez20_Comp")
            Me.dcQSez23AB = MyBase.Columns("QSez23AB")
            Me.dcQSez23C = MyBase.Columns("QSez23C")
            Me.dcEcc_Comp = MyBase.Columns("Ecc_Comp")
            Me.dcI_Irap_Comp = MyBase.Columns("I_Irap_Comp")
            Me.dcI_T_Comp = MyBase.Columns("I_T_Comp")
            Me.dcI_TSez7_Comp = MyBase.Columns("I_TSez7_Comp")
            Me.dcI_MSez7_Comp = MyBase.Columns("I_MSez7_Comp")
            Me.dcI_QSez3_Comp = MyBase.Columns("I_QSez3_Comp")
            Me.dcI_QSez4_Comp = MyBase.Columns("I_QSez4_Comp")
            Me.dcI_QSez6A_Comp = MyBase.Columns("I_QSez6A_Comp")
            Me.dcI_QSez6BQ25c4_Comp = MyBase.Columns("I_QSez6BQ25c4_Comp")
            Me.dcI_QSez6BQ25c6_Comp = MyBase.Columns("I_QSez6BQ25c6_Comp")
            Me.dcI_QSez6BQ28_Comp = MyBase.Columns("I_QSez6BQ28_Comp")
            Me.dcI_Etica_Comp = MyBase.Columns("I_Etica_Comp")
            Me.dcI_QSez20_Comp = MyBase.Columns("I_QSez20_Comp")
            Me.dcI_QSez23AB = MyBase.Columns("I_QSez23AB")
            Me.dcI_QSez23C = MyBase.Columns("I_QSez23C")
            Me.dcI_Ecc_Comp = MyBase.Columns("I_Ecc_Comp")
            Me.dcSalIVAFE = MyBase.Columns("SalIVAFE")
            Me.dcAcc1IVAFE = MyBase.Columns("Acc1IVAFE")
            Me.dcSalIVIE = MyBase.Columns("SalIVIE")
            Me.dcAcc1IVIE = MyBase.Columns("Acc1IVIE")
            Me.dcQSez24Q102 = MyBase.Columns("QSez24Q102")
            Me.dcIVAFE_Comp = MyBase.Columns("IVAFE_Comp")
            Me.dcIVIE_Comp = MyBase.Columns("IVIE_Comp")
            Me.dcI_SalIVAFE = MyBase.Columns("I_SalIVAFE")
            Me.dcI_Acc1IVAFE = MyBase.Columns("I_Acc1IVAFE")
            Me.dcI_SalIVIE = MyBase.Columns("I_SalIVIE")
            Me.dcI_Acc1IVIE = MyBase.Columns("I_Acc1IVIE")
            Me.dcI_QSez24Q102 = MyBase.Columns("I_QSez24Q102")
            Me.dcI_IVAFE_Comp = MyBase.Columns("I_IVAFE_Comp")
            Me.dcI_IVIE_Comp = MyBase.Columns("I_IVIE_Comp")
            Me.dcX2Comp = MyBase.Columns("X2Comp")
            Me.dcX4Comp = MyBase.Columns("X4Comp")
            Me.dcX20Comp = MyBase.Columns("X20Comp")
            Me.dcX23Comp = MyBase.Columns("X23Comp")
            Me.dcI_X2Comp = MyBase.Columns("I_X2Comp")
            Me.dcI_X20Comp = MyBase.Columns("I_X20Comp")
            Me.dcI_X23Comp = MyBase.Columns("I_X23Comp")
            Me.dcI_X4Comp = MyBase.Columns("I_X4Comp")
            Me.dcImpSostQ96 = MyBase.Columns("ImpSostQ96")
            Me.dcImpSostQ97 = MyBase.Columns("ImpSostQ97")
            Me.dcImpSostQ101_1 = MyBase.Columns("ImpSostQ101_1")
            Me.dcImpSostQ101_2 = MyBase.Columns("ImpSostQ101_2")
            Me.dcImpSostQ105 = MyBase.Columns("ImpSostQ105")
            Me.dcSalSostT39 = MyBase.Columns("SalSostT39")
            Me.dcSalSostT105T106_II = MyBase.Columns("SalSostT105T106_II")
            Me.dcSalSostT107T108 = MyBase.Columns("SalSostT107T108")
            Me.dcSostM_SezVII_I = MyBase.Columns("SostM_SezVII_I")
            Me.dcI_ImpSostQ96 = MyBase.Columns("I_ImpSostQ96")
            Me.dcI_ImpSostQ97 = MyBase.Columns("I_ImpSostQ97")
            Me.dcI_ImpSostQ101_1 = MyBase.Columns("I_ImpSostQ101_1")
            Me.dcI_ImpSostQ101_2 = MyBase.Columns("I_ImpSostQ101_2")
            Me.dcI_ImpSostQ105 = MyBase.Columns("I_ImpSostQ105")
            Me.dcI_SalSostT39 = MyBase.Columns("I_SalSostT39")
            Me.dcI_SalSostT105T106_II = MyBase.Columns("I_SalSostT105T106_II")
            Me.dcI_SalSostT107T108 = MyBase.Columns("I_SalSostT107T108")
            Me.dcI_SostM_SezVII_I = MyBase.Columns("I_SostM_SezVII_I")
            Me.dcImpSost23_Q96 = MyBase.Columns("ImpSost23_Q96")
            Me.dcImpSost23_Q97 = MyBase.Columns("ImpSost23_Q97")
            Me.dcI_ImpSost23_Q96 = MyBase.Columns("I_ImpSost23_Q96")
            Me.dcI_ImpSost23_Q97 = MyBase.Columns("I_ImpSost23_Q97")
            Me.dcImpSostQ92Sup3_2 = MyBase.Columns("ImpSostQ92Sup3_2")
            Me.dcImpSostQ93Sup3_2 = MyBase.Columns("ImpSostQ93Sup3_2")
            Me.dcI_ImpSostQ92Sup3_2 = MyBase.Columns("I_ImpSostQ92Sup3_2")
            Me.dcI_ImpSostQ93Sup3_2 = MyBase.Columns("I_ImpSostQ93Sup3_2")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub

    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_035Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Private dt750_035 As _750_035DataTable

        Public Property SalIrap As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.SalIrapColumn), Me.dt750_035.SalIrapColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.SalIrapColumn), value, Me.dt750_035.SalIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalIrap(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.SalIrapColumn), Me.dt750_035.SalIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1Irap As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.Acc1IrapColumn), Me.dt750_035.Acc1IrapColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.Acc1IrapColumn), value, Me.dt750_035.Acc1IrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc1Irap(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.Acc1IrapColumn), Me.dt750_035.Acc1IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2Irap As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.Acc2IrapColumn), Me.dt750_035.Acc2IrapColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.Acc2IrapColumn), value, Me.dt750_035.Acc2IrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc2Irap(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.Acc2IrapColumn), Me.dt750_035.Acc2IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ49 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ49Column), Me.dt750_035.ImpSostQ49Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ49Column), value, Me.dt750_035.ImpSostQ49Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ49(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ49Column), Me.dt750_035.ImpSostQ49Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1Etica As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.Acc1EticaColumn), Me.dt750_035.Acc1EticaColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.Acc1EticaColumn), value, Me.dt750_035.Acc1EticaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc1Etica(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.Acc1EticaColumn), Me.dt750_035.Acc1EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirCamPrinc As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.DirCamPrincColumn), Me.dt750_035.DirCamPrincColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.DirCamPrincColumn), value, Me.dt750_035.DirCamPrincColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DirCamPrinc(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.DirCamPrincColumn), Me.dt750_035.DirCamPrincColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirCamUniLoc As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.DirCamUniLocColumn), Me.dt750_035.DirCamUniLocColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.DirCamUniLocColumn), value, Me.dt750_035.DirCamUniLocColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DirCamUniLoc(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.DirCamUniLocColumn), Me.dt750_035.DirCamUniLocColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirCamTot As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.DirCamTotColumn), Me.dt750_035.DirCamTotColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.DirCamTotColumn), value, Me.dt750_035.DirCamTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DirCamTot(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.DirCamTotColumn), Me.dt750_035.DirCamTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaStuE As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.IvaStuEColumn), Me.dt750_035.IvaStuEColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.IvaStuEColumn), value, Me.dt750_035.IvaStuEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IvaStuE(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.IvaStuEColumn), Me.dt750_035.IvaStuEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaStuF As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.IvaStuFColumn), Me.dt750_035.IvaStuFColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.IvaStuFColumn), value, Me.dt750_035.IvaStuFColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IvaStuF(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.IvaStuFColumn), Me.dt750_035.IvaStuFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaStuG As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.IvaStuGColumn), Me.dt750_035.IvaStuGColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.IvaStuGColumn), value, Me.dt750_035.IvaStuGColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IvaStuG(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.IvaStuGColumn), Me.dt750_035.IvaStuGColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaStu As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.IvaStuColumn), Me.dt750_035.IvaStuColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.IvaStuColumn), value, Me.dt750_035.IvaStuColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IvaStu(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.IvaStuColumn), Me.dt750_035.IvaStuColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalSostQ8 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.SalSostQ8Column), Me.dt750_035.SalSostQ8Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.SalSostQ8Column), value, Me.dt750_035.SalSostQ8Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalSostQ8(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.SalSostQ8Column), Me.dt750_035.SalSostQ8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ14 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ14Column), Me.dt750_035.ImpSostQ14Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ14Column), value, Me.dt750_035.ImpSostQ14Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ14(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ14Column), Me.dt750_035.ImpSostQ14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ19 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ19Column), Me.dt750_035.ImpSostQ19Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ19Column), value, Me.dt750_035.ImpSostQ19Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ19(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ19Column), Me.dt750_035.ImpSostQ19Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ24 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ24Column), Me.dt750_035.ImpSostQ24Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ24Column), value, Me.dt750_035.ImpSostQ24Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ24(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ24Column), Me.dt750_035.ImpSostQ24Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ25c4 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ25c4Column), Me.dt750_035.ImpSostQ25c4Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ25c4Column), value, Me.dt750_035.ImpSostQ25c4Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ25c4(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ25c4Column), Me.dt750_035.ImpSostQ25c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ25c6 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ25c6Column), Me.dt750_035.ImpSostQ25c6Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ25c6Column), value, Me.dt750_035.ImpSostQ25c6Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ25c6(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ25c6Column), Me.dt750_035.ImpSostQ25c6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ28 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ28Column), Me.dt750_035.ImpSostQ28Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ28Column), value, Me.dt750_035.ImpSostQ28Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ28(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ28Column), Me.dt750_035.ImpSostQ28Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ69_1 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ69_1Column), Me.dt750_035.ImpSostQ69_1Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ69_1Column), value, Me.dt750_035.ImpSostQ69_1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ69_1(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ69_1Column), Me.dt750_035.ImpSostQ69_1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSosNoleggio As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSosNoleggioColumn), Me.dt750_035.ImpSosNoleggioColumn.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSosNoleggioColumn), value, Me.dt750_035.ImpSosNoleggioColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSosNoleggio(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSosNoleggioColumn), Me.dt750_035.ImpSosNoleggioColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ92 As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ92Column), Me.dt750_035.ImpSostQ92Column.ColumnName, False)
            End Get
            Set(value As Decimal)
                MyBase.SetField(Of Decimal)(MyBase.Item(Me.dt750_035.ImpSostQ92Column), value, Me.dt750_035.ImpSostQ92Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ92(bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(Of Object)(MyBase.Item(Me.dt750_035.ImpSostQ92Column), Me.dt750_035.ImpSostQ92Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_035Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property I_IvaStuF() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IvaStuFColumn), Me.dt750_035.I_IvaStuFColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_IvaStuFColumn), value, Me.dt750_035.I_IvaStuFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_IvaStuF(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IvaStuFColumn), Me.dt750_035.I_IvaStuFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_IvaStuG() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IvaStuGColumn), Me.dt750_035.I_IvaStuGColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_IvaStuGColumn), value, Me.dt750_035.I_IvaStuGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_IvaStuG(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IvaStuGColumn), Me.dt750_035.I_IvaStuGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_IvaStu() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IvaStuColumn), Me.dt750_035.I_IvaStuColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_IvaStuColumn), value, Me.dt750_035.I_IvaStuColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_IvaStu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_IvaStuColumn), Me.dt750_035.I_IvaStuColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SalSostQ8() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostQ8Column), Me.dt750_035.I_SalSostQ8Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_SalSostQ8Column), value, Me.dt750_035.I_SalSostQ8Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SalSostQ8(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostQ8Column), Me.dt750_035.I_SalSostQ8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ14() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ14Column), Me.dt750_035.I_ImpSostQ14Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ14Column), value, Me.dt750_035.I_ImpSostQ14Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ14(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ14Column), Me.dt750_035.I_ImpSostQ14Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ19() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ19Column), Me.dt750_035.I_ImpSostQ19Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ19Column), value, Me.dt750_035.I_ImpSostQ19Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ19(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ19Column), Me.dt750_035.I_ImpSostQ19Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ24() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ24Column), Me.dt750_035.I_ImpSostQ24Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ24Column), value, Me.dt750_035.I_ImpSostQ24Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ24Column), Me.dt750_035.I_ImpSostQ24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ25c4() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ25c4Column), Me.dt750_035.I_ImpSostQ25c4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ25c4Column), value, Me.dt750_035.I_ImpSostQ25c4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ25c4(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ25c4Column), Me.dt750_035.I_ImpSostQ25c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ25c6() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ25c6Column), Me.dt750_035.I_ImpSostQ25c6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ25c6Column), value, Me.dt750_035.I_ImpSostQ25c6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ25c6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ25c6Column), Me.dt750_035.I_ImpSostQ25c6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ28() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ28Column), Me.dt750_035.I_ImpSostQ28Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ28Column), value, Me.dt750_035.I_ImpSostQ28Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ28(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ28Column), Me.dt750_035.I_ImpSostQ28Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ69_1() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ69_1Column), Me.dt750_035.I_ImpSostQ69_1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ69_1Column), value, Me.dt750_035.I_ImpSostQ69_1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ69_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ69_1Column), Me.dt750_035.I_ImpSostQ69_1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSosNoleggio() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSosNoleggioColumn), Me.dt750_035.I_ImpSosNoleggioColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSosNoleggioColumn), value, Me.dt750_035.I_ImpSosNoleggioColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSosNoleggio(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSosNoleggioColumn), Me.dt750_035.I_ImpSosNoleggioColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ92() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ92Column), Me.dt750_035.I_ImpSostQ92Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ92Column), value, Me.dt750_035.I_ImpSostQ92Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ92(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ92Column), Me.dt750_035.I_ImpSostQ92Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_ImpSostQ93() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ93Column), Me.dt750_035.I_ImpSostQ93Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_ImpSostQ93Column), value, Me.dt750_035.I_ImpSostQ93Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_ImpSostQ93(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_ImpSostQ93Column), Me.dt750_035.I_ImpSostQ93Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SalSostT10() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT10Column), Me.dt750_035.I_SalSostT10Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_SalSostT10Column), value, Me.dt750_035.I_SalSostT10Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SalSostT10(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT10Column), Me.dt750_035.I_SalSostT10Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SalSostT29() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT29Column), Me.dt750_035.I_SalSostT29Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_SalSostT29Column), value, Me.dt750_035.I_SalSostT29Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SalSostT29(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT29Column), Me.dt750_035.I_SalSostT29Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SalSostT105T106() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT105T106Column), Me.dt750_035.I_SalSostT105T106Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_SalSostT105T106Column), value, Me.dt750_035.I_SalSostT105T106Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SalSostT105T106(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostT105T106Column), Me.dt750_035.I_SalSostT105T106Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SalSostM17() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostM17Column), Me.dt750_035.I_SalSostM17Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_SalSostM17Column), value, Me.dt750_035.I_SalSostM17Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SalSostM17(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostM17Column), Me.dt750_035.I_SalSostM17Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SalSostM18() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostM18Column), Me.dt750_035.I_SalSostM18Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_SalSostM18Column), value, Me.dt750_035.I_SalSostM18Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SalSostM18(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SalSostM18Column), Me.dt750_035.I_SalSostM18Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_SostM_SezVII() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SostM_SezVIIColumn), Me.dt750_035.I_SostM_SezVIIColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_SostM_SezVIIColumn), value, Me.dt750_035.I_SostM_SezVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_SostM_SezVII(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_SostM_SezVIIColumn), Me.dt750_035.I_SostM_SezVIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_EccVers09() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_EccVers09Column), Me.dt750_035.I_EccVers09Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_EccVers09Column), value, Me.dt750_035.I_EccVers09Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_EccVers09(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_EccVers09Column), Me.dt750_035.I_EccVers09Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_EccVersVS() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_EccVersVSColumn), Me.dt750_035.I_EccVersVSColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dt750_035.I_EccVersVSColumn), value, Me.dt750_035.I_EccVersVSColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_035Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Overloads Property QSez23C() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.QSez23CColumn), Me.dt750_035.QSez23CColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.QSez23CColumn), value, Me.dt750_035.QSez23CColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property QSez23C(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.QSez23CColumn), Me.dt750_035.QSez23CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Ecc_Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.Ecc_CompColumn), Me.dt750_035.Ecc_CompColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.Ecc_CompColumn), value, Me.dt750_035.Ecc_CompColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Ecc_Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.Ecc_CompColumn), Me.dt750_035.Ecc_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property I_Irap_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_Irap_CompColumn), Me.dt750_035.I_Irap_CompColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_Irap_CompColumn), value, Me.dt750_035.I_Irap_CompColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property I_Irap_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_Irap_CompColumn), Me.dt750_035.I_Irap_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property I_T_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_T_CompColumn), Me.dt750_035.I_T_CompColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_T_CompColumn), value, Me.dt750_035.I_T_CompColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property I_T_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_T_CompColumn), Me.dt750_035.I_T_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property I_TSez7_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_TSez7_CompColumn), Me.dt750_035.I_TSez7_CompColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_TSez7_CompColumn), value, Me.dt750_035.I_TSez7_CompColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property I_TSez7_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_TSez7_CompColumn), Me.dt750_035.I_TSez7_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property I_MSez7_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_MSez7_CompColumn), Me.dt750_035.I_MSez7_CompColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_MSez7_CompColumn), value, Me.dt750_035.I_MSez7_CompColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property I_MSez7_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_MSez7_CompColumn), Me.dt750_035.I_MSez7_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property I_QSez3_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez3_CompColumn), Me.dt750_035.I_QSez3_CompColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_QSez3_CompColumn), value, Me.dt750_035.I_QSez3_CompColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property I_QSez3_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez3_CompColumn), Me.dt750_035.I_QSez3_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property I_QSez4_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez4_CompColumn), Me.dt750_035.I_QSez4_CompColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_QSez4_CompColumn), value, Me.dt750_035.I_QSez4_CompColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property I_QSez4_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez4_CompColumn), Me.dt750_035.I_QSez4_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property I_QSez6A_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6A_CompColumn), Me.dt750_035.I_QSez6A_CompColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_QSez6A_CompColumn), value, Me.dt750_035.I_QSez6A_CompColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property I_QSez6A_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6A_CompColumn), Me.dt750_035.I_QSez6A_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property I_QSez6BQ25c4_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ25c4_CompColumn), Me.dt750_035.I_QSez6BQ25c4_CompColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_QSez6BQ25c4_CompColumn), value, Me.dt750_035.I_QSez6BQ25c4_CompColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property I_QSez6BQ25c4_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ25c4_CompColumn), Me.dt750_035.I_QSez6BQ25c4_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property I_QSez6BQ25c6_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ25c6_CompColumn), Me.dt750_035.I_QSez6BQ25c6_CompColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_QSez6BQ25c6_CompColumn), value, Me.dt750_035.I_QSez6BQ25c6_CompColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property I_QSez6BQ25c6_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ25c6_CompColumn), Me.dt750_035.I_QSez6BQ25c6_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property I_QSez6BQ28_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ28_CompColumn), Me.dt750_035.I_QSez6BQ28_CompColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_QSez6BQ28_CompColumn), value, Me.dt750_035.I_QSez6BQ28_CompColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property I_QSez6BQ28_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez6BQ28_CompColumn), Me.dt750_035.I_QSez6BQ28_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property I_Etica_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_Etica_CompColumn), Me.dt750_035.I_Etica_CompColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_Etica_CompColumn), value, Me.dt750_035.I_Etica_CompColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property I_Etica_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_Etica_CompColumn), Me.dt750_035.I_Etica_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property I_QSez20_Comp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez20_CompColumn), Me.dt750_035.I_QSez20_CompColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_QSez20_CompColumn), value, Me.dt750_035.I_QSez20_CompColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property I_QSez20_Comp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez20_CompColumn), Me.dt750_035.I_QSez20_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property I_QSez23AB() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez23ABColumn), Me.dt750_035.I_QSez23ABColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_QSez23ABColumn), value, Me.dt750_035.I_QSez23ABColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property I_QSez23AB(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez23ABColumn), Me.dt750_035.I_QSez23ABColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property I_QSez23C() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez23CColumn), Me.dt750_035.I_QSez23CColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_QSez23CColumn), value, Me.dt750_035.I_QSez23CColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property I_QSez23C(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.I_QSez23CColumn), Me.dt750_035.I_QSez23CColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property I_Ecc_Comp() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_Ecc_CompColumn), Me.dt750_035.I_Ecc_CompColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.I_Ecc_CompColumn), value, Me.dt750_035.I_Ecc_CompColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property I_Ecc_Comp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_035.I_Ecc_CompColumn), Me.dt750_035.I_Ecc_CompColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property SalIVAFE() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.SalIVAFEColumn), Me.dt750_035.SalIVAFEColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.SalIVAFEColumn), value, Me.dt750_035.SalIVAFEColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property SalIVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.SalIVAFEColumn), Me.dt750_035.SalIVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Acc1IVAFE() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.Acc1IVAFEColumn), Me.dt750_035.Acc1IVAFEColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.Acc1IVAFEColumn), value, Me.dt750_035.Acc1IVAFEColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Acc1IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.Acc1IVAFEColumn), Me.dt750_035.Acc1IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property SalIVIE() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.SalIVIEColumn), Me.dt750_035.SalIVIEColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.SalIVIEColumn), value, Me.dt750_035.SalIVIEColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property SalIVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.SalIVIEColumn), Me.dt750_035.SalIVIEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property Acc1IVIE() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.Acc1IVIEColumn), Me.dt750_035.Acc1IVIEColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.Acc1IVIEColumn), value, Me.dt750_035.Acc1IVIEColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property Acc1IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.Acc1IVIEColumn), Me.dt750_035.Acc1IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property QSez24Q102() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_035.QSez24Q102Column), Me.dt750_035.QSez24Q102Column.ColumnName, false)
            End Get
            Set
                Me.SetField(Me(Me.dt750_035.QSez24Q102Column), value, Me.dt750_035.QSez24Q102Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase

    Partial Public Class _750_035Row
        Inherits DataRowBase

        Public ReadOnly Property ImpSostQ105(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSostQ105Column), dt750_035.ImpSostQ105Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SalSostT39() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.SalSostT39Column), dt750_035.SalSostT39Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.SalSostT39Column), value, dt750_035.SalSostT39Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalSostT39(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.SalSostT39Column), dt750_035.SalSostT39Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SalSostT105T106_II() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.SalSostT105T106_IIColumn), dt750_035.SalSostT105T106_IIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.SalSostT105T106_IIColumn), value, dt750_035.SalSostT105T106_IIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalSostT105T106_II(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.SalSostT105T106_IIColumn), dt750_035.SalSostT105T106_IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SalSostT107T108() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.SalSostT107T108Column), dt750_035.SalSostT107T108Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.SalSostT107T108Column), value, dt750_035.SalSostT107T108Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalSostT107T108(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.SalSostT107T108Column), dt750_035.SalSostT107T108Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SostM_SezVII_I() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.SostM_SezVII_IColumn), dt750_035.SostM_SezVII_IColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.SostM_SezVII_IColumn), value, dt750_035.SostM_SezVII_IColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SostM_SezVII_I(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.SostM_SezVII_IColumn), dt750_035.SostM_SezVII_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSostQ96() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ96Column), dt750_035.I_ImpSostQ96Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSostQ96Column), value, dt750_035.I_ImpSostQ96Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_ImpSostQ96(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ96Column), dt750_035.I_ImpSostQ96Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSostQ97() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ97Column), dt750_035.I_ImpSostQ97Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSostQ97Column), value, dt750_035.I_ImpSostQ97Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_ImpSostQ97(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ97Column), dt750_035.I_ImpSostQ97Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSostQ101_1() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ101_1Column), dt750_035.I_ImpSostQ101_1Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSostQ101_1Column), value, dt750_035.I_ImpSostQ101_1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_ImpSostQ101_1(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ101_1Column), dt750_035.I_ImpSostQ101_1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSostQ101_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ101_2Column), dt750_035.I_ImpSostQ101_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSostQ101_2Column), value, dt750_035.I_ImpSostQ101_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_ImpSostQ101_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ101_2Column), dt750_035.I_ImpSostQ101_2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSostQ105() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ105Column), dt750_035.I_ImpSostQ105Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSostQ105Column), value, dt750_035.I_ImpSostQ105Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_ImpSostQ105(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ105Column), dt750_035.I_ImpSostQ105Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_SalSostT39() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_SalSostT39Column), dt750_035.I_SalSostT39Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_SalSostT39Column), value, dt750_035.I_SalSostT39Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_SalSostT39(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_SalSostT39Column), dt750_035.I_SalSostT39Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_SalSostT105T106_II() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_SalSostT105T106_IIColumn), dt750_035.I_SalSostT105T106_IIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_SalSostT105T106_IIColumn), value, dt750_035.I_SalSostT105T106_IIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_SalSostT105T106_II(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_SalSostT105T106_IIColumn), dt750_035.I_SalSostT105T106_IIColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_SalSostT107T108() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_SalSostT107T108Column), dt750_035.I_SalSostT107T108Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_SalSostT107T108Column), value, dt750_035.I_SalSostT107T108Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_SalSostT107T108(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_SalSostT107T108Column), dt750_035.I_SalSostT107T108Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_SostM_SezVII_I() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_SostM_SezVII_IColumn), dt750_035.I_SostM_SezVII_IColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_SostM_SezVII_IColumn), value, dt750_035.I_SostM_SezVII_IColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_SostM_SezVII_I(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_SostM_SezVII_IColumn), dt750_035.I_SostM_SezVII_IColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_Q96() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSost23_Q96Column), dt750_035.ImpSost23_Q96Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.ImpSost23_Q96Column), value, dt750_035.ImpSost23_Q96Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q96(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSost23_Q96Column), dt750_035.ImpSost23_Q96Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSost23_Q97() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSost23_Q97Column), dt750_035.ImpSost23_Q97Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.ImpSost23_Q97Column), value, dt750_035.ImpSost23_Q97Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSost23_Q97(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSost23_Q97Column), dt750_035.ImpSost23_Q97Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSost23_Q96() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSost23_Q96Column), dt750_035.I_ImpSost23_Q96Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSost23_Q96Column), value, dt750_035.I_ImpSost23_Q96Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_ImpSost23_Q96(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSost23_Q96Column), dt750_035.I_ImpSost23_Q96Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSost23_Q97() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSost23_Q97Column), dt750_035.I_ImpSost23_Q97Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSost23_Q97Column), value, dt750_035.I_ImpSost23_Q97Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_ImpSost23_Q97(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSost23_Q97Column), dt750_035.I_ImpSost23_Q97Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSostQ92Sup3_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSostQ92Sup3_2Column), dt750_035.ImpSostQ92Sup3_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.ImpSostQ92Sup3_2Column), value, dt750_035.ImpSostQ92Sup3_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ92Sup3_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSostQ92Sup3_2Column), dt750_035.ImpSostQ92Sup3_2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ImpSostQ93Sup3_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSostQ93Sup3_2Column), dt750_035.ImpSostQ93Sup3_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.ImpSostQ93Sup3_2Column), value, dt750_035.ImpSostQ93Sup3_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ93Sup3_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.ImpSostQ93Sup3_2Column), dt750_035.ImpSostQ93Sup3_2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSostQ92Sup3_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ92Sup3_2Column), dt750_035.I_ImpSostQ92Sup3_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSostQ92Sup3_2Column), value, dt750_035.I_ImpSostQ92Sup3_2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property I_ImpSostQ92Sup3_2(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ92Sup3_2Column), dt750_035.I_ImpSostQ92Sup3_2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property I_ImpSostQ93Sup3_2() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dt750_035.I_ImpSostQ93Sup3_2Column), dt750_035.I_ImpSostQ93Sup3_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dt750_035.I_ImpSostQ93Sup3_2Column), value, dt750_035.I_ImpSostQ93Sup3_2Column.ColumnName)
            End Set
        End Property

    End Class
End Class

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

Partial Public Class ds750_Obbligatori
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_450Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_450 As _750_450DataTable
        
        Public Property I_IIAccDov_Rid() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.I_IIAccDov_RidColumn)
                I_IIAccDov_Rid = GetFieldDec(data, dt750_450.I_IIAccDov_RidColumn.ColumnName, False)
                Me.Item(dt750_450.I_IIAccDov_RidColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.I_IIAccDov_RidColumn)
                SetField(data, value, dt750_450.I_IIAccDov_RidColumn.ColumnName)
                Me.Item(dt750_450.I_IIAccDov_RidColumn) = data
            End Set
        End Property
        Public ReadOnly Property I_IIAccDov_Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.I_IIAccDov_RidColumn)
                I_IIAccDov_Rid = GetFieldDec(data, dt750_450.I_IIAccDov_RidColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.I_IIAccDov_RidColumn) = data
            End Get
        End Property
        Public Property I_IIAccVers_Rid() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.I_IIAccVers_RidColumn)
                I_IIAccVers_Rid = GetFieldDec(data, dt750_450.I_IIAccVers_RidColumn.ColumnName, False)
                Me.Item(dt750_450.I_IIAccVers_RidColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.I_IIAccVers_RidColumn)
                SetField(data, value, dt750_450.I_IIAccVers_RidColumn.ColumnName)
                Me.Item(dt750_450.I_IIAccVers_RidColumn) = data
            End Set
        End Property
        Public ReadOnly Property I_IIAccVers_Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.I_IIAccVers_RidColumn)
                I_IIAccVers_Rid = GetFieldDec(data, dt750_450.I_IIAccVers_RidColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.I_IIAccVers_RidColumn) = data
            End Get
        End Property
        Public Property I_CredUtil_Rid() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.I_CredUtil_RidColumn)
                I_CredUtil_Rid = GetFieldDec(data, dt750_450.I_CredUtil_RidColumn.ColumnName, False)
                Me.Item(dt750_450.I_CredUtil_RidColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.I_CredUtil_RidColumn)
                SetField(data, value, dt750_450.I_CredUtil_RidColumn.ColumnName)
                Me.Item(dt750_450.I_CredUtil_RidColumn) = data
            End Set
        End Property
        Public ReadOnly Property I_CredUtil_Rid(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.I_CredUtil_RidColumn)
                I_CredUtil_Rid = GetFieldDec(data, dt750_450.I_CredUtil_RidColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.I_CredUtil_RidColumn) = data
            End Get
        End Property
        Public Property Q_CreIRESDaRX() As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_CreIRESDaRXColumn)
                Q_CreIRESDaRX = GetFieldlong(data, dt750_450.Q_CreIRESDaRXColumn.ColumnName, False)
                Me.Item(dt750_450.Q_CreIRESDaRXColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_CreIRESDaRXColumn)
                SetField(data, value, dt750_450.Q_CreIRESDaRXColumn.ColumnName)
                Me.Item(dt750_450.Q_CreIRESDaRXColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_CreIRESDaRX(ByVal bolNegative As Boolean) As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_CreIRESDaRXColumn)
                Q_CreIRESDaRX = GetFieldlong(data, dt750_450.Q_CreIRESDaRXColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_CreIRESDaRXColumn) = data
            End Get
        End Property
        Public Property Q_CalcCredIRES() As Short
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_CalcCredIRESColumn)
                Q_CalcCredIRES = GetFieldShort(data, dt750_450.Q_CalcCredIRESColumn.ColumnName)
                Me.Item(dt750_450.Q_CalcCredIRESColumn) = data
            End Get
            Set
                Dim data As Object
                If Not "0|1|2".Contains(Value.ToString) Then
                   MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Q_CalcCredIRES della tabella 750_450", Value.ToString))
                   Exit Property
                End If
                data = Me.Item(dt750_450.Q_CalcCredIRESColumn)
                SetField(data, value, dt750_450.Q_CalcCredIRESColumn.ColumnName)
                Me.Item(dt750_450.Q_CalcCredIRESColumn) = data
            End Set
        End Property
        Public Property Q_CreDimAcc() As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_CreDimAccColumn)
                Q_CreDimAcc = GetFieldlong(data, dt750_450.Q_CreDimAccColumn.ColumnName, False)
                Me.Item(dt750_450.Q_CreDimAccColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_CreDimAccColumn)
                SetField(data, value, dt750_450.Q_CreDimAccColumn.ColumnName)
                Me.Item(dt750_450.Q_CreDimAccColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_CreDimAcc(ByVal bolNegative As Boolean) As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_CreDimAccColumn)
                Q_CreDimAcc = GetFieldlong(data, dt750_450.Q_CreDimAccColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_CreDimAccColumn) = data
            End Get
        End Property
        Public Property Q_CalcAcconti() As Short
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_CalcAccontiColumn)
                Q_CalcAcconti = GetFieldShort(data, dt750_450.Q_CalcAccontiColumn.ColumnName)
                Me.Item(dt750_450.Q_CalcAccontiColumn) = data
            End Get
            Set
                Dim data As Object
                If Not "0|1|2|3|4".Contains(Value.ToString) Then
                   MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Q_CalcAcconti della tabella 750_450", Value.ToString))
                   Exit Property
                End If
                data = Me.Item(dt750_450.Q_CalcAccontiColumn)
                SetField(data, value, dt750_450.Q_CalcAccontiColumn.ColumnName)
                Me.Item(dt750_450.Q_CalcAccontiColumn) = data
            End Set
        End Property
        Public Property Q_Imposta() As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_ImpostaColumn)
                Q_Imposta = GetFieldlong(data, dt750_450.Q_ImpostaColumn.ColumnName, False)
                Me.Item(dt750_450.Q_ImpostaColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_ImpostaColumn)
                SetField(data, value, dt750_450.Q_ImpostaColumn.ColumnName)
                Me.Item(dt750_450.Q_ImpostaColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_ImpostaColumn)
                Q_Imposta = GetFieldlong(data, dt750_450.Q_ImpostaColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_ImpostaColumn) = data
            End Get
        End Property
        Public Property Q_AccTot() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_AccTotColumn)
                Q_AccTot = GetFieldDec(data, dt750_450.Q_AccTotColumn.ColumnName, False)
                Me.Item(dt750_450.Q_AccTotColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_AccTotColumn)
                SetField(data, value, dt750_450.Q_AccTotColumn.ColumnName)
                Me.Item(dt750_450.Q_AccTotColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_AccTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_AccTotColumn)
                Q_AccTot = GetFieldDec(data, dt750_450.Q_AccTotColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_AccTotColumn) = data
            End Get
        End Property
        Public Property Q_IAccDov() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_IAccDovColumn)
                Q_IAccDov = GetFieldDec(data, dt750_450.Q_IAccDovColumn.ColumnName, False)
                Me.Item(dt750_450.Q_IAccDovColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_IAccDovColumn)
                SetField(data, value, dt750_450.Q_IAccDovColumn.ColumnName)
                Me.Item(dt750_450.Q_IAccDovColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_IAccDov(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_IAccDovColumn)
                Q_IAccDov = GetFieldDec(data, dt750_450.Q_IAccDovColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_IAccDovColumn) = data
            End Get
        End Property
        Public Property Q_IIAccDov() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_IIAccDovColumn)
                Q_IIAccDov = GetFieldDec(data, dt750_450.Q_IIAccDovColumn.ColumnName, False)
                Me.Item(dt750_450.Q_IIAccDovColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_IIAccDovColumn)
                SetField(data, value, dt750_450.Q_IIAccDovColumn.ColumnName)
                Me.Item(dt750_450.Q_IIAccDovColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_IIAccDov(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_IIAccDovColumn)
                Q_IIAccDov = GetFieldDec(data, dt750_450.Q_IIAccDovColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_IIAccDovColumn) = data
            End Get
        End Property
        Public Property Q_IAccDaVers() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_IAccDaVersColumn)
                Q_IAccDaVers = GetFieldDec(data, dt750_450.Q_IAccDaVersColumn.ColumnName, False)
                Me.Item(dt750_450.Q_IAccDaVersColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_IAccDaVersColumn)
                SetField(data, value, dt750_450.Q_IAccDaVersColumn.ColumnName)
                Me.Item(dt750_450.Q_IAccDaVersColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_IAccDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_IAccDaVersColumn)
                Q_IAccDaVers = GetFieldDec(data, dt750_450.Q_IAccDaVersColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_IAccDaVersColumn) = data
            End Get
        End Property
        Public Property Q_IIAccDaVers() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_IIAccDaVersColumn)
                Q_IIAccDaVers = GetFieldDec(data, dt750_450.Q_IIAccDaVersColumn.ColumnName, False)
                Me.Item(dt750_450.Q_IIAccDaVersColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_IIAccDaVersColumn)
                SetField(data, value, dt750_450.Q_IIAccDaVersColumn.ColumnName)
                Me.Item(dt750_450.Q_IIAccDaVersColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_IIAccDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_IIAccDaVersColumn)
                Q_IIAccDaVers = GetFieldDec(data, dt750_450.Q_IIAccDaVersColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_IIAccDaVersColumn) = data
            End Get
        End Property
        Public Property Q_CredUtil() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_CredUtilColumn)
                Q_CredUtil = GetFieldDec(data, dt750_450.Q_CredUtilColumn.ColumnName, False)
                Me.Item(dt750_450.Q_CredUtilColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_CredUtilColumn)
                SetField(data, value, dt750_450.Q_CredUtilColumn.ColumnName)
                Me.Item(dt750_450.Q_CredUtilColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_CredUtil(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_CredUtilColumn)
                Q_CredUtil = GetFieldDec(data, dt750_450.Q_CredUtilColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_CredUtilColumn) = data
            End Get
        End Property
        Public Property I_DaVersare() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.I_DaVersareColumn)
                I_DaVersare = GetFieldDec(data, dt750_450.I_DaVersareColumn.ColumnName, False)
                Me.Item(dt750_450.I_DaVersareColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.I_DaVersareColumn)
                SetField(data, value, dt750_450.I_DaVersareColumn.ColumnName)
                Me.Item(dt750_450.I_DaVersareColumn) = data
            End Set
        End Property
        Public ReadOnly Property I_DaVersare(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.I_DaVersareColumn)
                I_DaVersare = GetFieldDec(data, dt750_450.I_DaVersareColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.I_DaVersareColumn) = data
            End Get
        End Property
        Public Property Q_DaVersare() As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_DaVersareColumn)
                Q_DaVersare = GetFieldDec(data, dt750_450.Q_DaVersareColumn.ColumnName, False)
                Me.Item(dt750_450.Q_DaVersareColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.Q_DaVersareColumn)
                SetField(data, value, dt750_450.Q_DaVersareColumn.ColumnName)
                Me.Item(dt750_450.Q_DaVersareColumn) = data
            End Set
        End Property
        Public ReadOnly Property Q_DaVersare(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim data As Object
                data = Me.Item(dt750_450.Q_DaVersareColumn)
                Q_DaVersare = GetFieldDec(data, dt750_450.Q_DaVersareColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.Q_DaVersareColumn) = data
            End Get
        End Property
        Public Property IIAccDL124_Calc() As Short
            Get
                Dim data As Object
                data = Me.Item(dt750_450.IIAccDL124_CalcColumn)
                IIAccDL124_Calc = GetFieldShort(data, dt750_450.IIAccDL124_CalcColumn.ColumnName)
                Me.Item(dt750_450.IIAccDL124_CalcColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.IIAccDL124_CalcColumn)
                SetField(data, value, dt750_450.IIAccDL124_CalcColumn.ColumnName)
                Me.Item(dt750_450.IIAccDL124_CalcColumn) = data
            End Set
        End Property
        Public Property IIAccDL124() As String
            Get
                Dim data As Object
                data = Me.Item(dt750_450.IIAccDL124Column)
                IIAccDL124 = GetFieldString(data, dt750_450.IIAccDL124Column.ColumnName)
                Me.Item(dt750_450.IIAccDL124Column) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.IIAccDL124Column)
                SetField(data, value, dt750_450.IIAccDL124Column.ColumnName)
                Me.Item(dt750_450.IIAccDL124Column) = data
            End Set
        End Property
        Public Property W2_CreIRESDaRX() As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.W2_CreIRESDaRXColumn)
                W2_CreIRESDaRX = GetFieldlong(data, dt750_450.W2_CreIRESDaRXColumn.ColumnName, False)
                Me.Item(dt750_450.W2_CreIRESDaRXColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.W2_CreIRESDaRXColumn)
                SetField(data, value, dt750_450.W2_CreIRESDaRXColumn.ColumnName)
                Me.Item(dt750_450.W2_CreIRESDaRXColumn) = data
            End Set
        End Property
        Public ReadOnly Property W2_CreIRESDaRX(ByVal bolNegative As Boolean) As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.W2_CreIRESDaRXColumn)
                W2_CreIRESDaRX = GetFieldlong(data, dt750_450.W2_CreIRESDaRXColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.W2_CreIRESDaRXColumn) = data
            End Get
        End Property
        Public Property W2_CalcCredIRES() As Short
            Get
                Dim data As Object
                data = Me.Item(dt750_450.W2_CalcCredIRESColumn)
                W2_CalcCredIRES = GetFieldShort(data, dt750_450.W2_CalcCredIRESColumn.ColumnName)
                Me.Item(dt750_450.W2_CalcCredIRESColumn) = data
            End Get
            Set
                Dim data As Object
                If Not "0|1|2".Contains(Value.ToString) Then
                   MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W2_CalcCredIRES della tabella 750_450", Value.ToString))
                   Exit Property
                End If
                data = Me.Item(dt750_450.W2_CalcCredIRESColumn)
                SetField(data, value, dt750_450.W2_CalcCredIRESColumn.ColumnName)
                Me.Item(dt750_450.W2_CalcCredIRESColumn) = data
            End Set
        End Property
        Public Property W2_CreDimAcc() As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.W2_CreDimAccColumn)
                W2_CreDimAcc = GetFieldlong(data, dt750_450.W2_CreDimAccColumn.ColumnName, False)
                Me.Item(dt750_450.W2_CreDimAccColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.W2_CreDimAccColumn)
                SetField(data, value, dt750_450.W2_CreDimAccColumn.ColumnName)
                Me.Item(dt750_450.W2_CreDimAccColumn) = data
            End Set
        End Property
        Public ReadOnly Property W2_CreDimAcc(ByVal bolNegative As Boolean) As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.W2_CreDimAccColumn)
                W2_CreDimAcc = GetFieldlong(data, dt750_450.W2_CreDimAccColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.W2_CreDimAccColumn) = data
            End Get
        End Property
        Public Property W2_Calc_Acc() As Short
            Get
                Dim data As Object
                data = Me.Item(dt750_450.W2_Calc_AccColumn)
                W2_Calc_Acc = GetFieldShort(data, dt750_450.W2_Calc_AccColumn.ColumnName)
                Me.Item(dt750_450.W2_Calc_AccColumn) = data
            End Get
            Set
                Dim data As Object
                If Not "0|1|2|3|4".Contains(Value.ToString) Then
                   MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W2_Calc_Acc della tabella 750_450", Value.ToString))
                   Exit Property
                End If
                data = Me.Item(dt750_450.W2_Calc_AccColumn)
                SetField(data, value, dt750_450.W2_Calc_AccColumn.ColumnName)
                Me.Item(dt750_450.W2_Calc_AccColumn) = data
            End Set
        End Property
        Public Property W2_Imposta() As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.W2_ImpostaColumn)
                W2_Imposta = GetFieldlong(data, dt750_450.W2_ImpostaColumn.ColumnName, False)
                Me.Item(dt750_450.W2_ImpostaColumn) = data
            End Get
            Set
                Dim data As Object
                data = Me.Item(dt750_450.W2_ImpostaColumn)
                SetField(data, value, dt750_450.W2_ImpostaColumn.ColumnName)
                Me.Item(dt750_450.W2_ImpostaColumn) = data
            End Set
        End Property
        Public ReadOnly Property W2_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Dim data As Object
                data = Me.Item(dt750_450.W2_ImpostaColumn)
                W2_Imposta = GetFieldlong(data, dt750_450.W2_ImpostaColumn.ColumnName, bolNegative)
                Me.Item(dt750_450.W2_ImpostaColumn) = data
            End Get
        End Property
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_450Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property W2_AccTot() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W2_AccTotColumn), Me.dt750_450.W2_AccTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W2_AccTotColumn), value, Me.dt750_450.W2_AccTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_AccTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W2_AccTotColumn), Me.dt750_450.W2_AccTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W2_IAcc() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W2_IAccColumn), Me.dt750_450.W2_IAccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W2_IAccColumn), value, Me.dt750_450.W2_IAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W2_IAccColumn), Me.dt750_450.W2_IAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W2_IAccDaVers() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W2_IAccDaVersColumn), Me.dt750_450.W2_IAccDaVersColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W2_IAccDaVersColumn), value, Me.dt750_450.W2_IAccDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IAccDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W2_IAccDaVersColumn), Me.dt750_450.W2_IAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W2_IIAcc() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W2_IIAccColumn), Me.dt750_450.W2_IIAccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W2_IIAccColumn), value, Me.dt750_450.W2_IIAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W2_IIAccColumn), Me.dt750_450.W2_IIAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W2_IIAccDaVers() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W2_IIAccDaVersColumn), Me.dt750_450.W2_IIAccDaVersColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W2_IIAccDaVersColumn), value, Me.dt750_450.W2_IIAccDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IIAccDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W2_IIAccDaVersColumn), Me.dt750_450.W2_IIAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W2_IrpCre() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W2_IrpCreColumn), Me.dt750_450.W2_IrpCreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W2_IrpCreColumn), value, Me.dt750_450.W2_IrpCreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IrpCre(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W2_IrpCreColumn), Me.dt750_450.W2_IrpCreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_CreIRESDaRX() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.W_CreIRESDaRXColumn), Me.dt750_450.W_CreIRESDaRXColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W_CreIRESDaRXColumn), value, Me.dt750_450.W_CreIRESDaRXColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_CreIRESDaRX(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.W_CreIRESDaRXColumn), Me.dt750_450.W_CreIRESDaRXColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_CalcCredIRES() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_450.W_CalcCredIRESColumn), Me.dt750_450.W_CalcCredIRESColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W_CalcCredIRES della tabella 750_450", value.ToString))
                Else
                    MyBase.SetField(MyBase.Item(Me.dt750_450.W_CalcCredIRESColumn), value, Me.dt750_450.W_CalcCredIRESColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property W_CreDimAcc() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.W_CreDimAccColumn), Me.dt750_450.W_CreDimAccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W_CreDimAccColumn), value, Me.dt750_450.W_CreDimAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_CreDimAcc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.W_CreDimAccColumn), Me.dt750_450.W_CreDimAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_Calc_Acc() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_450.W_Calc_AccColumn), Me.dt750_450.W_Calc_AccColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2|3|4".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna W_Calc_Acc della tabella 750_450", value.ToString))
                Else
                    MyBase.SetField(MyBase.Item(Me.dt750_450.W_Calc_AccColumn), value, Me.dt750_450.W_Calc_AccColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property W_Imposta() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.W_ImpostaColumn), Me.dt750_450.W_ImpostaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W_ImpostaColumn), value, Me.dt750_450.W_ImpostaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_450.W_ImpostaColumn), Me.dt750_450.W_ImpostaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_AccTot() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W_AccTotColumn), Me.dt750_450.W_AccTotColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W_AccTotColumn), value, Me.dt750_450.W_AccTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_AccTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W_AccTotColumn), Me.dt750_450.W_AccTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_IAcc() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W_IAccColumn), Me.dt750_450.W_IAccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W_IAccColumn), value, Me.dt750_450.W_IAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W_IAccColumn), Me.dt750_450.W_IAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_IAccDaVers() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W_IAccDaVersColumn), Me.dt750_450.W_IAccDaVersColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W_IAccDaVersColumn), value, Me.dt750_450.W_IAccDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IAccDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W_IAccDaVersColumn), Me.dt750_450.W_IAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_IIAcc() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W_IIAccColumn), Me.dt750_450.W_IIAccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W_IIAccColumn), value, Me.dt750_450.W_IIAccColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IIAcc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W_IIAccColumn), Me.dt750_450.W_IIAccColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_IIAccDaVers() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W_IIAccDaVersColumn), Me.dt750_450.W_IIAccDaVersColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W_IIAccDaVersColumn), value, Me.dt750_450.W_IIAccDaVersColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IIAccDaVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W_IIAccDaVersColumn), Me.dt750_450.W_IIAccDaVersColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_IrpCre() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W_IrpCreColumn), Me.dt750_450.W_IrpCreColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W_IrpCreColumn), value, Me.dt750_450.W_IrpCreColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_IrpCre(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W_IrpCreColumn), Me.dt750_450.W_IrpCreColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W2_DaVersare() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W2_DaVersareColumn), Me.dt750_450.W2_DaVersareColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W2_DaVersareColumn), value, Me.dt750_450.W2_DaVersareColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_DaVersare(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W2_DaVersareColumn), Me.dt750_450.W2_DaVersareColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_DaVersare() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W_DaVersareColumn), Me.dt750_450.W_DaVersareColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.W_DaVersareColumn), value, Me.dt750_450.W_DaVersareColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_DaVersare(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.W_DaVersareColumn), Me.dt750_450.W_DaVersareColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_IAccVers_Rid_Vers() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.I_IAccVers_Rid_VersColumn), Me.dt750_450.I_IAccVers_Rid_VersColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.I_IAccVers_Rid_VersColumn), value, Me.dt750_450.I_IAccVers_Rid_VersColumn.ColumnName)
            End Set
        End Property
        
        Public Property I_Ridetermina_I() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.I_Ridetermina_IColumn), Me.dt750_450.I_Ridetermina_IColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.I_Ridetermina_IColumn), value, Me.dt750_450.I_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property I_Ridetermina() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_450.I_RideterminaColumn), Me.dt750_450.I_RideterminaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.I_RideterminaColumn), value, Me.dt750_450.I_RideterminaColumn.ColumnName)
            End Set
        End Property
        
        Public Property I_AccRid() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.I_AccRidColumn), Me.dt750_450.I_AccRidColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_450.I_AccRidColumn), value, Me.dt750_450.I_AccRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_AccRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(Me.dt750_450.I_AccRidColumn), Me.dt750_450.I_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    
    Partial Public Class _750_450Row
        Inherits DataRowBase
        
        Public Property I_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.I_IAccDovRidColumn), Me.dt750_450.I_IAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.I_IAccDovRidColumn), value, Me.dt750_450.I_IAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.I_IAccDovRidColumn), Me.dt750_450.I_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_IIAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.I_IIAccDovRidColumn), Me.dt750_450.I_IIAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.I_IIAccDovRidColumn), value, Me.dt750_450.I_IIAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.I_IIAccDovRidColumn), Me.dt750_450.I_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_IAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.I_IAccDaVersRidColumn), Me.dt750_450.I_IAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.I_IAccDaVersRidColumn), value, Me.dt750_450.I_IAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_IAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.I_IAccDaVersRidColumn), Me.dt750_450.I_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property I_IIAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.I_IIAccDaVersRidColumn), Me.dt750_450.I_IIAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.I_IIAccDaVersRidColumn), value, Me.dt750_450.I_IIAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property I_IIAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.I_IIAccDaVersRidColumn), Me.dt750_450.I_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_IAccDaVer_Vers() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.Q_IAccDaVer_VersColumn), Me.dt750_450.Q_IAccDaVer_VersColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.Q_IAccDaVer_VersColumn), value, Me.dt750_450.Q_IAccDaVer_VersColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_Ridetermina_I() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.Q_Ridetermina_IColumn), Me.dt750_450.Q_Ridetermina_IColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.Q_Ridetermina_IColumn), value, Me.dt750_450.Q_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_Ridetermina() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.Q_RideterminaColumn), Me.dt750_450.Q_RideterminaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.Q_RideterminaColumn), value, Me.dt750_450.Q_RideterminaColumn.ColumnName)
            End Set
        End Property
        
        Public Property Q_AccRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_AccRidColumn), Me.dt750_450.Q_AccRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.Q_AccRidColumn), value, Me.dt750_450.Q_AccRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_AccRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_AccRidColumn), Me.dt750_450.Q_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_IAccDovRidColumn), Me.dt750_450.Q_IAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.Q_IAccDovRidColumn), value, Me.dt750_450.Q_IAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_IAccDovRidColumn), Me.dt750_450.Q_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_IIAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_IIAccDovRidColumn), Me.dt750_450.Q_IIAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.Q_IIAccDovRidColumn), value, Me.dt750_450.Q_IIAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_IIAccDovRidColumn), Me.dt750_450.Q_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_IAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_IAccDaVersRidColumn), Me.dt750_450.Q_IAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.Q_IAccDaVersRidColumn), value, Me.dt750_450.Q_IAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_IAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_IAccDaVersRidColumn), Me.dt750_450.Q_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q_IIAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_IIAccDaVersRidColumn), Me.dt750_450.Q_IIAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.Q_IIAccDaVersRidColumn), value, Me.dt750_450.Q_IIAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q_IIAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.Q_IIAccDaVersRidColumn), Me.dt750_450.Q_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W2_IAccDaVers_Vers() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.W2_IAccDaVers_VersColumn), Me.dt750_450.W2_IAccDaVers_VersColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.W2_IAccDaVers_VersColumn), value, Me.dt750_450.W2_IAccDaVers_VersColumn.ColumnName)
            End Set
        End Property
        
        Public Property W2_Ridetermina_I() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.W2_Ridetermina_IColumn), Me.dt750_450.W2_Ridetermina_IColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.W2_Ridetermina_IColumn), value, Me.dt750_450.W2_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property W2_Ridetermina() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.W2_RideterminaColumn), Me.dt750_450.W2_RideterminaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.W2_RideterminaColumn), value, Me.dt750_450.W2_RideterminaColumn.ColumnName)
            End Set
        End Property
        
        Public Property W2_AccRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_AccRidColumn), Me.dt750_450.W2_AccRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.W2_AccRidColumn), value, Me.dt750_450.W2_AccRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_AccRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_AccRidColumn), Me.dt750_450.W2_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W2_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_IAccDovRidColumn), Me.dt750_450.W2_IAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.W2_IAccDovRidColumn), value, Me.dt750_450.W2_IAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_IAccDovRidColumn), Me.dt750_450.W2_IAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W2_IIAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_IIAccDovRidColumn), Me.dt750_450.W2_IIAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.W2_IIAccDovRidColumn), value, Me.dt750_450.W2_IIAccDovRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IIAccDovRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_IIAccDovRidColumn), Me.dt750_450.W2_IIAccDovRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W2_IAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_IAccDaVersRidColumn), Me.dt750_450.W2_IAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.W2_IAccDaVersRidColumn), value, Me.dt750_450.W2_IAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_IAccDaVersRidColumn), Me.dt750_450.W2_IAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W2_IIAccDaVersRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_IIAccDaVersRidColumn), Me.dt750_450.W2_IIAccDaVersRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.W2_IIAccDaVersRidColumn), value, Me.dt750_450.W2_IIAccDaVersRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W2_IIAccDaVersRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W2_IIAccDaVersRidColumn), Me.dt750_450.W2_IIAccDaVersRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_IAccDaVers_Vers() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.W_IAccDaVers_VersColumn), Me.dt750_450.W_IAccDaVers_VersColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.W_IAccDaVers_VersColumn), value, Me.dt750_450.W_IAccDaVers_VersColumn.ColumnName)
            End Set
        End Property
        
        Public Property W_Ridetermina_I() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.W_Ridetermina_IColumn), Me.dt750_450.W_Ridetermina_IColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.W_Ridetermina_IColumn), value, Me.dt750_450.W_Ridetermina_IColumn.ColumnName)
            End Set
        End Property
        
        Public Property W_Ridetermina() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_450.W_RideterminaColumn), Me.dt750_450.W_RideterminaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(Me.dt750_450.W_RideterminaColumn), value, Me.dt750_450.W_RideterminaColumn.ColumnName)
            End Set
        End Property
        
        Public Property W_AccRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W_AccRidColumn), Me.dt750_450.W_AccRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.W_AccRidColumn), value, Me.dt750_450.W_AccRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property W_AccRid(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W_AccRidColumn), Me.dt750_450.W_AccRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property W_IAccDovRid() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dt750_450.W_IAccDovRidColumn), Me.dt750_450.W_IAccDovRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me.Item(Me.dt750_450.W_IAccDovRidColumn), value, Me.dt750_450.W_IAccDovRidColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class
