Option Explicit On
Option Strict Off

Imports Bridator.Framework.Base.Serv_DefBase

<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()> _
Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Private dt750_027 As _750_027DataTable

    Public Sub New()
        Call InitClass()
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As New DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_027")) Is Nothing) Then
                Me.Tables.Add(New _750_027DataTable(ds.Tables("750_027")))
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
        Me.dt750_027 = CType(Me.Tables("750_027"), _750_027DataTable)
        If Not (Me.dt750_027 Is Nothing) Then
            Me.dt750_027.InitVars()
        End If
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "ds750_027"
        Me.EnforceConstraints = True
        Me.dt750_027 = New _750_027DataTable()
        Me.Tables.Add(Me.dt750_027)
    End Sub

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Public Function GetTabellaByType(ByVal objtype As System.Type) As DataTableBase
        Dim obj As DataTable
        For Each obj In Me.Tables
            If obj.GetType Is objtype Then
                Return CType(obj, DataTableBase)
            End If
        Next
        Return Nothing
    End Function

    Public ReadOnly Property _750_027() As _750_027DataTable
        Get
            Return Me.dt750_027
        End Get
    End Property

    Public Overrides Function Clone() As DataSet
        Dim cln As ds750_027 = CType(MyBase.Clone, ds750_027)
        cln.InitVars()
        Return cln
    End Function

End Class

Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_027DataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Private dcFLAG As Global.System.Data.DataColumn
        
        Private dcDatVar As Global.System.Data.DataColumn
        
        Private dcOraVar As Global.System.Data.DataColumn
        
        Private dcFlagEdit As Global.System.Data.DataColumn
        
        Private dcChiavePadre As Global.System.Data.DataColumn
        
        Private dcChiaveCustom As Global.System.Data.DataColumn
        
        Private dcCalc_N As Global.System.Data.DataColumn
        
        Private dcForzaQuadro As Global.System.Data.DataColumn
        
        Private dcN1DaRJ As Global.System.Data.DataColumn
        
        Private dcN1DaRJ_Ires As Global.System.Data.DataColumn
        
        Private dcN1Perd As Global.System.Data.DataColumn
        
        Private dcN1ReddPerd As Global.System.Data.DataColumn
        
        Private dcN1RitAcc As Global.System.Data.DataColumn
        
        Private dcN1ImpEst As Global.System.Data.DataColumn
        
        Private dcN1Altri As Global.System.Data.DataColumn
        
        Private dcN2ReddPerd As Global.System.Data.DataColumn
        
        Private dcN2RitAcc As Global.System.Data.DataColumn
        
        Private dcN2ImpEst As Global.System.Data.DataColumn
        
        Private dcN2Altri As Global.System.Data.DataColumn
        
        Private dcN2Perd As Global.System.Data.DataColumn
        
        Private dcN3ReddPerd As Global.System.Data.DataColumn
        
        Private dcN3RitAcc As Global.System.Data.DataColumn
        
        Private dcN3ImpEst As Global.System.Data.DataColumn
        
        Private dcTerDom As Global.System.Data.DataColumn
        
        Private dcTerDomBis As Global.System.Data.DataColumn
        
        Private dcTerAgr As Global.System.Data.DataColumn
        
        Private dcTerAgrBis As Global.System.Data.DataColumn
        
        Private dcN4RitAcc As Global.System.Data.DataColumn
        
        Private dcN4Altri As Global.System.Data.DataColumn
        
        Private dcN5ReddPerd As Global.System.Data.DataColumn
        
        Private dcN5RitAcc As Global.System.Data.DataColumn
        
        Private dcN6ReddPerd As Global.System.Data.DataColumn
        
        Private dcN6ReddPerdBis As Global.System.Data.DataColumn
        
        Private dcN7ReddPerd As Global.System.Data.DataColumn
        
        Private dcN7RitAcc As Global.System.Data.DataColumn
        
        Private dcN7ImpEst As Global.System.Data.DataColumn
        
        Private dcN8ReddPerd As Global.System.Data.DataColumn
        
        Private dcN8RitAcc As Global.System.Data.DataColumn
        
        Private dcN8ImpEst As Global.System.Data.DataColumn
        
        Private dcN8Altri As Global.System.Data.DataColumn
        
        Private dcN8ReddPerdA As Global.System.Data.DataColumn
        
        Private dcN8RitAccA As Global.System.Data.DataColumn
        
        Private dcN8ImpEstA As Global.System.Data.DataColumn
        
        Private dcN8AltriA As Global.System.Data.DataColumn
        
        Private dcN8ReddPerdB As Global.System.Data.DataColumn
        
        Private dcN8RitAccB As Global.System.Data.DataColumn
        
        Private dcN8ImpEstB As Global.System.Data.DataColumn
        
        Private dcN8AltriB As Global.System.Data.DataColumn
        
        Private dcN9ReddPerd As Global.System.Data.DataColumn
        
        Private dcN9RitAcc As Global.System.Data.DataColumn
        
        Private dcN9ImpEst As Global.System.Data.DataColumn
        
        Private dcN10ReddPerd As Global.System.Data.DataColumn
        
        Private dcTotReddPer As Global.System.Data.DataColumn
        
        Private dcTotRitAcc As Global.System.Data.DataColumn
        
        Private dcTotImpPag As Global.System.Data.DataColumn
        
        Private dcTotAltri As Global.System.Data.DataColumn
        
        Private dcN11ReddPerd As Global.System.Data.DataColumn
        
        Private dcN11RitAcc As Global.System.Data.DataColumn
        
        Private dcSezM As Global.System.Data.DataColumn
        
        Private dcTassSepAcc As Global.System.Data.DataColumn
        
        Private dcN12 As Global.System.Data.DataColumn
        
        Private dcN13daRF As Global.System.Data.DataColumn
        
        Private dcN13daRG As Global.System.Data.DataColumn
        
        Private dcN13daRH As Global.System.Data.DataColumn
        
        Private dcN13 As Global.System.Data.DataColumn
        
        Private dcN14DaRGPerd As Global.System.Data.DataColumn
        
        Private dcN14DaRFPerd As Global.System.Data.DataColumn
        
        Private dcN14DaRFPerdIll As Global.System.Data.DataColumn
        
        Private dcN14DaRD15Perd As Global.System.Data.DataColumn
        
        Private dcN14DaRF64Perd As Global.System.Data.DataColumn
        
        Private dcN14DaRG32Perd As Global.System.Data.DataColumn
        
        Private dcN14DaRH10Perd As Global.System.Data.DataColumn
        
        Private dcN14DiPeriodo As Global.System.Data.DataColumn
        
        Private dcN14Piena As Global.System.Data.DataColumn
        
        Private dcN14LavAut As Global.System.Data.DataColumn
        
        Private dcN15RipCFC As Global.System.Data.DataColumn
        
        Private dcN15c1 As Global.System.Data.DataColumn
        
        Private dcN15c2 As Global.System.Data.DataColumn
        
        Private dcN15c3 As Global.System.Data.DataColumn
        
        Private dcN15UtiDistr_Ires As Global.System.Data.DataColumn
        
        Private dcN15c4 As Global.System.Data.DataColumn
        
        Private dcN18c1 As Global.System.Data.DataColumn
        
        Private dcN18c2 As Global.System.Data.DataColumn
        
        Private dcN18c3 As Global.System.Data.DataColumn
        
        Private dcN18c4 As Global.System.Data.DataColumn
        
        Private dcN18c5 As Global.System.Data.DataColumn
        
        Private dcN18c6 As Global.System.Data.DataColumn
        
        Private dcN18c7 As Global.System.Data.DataColumn
        
        Private dcN22c1 As Global.System.Data.DataColumn
        
        Private dcN22c2 As Global.System.Data.DataColumn
        
        Private dcCreImp_RF As Global.System.Data.DataColumn
        
        Private dcCreImp_RG As Global.System.Data.DataColumn
        
        Private dcCreImp_RH As Global.System.Data.DataColumn
        
        Private dcCreImp_Altro As Global.System.Data.DataColumn
        
        Private dcCreImp_Tot As Global.System.Data.DataColumn
        
        Private dcAltriCre_RF As Global.System.Data.DataColumn
        
        Private dcAltriCre_RG As Global.System.Data.DataColumn
        
        Private dcAltriCre_RH As Global.System.Data.DataColumn
        
        Private dcAltriCre_Altro As Global.System.Data.DataColumn
        
        Private dcAltriCre_Tot As Global.System.Data.DataColumn
        
        Private dcRiten70 As Global.System.Data.DataColumn
        
        Private dcCreImpAreeSva As Global.System.Data.DataColumn
        
        Private dcRappAgenzia As Global.System.Data.DataColumn
        
        Private dcRappAgenziaRit As Global.System.Data.DataColumn
        
        Private dcReddRic As Global.System.Data.DataColumn
        
        Private dcImpSosDedEx As Global.System.Data.DataColumn
        
        Private dcRitAcc As Global.System.Data.DataColumn
        
        Private dcTotReddEsZFU As Global.System.Data.DataColumn
        
        Private dcTotReddZES As Global.System.Data.DataColumn
        
        Private dcProvNolImbar As Global.System.Data.DataColumn
        
        Private dcUtiliSocSem As Global.System.Data.DataColumn
        
        Private dcUtiliSocSemDiCuiDed As Global.System.Data.DataColumn
        
        Private dcReddDom As Global.System.Data.DataColumn
        
        Private dcReddAgr As Global.System.Data.DataColumn
        
        Private dcMaggReddDom As Global.System.Data.DataColumn
        
        Private dcMaggReddAgr As Global.System.Data.DataColumn
        
        Private dcCapitSoc As Global.System.Data.DataColumn
        
        Private dcCalcPerd As Global.System.Data.DataColumn
        
        Private dcReddPerdOrd As Global.System.Data.DataColumn
        
        Private dcReddPerdSempl As Global.System.Data.DataColumn
        
        Private dcLavAut As Global.System.Data.DataColumn
        
        Private dcAllev As Global.System.Data.DataColumn
        
        Private dcPartImpresa As Global.System.Data.DataColumn
        
        Private dcPartAssPro As Global.System.Data.DataColumn
        
        Private dcPartSocSempl As Global.System.Data.DataColumn
        
        Private dcTotaleRid As Global.System.Data.DataColumn
        
        Private dcCalc_Perd As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiD As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiH As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiJ As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiF As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiG As Global.System.Data.DataColumn
        
        Private dcPerd_ZFU_F As Global.System.Data.DataColumn
        
        Private dcPerd_ZFU_G As Global.System.Data.DataColumn
        
        Private dcPerd_ZFU_H As Global.System.Data.DataColumn
        
        Private dcPerd_NoLimitF As Global.System.Data.DataColumn
        
        Private dcPerd_NoLimitG As Global.System.Data.DataColumn
        
        Private dcPerd_NoLimitH As Global.System.Data.DataColumn
        
        Private dcPerdPrecLim As Global.System.Data.DataColumn
        
        Private dcPerdPrecPiena As Global.System.Data.DataColumn
        
        Private dcPerdQuaRVLim As Global.System.Data.DataColumn
        
        Private dcPerdQuaRVPiena As Global.System.Data.DataColumn
        
        Private dcPerd_RH_Prov As Global.System.Data.DataColumn
        
        Private dcPerd_RH_F As Global.System.Data.DataColumn
        
        Private dcPerd_RH_G As Global.System.Data.DataColumn
        
        Private dcPerd_RH_D As Global.System.Data.DataColumn
        
        Private dcPerd_RH_Res As Global.System.Data.DataColumn
        
        Private dcPerd_RF_Prov As Global.System.Data.DataColumn
        
        Private dcPerd_RF_D As Global.System.Data.DataColumn
        
        Private dcPerd_RF_H As Global.System.Data.DataColumn
        
        Private dcPerd_RF_Res As Global.System.Data.DataColumn
        
        Private dcPerd_RG_Prov As Global.System.Data.DataColumn
        
        Private dcPerd_RG_D As Global.System.Data.DataColumn
        
        Private dcPerd_RG_H As Global.System.Data.DataColumn
        
        Private dcPerd_RG_Res As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c5_Prov As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c5_H As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c5_Res As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c6_Prov As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c6_H As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c6_Res As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c7_Prov As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c7_F As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c7_G As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c7_Res As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_Prov As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_J As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_F As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_G As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_D As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_H As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_Res As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_Prov As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_J As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_F As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_G As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_D As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_H As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_Res As Global.System.Data.DataColumn
        
        Private dcTotPerdite1 As Global.System.Data.DataColumn
        
        Private dcTotPerdite2 As Global.System.Data.DataColumn
        
        Private dcTotPerdite3 As Global.System.Data.DataColumn
        
        Private dcTotPerdite4 As Global.System.Data.DataColumn
        
        Private dcTotPerdite5 As Global.System.Data.DataColumn
        
        Private dcTotPerdite6 As Global.System.Data.DataColumn
        
        Private dcTotPerdite7 As Global.System.Data.DataColumn
        
        Private dcCalcS5PerdLim As Global.System.Data.DataColumn
        
        Private dcS5PerdLim As Global.System.Data.DataColumn
        
        Private dcCalcS6PerdPiena As Global.System.Data.DataColumn
        
        Private dcS6PerdPiena As Global.System.Data.DataColumn
        
        Private dcRS_MaggCorrRF As Global.System.Data.DataColumn
        
        Private dcRS_ImpostaRF As Global.System.Data.DataColumn
        
        Private dcRS_MaggCorrRG As Global.System.Data.DataColumn
        
        Private dcRS_ImpostaRG As Global.System.Data.DataColumn
        
        Private dcRS_MaggCorrRE As Global.System.Data.DataColumn
        
        Private dcRS_ImpostaRE As Global.System.Data.DataColumn
        
        Private dcRS_MaggCorrRQ80 As Global.System.Data.DataColumn
        
        Private dcRS_ImpostaRQ80 As Global.System.Data.DataColumn
        
        Private dcCalc_Perd_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiD_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiH_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiJ_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiF_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RedditiG_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_NoLimitF_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_NoLimitG_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_NoLimitH_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RH_Prov_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RH_F_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RH_G_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RH_D_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RH_Res_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RF_Prov_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RF_D_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RF_H_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RF_Res_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RG_Prov_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RG_D_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RG_H_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RG_Res_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c5_Prov_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c5_H_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c5_Res_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c6_Prov_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c6_H_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c6_Res_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c7_Prov_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c7_F_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c7_G_I As Global.System.Data.DataColumn
        
        Private dcPerd_RS134c7_Res_I As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_Prov_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_J_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_F_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_G_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_D_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_H_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Lim_Res_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_Prov_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_J_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_F_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_G_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_D_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_H_Ires As Global.System.Data.DataColumn
        
        Private dcPerd_Piena_Res_Ires As Global.System.Data.DataColumn
        
        Private dcTotPerdite1_Ires As Global.System.Data.DataColumn
        
        Private dcTotPerdite2_Ires As Global.System.Data.DataColumn
        
        Private dcTotPerdite3_Ires As Global.System.Data.DataColumn
        
        Private dcTotPerdite4_Ires As Global.System.Data.DataColumn
        
        Private dcTotPerdite5_Ires As Global.System.Data.DataColumn
        
        Private dcTotPerdite6_Ires As Global.System.Data.DataColumn
        
        Private dcTotPerdite7_Ires As Global.System.Data.DataColumn
        
        Private dcN16Somme As Global.System.Data.DataColumn
        
        Private dcN16Contr As Global.System.Data.DataColumn
        
        Private dcN16Inden As Global.System.Data.DataColumn
        
        Private dcN16Enasarco As Global.System.Data.DataColumn
        
        Private dcN16c1 As Global.System.Data.DataColumn
        
        Private dcN16c2 As Global.System.Data.DataColumn
        
        Private dcN17MutuiAgr As Global.System.Data.DataColumn
        
        Private dcN17MutuiAgrNew As Global.System.Data.DataColumn
        
        Private dcN17MutuiImm As Global.System.Data.DataColumn
        
        Private dcN17MutuiMan As Global.System.Data.DataColumn
        
        Private dcN17Spese As Global.System.Data.DataColumn
        
        Private dcN17ErogStudio As Global.System.Data.DataColumn
        
        Private dcN17ErogSpett As Global.System.Data.DataColumn
        
        Private dcN17ErogMusic As Global.System.Data.DataColumn
        
        Private dcN17ErogSocc As Global.System.Data.DataColumn
        
        Private dcN17ErogVenezia As Global.System.Data.DataColumn
        
        Private dcN17ErogCalamStraord As Global.System.Data.DataColumn
        
        Private dcN17AltriOneri As Global.System.Data.DataColumn
        
        Private dcN17Verde As Global.System.Data.DataColumn
        
        Private dcN17VerdeCond As Global.System.Data.DataColumn
        
        Private dcN17ErogONLUS As Global.System.Data.DataColumn
        
        Private dcN17ErogOV As Global.System.Data.DataColumn
        
        Private dcN17c1 As Global.System.Data.DataColumn
        
        Private dcN17c2 As Global.System.Data.DataColumn
        
        Private dcN17c3 As Global.System.Data.DataColumn
        
        Private dcN17c4 As Global.System.Data.DataColumn
        
        Private dcN17c5 As Global.System.Data.DataColumn
        
        Private dcN17c6 As Global.System.Data.DataColumn
        
        Private dcN17c7 As Global.System.Data.DataColumn
        
        Private dcN17c8 As Global.System.Data.DataColumn
        
        Private dcN17c9 As Global.System.Data.DataColumn
        
        Private dcN17c10 As Global.System.Data.DataColumn
        
        Private dcN17c11 As Global.System.Data.DataColumn
        
        Private dcN17c12 As Global.System.Data.DataColumn
        
        Private dcN17c13 As Global.System.Data.DataColumn
        
        Private dcN17c14 As Global.System.Data.DataColumn
        
        Private dcN17c15 As Global.System.Data.DataColumn
        
        Private dcN17c16 As Global.System.Data.DataColumn
        
        Private dcN17c17 As Global.System.Data.DataColumn
        
        Private dcN17c18 As Global.System.Data.DataColumn
        
        Private dcN17c19 As Global.System.Data.DataColumn
        
        Private dcNumModRN17_11_19A As Global.System.Data.DataColumn
        
        Private dcN17c20 As Global.System.Data.DataColumn
        
        Private dcN17c21 As Global.System.Data.DataColumn
        
        Private dcN17c22 As Global.System.Data.DataColumn
        
        Private dcN17c23 As Global.System.Data.DataColumn
        
        Private dcN17c24 As Global.System.Data.DataColumn
        
        Private dcNumModRN17_24_24C As Global.System.Data.DataColumn
        
        Private dcN17c25 As Global.System.Data.DataColumn
        
        Private dcN17c26 As Global.System.Data.DataColumn
        
        Private dcN17c27 As Global.System.Data.DataColumn
        
        Private dcN17c28 As Global.System.Data.DataColumn
        
        Private dcN17c29 As Global.System.Data.DataColumn
        
        Private dcN17c30 As Global.System.Data.DataColumn
        
        Private dcN17c31 As Global.System.Data.DataColumn
        
        Private dcN17c32 As Global.System.Data.DataColumn
        
        Private dcN17c33 As Global.System.Data.DataColumn
        
        Private dcN17c34 As Global.System.Data.DataColumn
        
        Private dcN17c35 As Global.System.Data.DataColumn
        
        Private dcNumModRN17_33_35A As Global.System.Data.DataColumn
        
        Private dcN17c36 As Global.System.Data.DataColumn
        
        Private dcN17c37 As Global.System.Data.DataColumn
        
        Private dcN17c38 As Global.System.Data.DataColumn
        
        Private dcN17c39 As Global.System.Data.DataColumn
        
        Private dcN17c40 As Global.System.Data.DataColumn
        
        Private dcN17c41 As Global.System.Data.DataColumn
        
        Private dcN17c42 As Global.System.Data.DataColumn
        
        Private dcN17c43 As Global.System.Data.DataColumn
        
        Private dcN19c1 As Global.System.Data.DataColumn
        
        Private dcN19c2 As Global.System.Data.DataColumn
        
        Private dcN19c3 As Global.System.Data.DataColumn
        
        Private dcN19c4 As Global.System.Data.DataColumn
        
        Private dcN19c5 As Global.System.Data.DataColumn
        
        Private dcN19c6 As Global.System.Data.DataColumn
        
        Private dcN20c1 As Global.System.Data.DataColumn
        
        Private dcN20c2 As Global.System.Data.DataColumn
        
        Private dcN20c3 As Global.System.Data.DataColumn
        
        Private dcN20c4 As Global.System.Data.DataColumn
        
        Private dcN20c5 As Global.System.Data.DataColumn
        
        Private dcN20c6 As Global.System.Data.DataColumn
        
        Private dcN21 As Global.System.Data.DataColumn
        
        Private dcN21c2 As Global.System.Data.DataColumn
        
        Private dcN23 As Global.System.Data.DataColumn
        
        Private dcN24 As Global.System.Data.DataColumn
        
        Private dcN25 As Global.System.Data.DataColumn
        
        Private dcN26c1 As Global.System.Data.DataColumn
        
        Private dcN26c2 As Global.System.Data.DataColumn
        
        Private dcN26c3 As Global.System.Data.DataColumn
        
        Private dcN26c4_DaSP As Global.System.Data.DataColumn
        
        Private dcN26c4_Altri As Global.System.Data.DataColumn
        
        Private dcN26c4 As Global.System.Data.DataColumn
        
        Private dcN26c5 As Global.System.Data.DataColumn
        
        Private dcN26DiCui60 As Global.System.Data.DataColumn
        
        Private dcN26DiCui30 As Global.System.Data.DataColumn
        
        Private dcN26c6 As Global.System.Data.DataColumn
        
        Private dcN26c7 As Global.System.Data.DataColumn
        
        Private dcNumRighiS41 As Global.System.Data.DataColumn
        
        Private dcS41TotRit As Global.System.Data.DataColumn
        
        Private dcDedAceCredDaRest As Global.System.Data.DataColumn
        
        Private dcDedAceSpettante As Global.System.Data.DataColumn
        
        Private dcDedAceResDichOld As Global.System.Data.DataColumn
        
        Private dcDedAceResPrecDich_F As Global.System.Data.DataColumn
        
        Private dcDedAceResPrecDich As Global.System.Data.DataColumn
        
        Private dcDedAceRicevuto As Global.System.Data.DataColumn
        
        Private dcDedAceCompensato As Global.System.Data.DataColumn
        
        Private dcDedAceAttribuito As Global.System.Data.DataColumn
        
        Private dcDedAceCeduto As Global.System.Data.DataColumn
        
        Private dcDedAceRimborso As Global.System.Data.DataColumn
        
        Private dcDedAceTraspCons As Global.System.Data.DataColumn
        
        Private dcDedAceResiduo As Global.System.Data.DataColumn
        
        Private dcDedAceRiversato As Global.System.Data.DataColumn
        
        Private dcS45Incr As Global.System.Data.DataColumn
        
        Private dcS45Decr As Global.System.Data.DataColumn
        
        Private dcS45Rid As Global.System.Data.DataColumn
        
        Private dcS45Diff As Global.System.Data.DataColumn
        
        Private dcS45PatrNettoCalc As Global.System.Data.DataColumn
        
        Private dcS45PatrNetto As Global.System.Data.DataColumn
        
        Private dcS45Flag As Global.System.Data.DataColumn
        
        Private dcS45GG As Global.System.Data.DataColumn
        
        Private dcS45MinImp As Global.System.Data.DataColumn
        
        Private dcS45Rend As Global.System.Data.DataColumn
        
        Private dcS45DaRV As Global.System.Data.DataColumn
        
        Private dcS45TotRendAttr As Global.System.Data.DataColumn
        
        Private dcS45RendTot As Global.System.Data.DataColumn
        
        Private dcS45EccCreIrap As Global.System.Data.DataColumn
        
        Private dcS45EccAttr As Global.System.Data.DataColumn
        
        Private dcS45RecACEInn As Global.System.Data.DataColumn
        
        Private dcS45ParIva As Global.System.Data.DataColumn
        
        Private dcS46c1 As Global.System.Data.DataColumn
        
        Private dcS46c2 As Global.System.Data.DataColumn
        
        Private dcS46c3 As Global.System.Data.DataColumn
        
        Private dcS46c4 As Global.System.Data.DataColumn
        
        Private dcS46c5 As Global.System.Data.DataColumn
        
        Private dcS46c6 As Global.System.Data.DataColumn
        
        Private dcS46c7 As Global.System.Data.DataColumn
        
        Private dcS46c8 As Global.System.Data.DataColumn
        
        Private dcS46c9 As Global.System.Data.DataColumn
        
        Private dcS46c10 As Global.System.Data.DataColumn
        
        Private dcS46c11 As Global.System.Data.DataColumn
        
        Private dcRJ_DedACE As Global.System.Data.DataColumn
        
        Private dcRF_DedACE As Global.System.Data.DataColumn
        
        Private dcRG_DedACE As Global.System.Data.DataColumn
        
        Private dcRH_DedACE As Global.System.Data.DataColumn
        
        Private dcRD_DedACE As Global.System.Data.DataColumn
        
        Private dcRJ_ACE As Global.System.Data.DataColumn
        
        Private dcRF_ACE As Global.System.Data.DataColumn
        
        Private dcRG_ACE As Global.System.Data.DataColumn
        
        Private dcRH_ACE As Global.System.Data.DataColumn
        
        Private dcRD_ACE As Global.System.Data.DataColumn
        
        Private dcTotUtil As Global.System.Data.DataColumn
        
        Private dcResiduo_ACE As Global.System.Data.DataColumn
        
        Private dcNumModStartup As Global.System.Data.DataColumn
        
        Private dcS124DetrTotStartUp As Global.System.Data.DataColumn
        
        Private dcS124DetrTotPM As Global.System.Data.DataColumn
        
        Private dcS124TotInv As Global.System.Data.DataColumn
        
        Private dcS124 As Global.System.Data.DataColumn
        
        Private dcRF_Z As Global.System.Data.DataColumn
        
        Private dcRG_Z As Global.System.Data.DataColumn
        
        Private dcDiCuiIll_Z As Global.System.Data.DataColumn
        
        Private dcRH11_Z As Global.System.Data.DataColumn
        
        Private dcNumModZoneFranche As Global.System.Data.DataColumn
        
        Private dcReddEsRF_Z As Global.System.Data.DataColumn
        
        Private dcReddEsRG_Z As Global.System.Data.DataColumn
        
        Private dcReddEsRH_Z As Global.System.Data.DataColumn
        
        Private dcReddEsRE_Z As Global.System.Data.DataColumn
        
        Private dcPerdRF_Z As Global.System.Data.DataColumn
        
        Private dcPerdRG_Z As Global.System.Data.DataColumn
        
        Private dcPerdRH_Z As Global.System.Data.DataColumn
        
        Private dcPerdRE As Global.System.Data.DataColumn
        
        Private dcPerdRHDiCuiIll_Z As Global.System.Data.DataColumn
        
        Private dcS134TraspStrada As Global.System.Data.DataColumn
        
        Private dcS134LimDed As Global.System.Data.DataColumn
        
        Private dcS134TotDip As Global.System.Data.DataColumn
        
        Private dcS134GG As Global.System.Data.DataColumn
        
        Private dcS134LimMaxDed As Global.System.Data.DataColumn
        
        Private dcS134TotRedEsFruito As Global.System.Data.DataColumn
        
        Private dcS134LimMaxDedRes As Global.System.Data.DataColumn
        
        Private dcS411 As Global.System.Data.DataColumn
        
        Private dcCalc_Estero As Global.System.Data.DataColumn
        
        Private dcR1_Anno As Global.System.Data.DataColumn
        
        Private dcR1_CodEst As Global.System.Data.DataColumn
        
        Private dcR1_RedEst As Global.System.Data.DataColumn
        
        Private dcR1_ImpEst As Global.System.Data.DataColumn
        
        Private dcR1_FigEst As Global.System.Data.DataColumn
        
        Private dcR1_ImpFig As Global.System.Data.DataColumn
        
        Private dcR1_QuaRifEst As Global.System.Data.DataColumn
        
        Private dcR2_Anno As Global.System.Data.DataColumn
        
        Private dcR2_CodEst As Global.System.Data.DataColumn
        
        Private dcR2_RedEst As Global.System.Data.DataColumn
        
        Private dcR2_ImpEst As Global.System.Data.DataColumn
        
        Private dcR2_FigEst As Global.System.Data.DataColumn
        
        Private dcR2_ImpFig As Global.System.Data.DataColumn
        
        Private dcR2_QuaRifEst As Global.System.Data.DataColumn
        
        Private dcR3_Anno As Global.System.Data.DataColumn
        
        Private dcR3_CodEst As Global.System.Data.DataColumn
        
        Private dcR3_RedEst As Global.System.Data.DataColumn
        
        Private dcR3_ImpEst As Global.System.Data.DataColumn
        
        Private dcR3_FigEst As Global.System.Data.DataColumn
        
        Private dcR3_ImpFig As Global.System.Data.DataColumn
        
        Private dcR3_QuaRifEst As Global.System.Data.DataColumn
        
        Private dcR4_Anno As Global.System.Data.DataColumn
        
        Private dcR4_CodEst As Global.System.Data.DataColumn
        
        Private dcR4_RedEst As Global.System.Data.DataColumn
        
        Private dcR4_ImpEst As Global.System.Data.DataColumn
        
        Private dcR4_FigEst As Global.System.Data.DataColumn
        
        Private dcR4_ImpFig As Global.System.Data.DataColumn
        
        Private dcR4_QuaRifEst As Global.System.Data.DataColumn
        
        Private dcTotRedEst As Global.System.Data.DataColumn
        
        Private dcTotImpEst As Global.System.Data.DataColumn
        
        Private dcTotFigEst As Global.System.Data.DataColumn
        
        Private dcTotImpFig As Global.System.Data.DataColumn
        
        Private dcRipRM As Global.System.Data.DataColumn
        
        Private dcR1_CodFisCont As Global.System.Data.DataColumn
        
        Private dcR1_Denom1 As Global.System.Data.DataColumn
        
        Private dcR1_SoggNoRes As Global.System.Data.DataColumn
        
        Private dcR1_Reddito As Global.System.Data.DataColumn
        
        Private dcR1_ImpEstCorr As Global.System.Data.DataColumn
        
        Private dcR1_ImpEstPrec As Global.System.Data.DataColumn
        
        Private dcR1_UtiDistr As Global.System.Data.DataColumn
        
        Private dcR1_Imposta As Global.System.Data.DataColumn
        
        Private dcR1_QuaRif As Global.System.Data.DataColumn
        
        Private dcR2_CodFisCont As Global.System.Data.DataColumn
        
        Private dcR2_Denom1 As Global.System.Data.DataColumn
        
        Private dcR2_SoggNoRes As Global.System.Data.DataColumn
        
        Private dcR2_Reddito As Global.System.Data.DataColumn
        
        Private dcR2_ImpEstCorr As Global.System.Data.DataColumn
        
        Private dcR2_ImpEstPrec As Global.System.Data.DataColumn
        
        Private dcR2_UtiDistr As Global.System.Data.DataColumn
        
        Private dcR2_Imposta As Global.System.Data.DataColumn
        
        Private dcR2_QuaRif As Global.System.Data.DataColumn
        
        Private dcR3_CodFisCont As Global.System.Data.DataColumn
        
        Private dcR3_Denom1 As Global.System.Data.DataColumn
        
        Private dcR3_SoggNoRes As Global.System.Data.DataColumn
        
        Private dcR3_Reddito As Global.System.Data.DataColumn
        
        Private dcR3_ImpEstCorr As Global.System.Data.DataColumn
        
        Private dcR3_ImpEstPrec As Global.System.Data.DataColumn
        
        Private dcR3_UtiDistr As Global.System.Data.DataColumn
        
        Private dcR3_Imposta As Global.System.Data.DataColumn
        
        Private dcR3_QuaRif As Global.System.Data.DataColumn
        
        Private dcR4_CodFisCont As Global.System.Data.DataColumn
        
        Private dcR4_Denom1 As Global.System.Data.DataColumn
        
        Private dcR4_SoggNoRes As Global.System.Data.DataColumn
        
        Private dcR4_Reddito As Global.System.Data.DataColumn
        
        Private dcR4_ImpEstCorr As Global.System.Data.DataColumn
        
        Private dcR4_ImpEstPrec As Global.System.Data.DataColumn
        
        Private dcR4_UtiDistr As Global.System.Data.DataColumn
        
        Private dcR4_Imposta As Global.System.Data.DataColumn
        
        Private dcR4_QuaRif As Global.System.Data.DataColumn
        
        Private dcReddMinRidRF As Global.System.Data.DataColumn
        
        Private dcReddMinRidRG As Global.System.Data.DataColumn
        
        Private dcReddMinRidRH As Global.System.Data.DataColumn
        
        Private dcReddMinRidTOT As Global.System.Data.DataColumn
        
        Private dcN14DaRGPerd_Ires As Global.System.Data.DataColumn
        
        Private dcN14DaRFPerd_Ires As Global.System.Data.DataColumn
        
        Private dcN14DaRFPerdIll_Ires As Global.System.Data.DataColumn
        
        Private dcN14DaRD15Perd_Ires As Global.System.Data.DataColumn
        
        Private dcN14DaRF64Perd_Ires As Global.System.Data.DataColumn
        
        Private dcN14DaRG32Perd_Ires As Global.System.Data.DataColumn
        
        Private dcN14DaRH10Perd_Ires As Global.System.Data.DataColumn
        
        Private dcN14DiPeriodo_Ires As Global.System.Data.DataColumn
        
        Private dcN14Piena_Ires As Global.System.Data.DataColumn
        
        Private dcN14LavAut_Ires As Global.System.Data.DataColumn
        
        Private dcS45ReddImpr_Ires As Global.System.Data.DataColumn
        
        Private dcS45RendUt_Ires As Global.System.Data.DataColumn
        
        Private dcS45EccCreIrap_Ires As Global.System.Data.DataColumn
        
        Private dcS45EccAttr_Ires As Global.System.Data.DataColumn
        
        Private dcRJ_DedACE_Ires As Global.System.Data.DataColumn
        
        Private dcRF_DedACE_Ires As Global.System.Data.DataColumn
        
        Private dcRG_DedACE_Ires As Global.System.Data.DataColumn
        
        Private dcRH_DedACE_Ires As Global.System.Data.DataColumn
        
        Private dcRD_DedACE_Ires As Global.System.Data.DataColumn
        
        Private dcRJ_ACE_Ires As Global.System.Data.DataColumn
        
        Private dcRF_ACE_Ires As Global.System.Data.DataColumn
        
        Private dcRG_ACE_Ires As Global.System.Data.DataColumn
        
        Private dcRH_ACE_Ires As Global.System.Data.DataColumn
        
        Private dcRD_ACE_Ires As Global.System.Data.DataColumn
        
        Private dcTotUtil_Ires As Global.System.Data.DataColumn
        
        Private dcResiduo_ACE_Ires As Global.System.Data.DataColumn
        
        Private dcS11_Provenienza As Global.System.Data.DataColumn
        
        Private dcN1NoAde_Ires As Global.System.Data.DataColumn
        
        Private dcN2NoAde_Ires As Global.System.Data.DataColumn
        
        Private dcN8DaRH As Global.System.Data.DataColumn
        
        Private dcS41TotRitRG As Global.System.Data.DataColumn
        
        Private dcS41TotRitRD As Global.System.Data.DataColumn
        
        Private dcN1DaRF As Global.System.Data.DataColumn
        
        Private dcN2DaRG As Global.System.Data.DataColumn
        
        Private dcN5DaRD As Global.System.Data.DataColumn
        
        Private dcN21_Ires As Global.System.Data.DataColumn
        
        Private dcRF_Z_Ires As Global.System.Data.DataColumn
        
        Private dcRG_Z_Ires As Global.System.Data.DataColumn
        
        Private dcRH11_Z_Ires As Global.System.Data.DataColumn
        
        Private dcN8DaRH_Ires As Global.System.Data.DataColumn
        
        Private dcCalcN13 As Global.System.Data.DataColumn
        
        Private dcCalcN14DiPeriodo As Global.System.Data.DataColumn
        
        Private dcCalcN14Piena As Global.System.Data.DataColumn
        
        Private dcCalcN14LavAut As Global.System.Data.DataColumn
        
        Private dcN19c1_2 As Global.System.Data.DataColumn
        
        Private dcN19c2_2 As Global.System.Data.DataColumn
        
        Private dcN19c3_2 As Global.System.Data.DataColumn
        
        Private dcN19c4_2 As Global.System.Data.DataColumn
        
        Private dcN19c5_2 As Global.System.Data.DataColumn
        
        Private dcN19c6_2 As Global.System.Data.DataColumn
        
        Private dcN20c1_2 As Global.System.Data.DataColumn
        
        Private dcN20c2_2 As Global.System.Data.DataColumn
        
        Private dcN20c3_2 As Global.System.Data.DataColumn
        
        Private dcN20c4_2 As Global.System.Data.DataColumn
        
        Private dcN20c5_2 As Global.System.Data.DataColumn
        
        Private dcN20c6_2 As Global.System.Data.DataColumn
        
        Private dcN16SommeTra As Global.System.Data.DataColumn
        
        Private dcN16ContrTra As Global.System.Data.DataColumn
        
        Private dcN16IndenTra As Global.System.Data.DataColumn
        
        Private dcN16EnasarcoTra As Global.System.Data.DataColumn
        
        Private dcN16c1Tra As Global.System.Data.DataColumn
        
        Private dcN17MutuiAgrTra As Global.System.Data.DataColumn
        
        Private dcN17MutuiAgrNewTra As Global.System.Data.DataColumn
        
        Private dcN17MutuiImmTra As Global.System.Data.DataColumn
        
        Private dcN17MutuiManTra As Global.System.Data.DataColumn
        
        Private dcN17SpeseTra As Global.System.Data.DataColumn
        
        Private dcN17ErogStudioTra As Global.System.Data.DataColumn
        
        Private dcN17ErogSpettTra As Global.System.Data.DataColumn
        
        Private dcN17ErogMusicTra As Global.System.Data.DataColumn
        
        Private dcN17ErogSoccTra As Global.System.Data.DataColumn
        
        Private dcN17ErogVeneziaTra As Global.System.Data.DataColumn
        
        Private dcN17ErogCalamStraTra As Global.System.Data.DataColumn
        
        Private dcN17AltriOneriTra As Global.System.Data.DataColumn
        
        Private dcN17c10Tra As Global.System.Data.DataColumn
        
        Private dcN17c20Tra As Global.System.Data.DataColumn
        
        Private dcN17c21Tra As Global.System.Data.DataColumn
        
        Private dcN17c22Tra As Global.System.Data.DataColumn
        
        Private dcN17c23Tra As Global.System.Data.DataColumn
        
        Private dcN17c26Tra As Global.System.Data.DataColumn
        
        Private dcN17ErogONLUSTra As Global.System.Data.DataColumn
        
        Private dcN17ErogOVTra As Global.System.Data.DataColumn
        
        Private dcN18c7Tra As Global.System.Data.DataColumn
        
        Private dcN23Tra As Global.System.Data.DataColumn
        
        Private dcN24Tra As Global.System.Data.DataColumn
        
        Private dcN25Tra As Global.System.Data.DataColumn
        
        Private dcProvNolImbarTra As Global.System.Data.DataColumn
        
        Private dcN16SommeMan As Global.System.Data.DataColumn
        
        Private dcN16ContrMan As Global.System.Data.DataColumn
        
        Private dcN16IndenMan As Global.System.Data.DataColumn
        
        Private dcN16EnasarcoMan As Global.System.Data.DataColumn
        
        Private dcN16c1Man As Global.System.Data.DataColumn
        
        Private dcN17MutuiAgrMan As Global.System.Data.DataColumn
        
        Private dcN17MutuiAgrNewMan As Global.System.Data.DataColumn
        
        Private dcN17MutuiImmMan As Global.System.Data.DataColumn
        
        Private dcN17MutuiManMan As Global.System.Data.DataColumn
        
        Private dcN17SpeseMan As Global.System.Data.DataColumn
        
        Private dcN17ErogStudioMan As Global.System.Data.DataColumn
        
        Private dcN17ErogSpettMan As Global.System.Data.DataColumn
        
        Private dcN17ErogMusicMan As Global.System.Data.DataColumn
        
        Private dcN17ErogSoccMan As Global.System.Data.DataColumn
        
        Private dcN17ErogVeneziaMan As Global.System.Data.DataColumn
        
        Private dcN17ErogCalamStraMan As Global.System.Data.DataColumn
        
        Private dcN17AltriOneriMan As Global.System.Data.DataColumn
        
        Private dcN17c10Man As Global.System.Data.DataColumn
        
        Private dcN17c20Man As Global.System.Data.DataColumn
        
        Private dcN17c21Man As Global.System.Data.DataColumn
        
        Private dcN17c22Man As Global.System.Data.DataColumn
        
        Private dcN17c23Man As Global.System.Data.DataColumn
        
        Private dcN17c26Man As Global.System.Data.DataColumn
        
        Private dcN17ErogONLUSMan As Global.System.Data.DataColumn
        
        Private dcN17ErogOVMan As Global.System.Data.DataColumn
        
        Private dcN18c7Man As Global.System.Data.DataColumn
        
        Private dcN23Man As Global.System.Data.DataColumn
        
        Private dcN24Man As Global.System.Data.DataColumn
        
        Private dcN25Man As Global.System.Data.DataColumn
        
        Private dcProvNolImbarMan As Global.System.Data.DataColumn
        
        Private dcN22c1TR As Global.System.Data.DataColumn
        
        Private dcN22c2TR As Global.System.Data.DataColumn
        
        Private dcProvNolImbarRF As Global.System.Data.DataColumn
        
        Private dcPerd_N14_IlliImp As Global.System.Data.DataColumn
        
        Private dcPerdN14IlliImp_Ires As Global.System.Data.DataColumn
        
        Private dcCalcN14DiPeriodo_Acc As Global.System.Data.DataColumn
        
        Private dcCalcN14Piena_Acc As Global.System.Data.DataColumn
        
        Private dcCalcN14LavAut_Acc As Global.System.Data.DataColumn
        
        Private dcCalcPerdRHDiCuiIll_Z As Global.System.Data.DataColumn
        
        Private dcCalcPerdRH_Z As Global.System.Data.DataColumn
        
        Private dcForzaQuadroSocNoOp As Global.System.Data.DataColumn
        
        Private dcS11_Impegno As Global.System.Data.DataColumn
        
        Private dcS11_SoggNoObblComp As Global.System.Data.DataColumn
        
        Private dcS11_Esclusione As Global.System.Data.DataColumn
        
        Private dcS11_CausaDisap As Global.System.Data.DataColumn
        
        Private dcS11_SocNonOp As Global.System.Data.DataColumn
        
        Private dcS11_Irap As Global.System.Data.DataColumn
        
        Private dcS11_IVA As Global.System.Data.DataColumn
        
        Private dcS11_CasiPar As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_GG As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_Beni As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_ImmA10 As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_ImmAb As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_Imm As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_Altre As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_Ricavi As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_IncRim As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_Prov As Global.System.Data.DataColumn
        
        Private dcAnnoPrec3_Comuni As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_GG As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_Beni As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_ImmA10 As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_ImmAb As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_Imm As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_Altre As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_Ricavi As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_IncRim As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_Prov As Global.System.Data.DataColumn
        
        Private dcAnnoPrec2_Comuni As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_GG As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_Beni As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_ImmA10 As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_ImmAb As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_Imm As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_Altre As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_Ricavi As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_IncRim As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_Prov As Global.System.Data.DataColumn
        
        Private dcAnnoPrec_Comuni As Global.System.Data.DataColumn
        
        Private dcMed_Beni As Global.System.Data.DataColumn
        
        Private dcMed_ImmA10 As Global.System.Data.DataColumn
        
        Private dcMed_ImmAb As Global.System.Data.DataColumn
        
        Private dcMed_Imm As Global.System.Data.DataColumn
        
        Private dcMed_Altre As Global.System.Data.DataColumn
        
        Private dcMed_Ricavi As Global.System.Data.DataColumn
        
        Private dcMed_IncRim As Global.System.Data.DataColumn
        
        Private dcMed_Prov As Global.System.Data.DataColumn
        
        Private dcMed_Comuni As Global.System.Data.DataColumn
        
        Private dcS12_c1 As Global.System.Data.DataColumn
        
        Private dcS12_c4 As Global.System.Data.DataColumn
        
        Private dcS13_c1 As Global.System.Data.DataColumn
        
        Private dcS13_c4 As Global.System.Data.DataColumn
        
        Private dcS14_c1 As Global.System.Data.DataColumn
        
        Private dcS14_c4 As Global.System.Data.DataColumn
        
        Private dcS15_c1 As Global.System.Data.DataColumn
        
        Private dcS15_c4 As Global.System.Data.DataColumn
        
        Private dcS16_c1 As Global.System.Data.DataColumn
        
        Private dcS16_c4 As Global.System.Data.DataColumn
        
        Private dcS17_c1 As Global.System.Data.DataColumn
        
        Private dcS17_c4 As Global.System.Data.DataColumn
        
        Private dcS18_c2 As Global.System.Data.DataColumn
        
        Private dcS18_c3 As Global.System.Data.DataColumn
        
        Private dcS18_c5 As Global.System.Data.DataColumn
        
        Private dcCalS19_DaQuadri As Global.System.Data.DataColumn
        
        Private dcS19_DaQuadri As Global.System.Data.DataColumn
        
        Private dcS19_Man As Global.System.Data.DataColumn
        
        Private dcS19_c1 As Global.System.Data.DataColumn
        
        Private dcS19_c2 As Global.System.Data.DataColumn
        
        Private dcS19_c3 As Global.System.Data.DataColumn
        
        Private dcS19_c4 As Global.System.Data.DataColumn
        
        Private dcS20 As Global.System.Data.DataColumn
        
        Private dcSoggOp As Global.System.Data.DataColumn
        
        Private dcN1NoAde As Global.System.Data.DataColumn
        
        Private dcN2NoAde As Global.System.Data.DataColumn
        
        Private dcS18_c5_Ires As Global.System.Data.DataColumn
        
        Private dcS19_c1_Ires As Global.System.Data.DataColumn
        
        Private dcS19_c2_Ires As Global.System.Data.DataColumn
        
        Private dcS19_c3_Ires As Global.System.Data.DataColumn
        
        Private dcS19_c4_Ires As Global.System.Data.DataColumn
        
        Private dcS20_Ires As Global.System.Data.DataColumn
        
        Private dcImpSosDedExRF As Global.System.Data.DataColumn
        
        Private dcImpSosDedExTra As Global.System.Data.DataColumn
        
        Private dcImpSosDedExMan As Global.System.Data.DataColumn
        
        Private dcN3DaRE As Global.System.Data.DataColumn
        
        Private dcN3DaRE_Ires As Global.System.Data.DataColumn
        
        Private dcN17ErogCalam As Global.System.Data.DataColumn
        
        Private dcN17ErogCalamTra As Global.System.Data.DataColumn
        
        Private dcN17ErogCalamMan As Global.System.Data.DataColumn
        
        Private dcNumRighiS45 As Global.System.Data.DataColumn
        
        Private dcCI_RedE As Global.System.Data.DataColumn
        
        Private dcCI_RedF As Global.System.Data.DataColumn
        
        Private dcCI_RedG As Global.System.Data.DataColumn
        
        Private dcCI_RedD As Global.System.Data.DataColumn
        
        Private dcReddImmEsIVIE As Global.System.Data.DataColumn
        
        Private dcS124DetrTotStartUpc3 As Global.System.Data.DataColumn
        
        Private dcS124DetrTotPMc4 As Global.System.Data.DataColumn
        
        Private dcImpDaPDS As Global.System.Data.DataColumn
        
        Private dcNumRighiS45c15 As Global.System.Data.DataColumn
        
        Private dcS45RecACEInn_Tot As Global.System.Data.DataColumn
        
        Private dcN26DiCui30Tra As Global.System.Data.DataColumn
        
        Private dcN26DiCui60Tra As Global.System.Data.DataColumn
        
        Private dcReddImmEsSeq As Global.System.Data.DataColumn
        
        Private dcSys_NumArc As Global.System.Data.DataColumn
        
        Private dcSys_Identity As Global.System.Data.DataColumn
        
        Private dcSys_NumDic As Global.System.Data.DataColumn
        
    End Class
    
End Class

Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        Friend Sub New()
            MyBase.New("750_027")
            InitClass()
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            NomeDatabase = "BNSTUDIO-2024"
            YearForDbUnico = "2024"
            Schema = ""
            OrdineAggiornamento = 0
            ProgramNs = "obbedor"
        End Sub

    End Class
End Class

Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        '''<summary>
        '''Initialize column references in the table
        '''</summary>
        Friend Sub InitVars() 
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

Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027DataTable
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
        
        Public ReadOnly Property Calc_NColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_N
            End Get
        End Property
        
        Public ReadOnly Property ForzaQuadroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcForzaQuadro
            End Get
        End Property
        
        Public ReadOnly Property N1DaRJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1DaRJ
            End Get
        End Property
        
        Public ReadOnly Property N1DaRJ_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1DaRJ_Ires
            End Get
        End Property
        
        Public ReadOnly Property N1PerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1Perd
            End Get
        End Property
        
        Public ReadOnly Property N1ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N1RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1RitAcc
            End Get
        End Property
        
        Public ReadOnly Property N1ImpEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1ImpEst
            End Get
        End Property
        
        Public ReadOnly Property N1AltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1Altri
            End Get
        End Property
        
        Public ReadOnly Property N2ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN2ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N2RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN2RitAcc
            End Get
        End Property
        
        Public ReadOnly Property N2ImpEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN2ImpEst
            End Get
        End Property
        
        Public ReadOnly Property N2AltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN2Altri
            End Get
        End Property
        
        Public ReadOnly Property N2PerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN2Perd
            End Get
        End Property
        
        Public ReadOnly Property N3ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN3ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N3RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN3RitAcc
            End Get
        End Property
        
        Public ReadOnly Property N3ImpEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN3ImpEst
            End Get
        End Property
        
        Public ReadOnly Property TerDomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTerDom
            End Get
        End Property
        
        Public ReadOnly Property TerDomBisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTerDomBis
            End Get
        End Property
        
        Public ReadOnly Property TerAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTerAgr
            End Get
        End Property
        
        Public ReadOnly Property TerAgrBisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTerAgrBis
            End Get
        End Property
        
        Public ReadOnly Property N4RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN4RitAcc
            End Get
        End Property
        
        Public ReadOnly Property N4AltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN4Altri
            End Get
        End Property
        
        Public ReadOnly Property N5ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN5ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N5RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN5RitAcc
            End Get
        End Property
        
        Public ReadOnly Property N6ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN6ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N6ReddPerdBisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN6ReddPerdBis
            End Get
        End Property
        
        Public ReadOnly Property N7ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN7ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N7RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN7RitAcc
            End Get
        End Property
        
        Public ReadOnly Property N7ImpEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN7ImpEst
            End Get
        End Property
        
        Public ReadOnly Property N8ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N8RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8RitAcc
            End Get
        End Property
        
        Public ReadOnly Property N8ImpEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8ImpEst
            End Get
        End Property
        
        Public ReadOnly Property N8AltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8Altri
            End Get
        End Property
        
        Public ReadOnly Property N8ReddPerdAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8ReddPerdA
            End Get
        End Property
        
        Public ReadOnly Property N8RitAccAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8RitAccA
            End Get
        End Property
        
        Public ReadOnly Property N8ImpEstAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8ImpEstA
            End Get
        End Property
        
        Public ReadOnly Property N8AltriAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8AltriA
            End Get
        End Property
        
        Public ReadOnly Property N8ReddPerdBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8ReddPerdB
            End Get
        End Property
        
        Public ReadOnly Property N8RitAccBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8RitAccB
            End Get
        End Property
        
        Public ReadOnly Property N8ImpEstBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8ImpEstB
            End Get
        End Property
        
        Public ReadOnly Property N8AltriBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN8AltriB
            End Get
        End Property
        
        Public ReadOnly Property N9ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN9ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N9RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN9RitAcc
            End Get
        End Property
        
        Public ReadOnly Property N9ImpEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN9ImpEst
            End Get
        End Property
        
        Public ReadOnly Property N10ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN10ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property TotReddPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotReddPer
            End Get
        End Property
        
        Public ReadOnly Property TotRitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotRitAcc
            End Get
        End Property
        
        Public ReadOnly Property TotImpPagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotImpPag
            End Get
        End Property
        
        Public ReadOnly Property TotAltriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotAltri
            End Get
        End Property
        
        Public ReadOnly Property N11ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN11ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N11RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN11RitAcc
            End Get
        End Property
        
        Public ReadOnly Property SezMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSezM
            End Get
        End Property
        
        Public ReadOnly Property TassSepAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTassSepAcc
            End Get
        End Property
        
        Public ReadOnly Property N12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN12
            End Get
        End Property
        
        Public ReadOnly Property N13daRFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN13daRF
            End Get
        End Property
        
        Public ReadOnly Property N13daRGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN13daRG
            End Get
        End Property
        
        Public ReadOnly Property N13daRHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN13daRH
            End Get
        End Property
        
        Public ReadOnly Property N13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN13
            End Get
        End Property
        
        Public ReadOnly Property N14DaRGPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DaRGPerd
            End Get
        End Property
        
        Public ReadOnly Property N14DaRFPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DaRFPerd
            End Get
        End Property
        
        Public ReadOnly Property N14DaRFPerdIllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DaRFPerdIll
            End Get
        End Property
        
        Public ReadOnly Property N14DaRD15PerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DaRD15Perd
            End Get
        End Property
        
        Public ReadOnly Property N14DaRF64PerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DaRF64Perd
            End Get
        End Property
        
        Public ReadOnly Property N14DaRG32PerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DaRG32Perd
            End Get
        End Property
        
        Public ReadOnly Property N14DaRH10PerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DaRH10Perd
            End Get
        End Property
        
        Public ReadOnly Property N14DiPeriodoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DiPeriodo
            End Get
        End Property
        
        Public ReadOnly Property N14PienaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14Piena
            End Get
        End Property
        
        Public ReadOnly Property N14LavAutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14LavAut
            End Get
        End Property
        
        Public ReadOnly Property N15RipCFCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN15RipCFC
            End Get
        End Property
        
        Public ReadOnly Property N15c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN15c1
            End Get
        End Property
        
        Public ReadOnly Property N15c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN15c2
            End Get
        End Property
        
        Public ReadOnly Property N15c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN15c3
            End Get
        End Property
        
        Public ReadOnly Property N15UtiDistr_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN15UtiDistr_Ires
            End Get
        End Property
        
        Public ReadOnly Property N15c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN15c4
            End Get
        End Property
        
        Public ReadOnly Property N18c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c1
            End Get
        End Property
        
        Public ReadOnly Property N18c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c2
            End Get
        End Property
        
        Public ReadOnly Property N18c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c3
            End Get
        End Property
        
        Public ReadOnly Property N18c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c4
            End Get
        End Property
        
        Public ReadOnly Property N18c5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c5
            End Get
        End Property
        
        Public ReadOnly Property N18c6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c6
            End Get
        End Property
        
        Public ReadOnly Property N18c7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c7
            End Get
        End Property
        
        Public ReadOnly Property N22c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN22c1
            End Get
        End Property
        
        Public ReadOnly Property N22c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN22c2
            End Get
        End Property
        
        Public ReadOnly Property CreImp_RFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImp_RF
            End Get
        End Property
        
        Public ReadOnly Property CreImp_RGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImp_RG
            End Get
        End Property
        
        Public ReadOnly Property CreImp_RHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImp_RH
            End Get
        End Property
        
        Public ReadOnly Property CreImp_AltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImp_Altro
            End Get
        End Property
        
        Public ReadOnly Property CreImp_TotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImp_Tot
            End Get
        End Property
        
        Public ReadOnly Property AltriCre_RFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriCre_RF
            End Get
        End Property
        
        Public ReadOnly Property AltriCre_RGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriCre_RG
            End Get
        End Property
        
        Public ReadOnly Property AltriCre_RHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriCre_RH
            End Get
        End Property
        
        Public ReadOnly Property AltriCre_AltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriCre_Altro
            End Get
        End Property
        
        Public ReadOnly Property AltriCre_TotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriCre_Tot
            End Get
        End Property
        
        Public ReadOnly Property Riten70Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRiten70
            End Get
        End Property
        
        Public ReadOnly Property CreImpAreeSvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImpAreeSva
            End Get
        End Property
        
        Public ReadOnly Property RappAgenziaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRappAgenzia
            End Get
        End Property
        
        Public ReadOnly Property RappAgenziaRitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRappAgenziaRit
            End Get
        End Property
        
        Public ReadOnly Property ReddRicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddRic
            End Get
        End Property
        
        Public ReadOnly Property ImpSosDedExColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSosDedEx
            End Get
        End Property
        
        Public ReadOnly Property RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRitAcc
            End Get
        End Property
        
        Public ReadOnly Property TotReddEsZFUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotReddEsZFU
            End Get
        End Property
        
        Public ReadOnly Property TotReddZESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotReddZES
            End Get
        End Property
        
        Public ReadOnly Property ProvNolImbarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvNolImbar
            End Get
        End Property
        
        Public ReadOnly Property UtiliSocSemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiliSocSem
            End Get
        End Property
        
        Public ReadOnly Property UtiliSocSemDiCuiDedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiliSocSemDiCuiDed
            End Get
        End Property
        
        Public ReadOnly Property ReddDomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddDom
            End Get
        End Property
        
        Public ReadOnly Property ReddAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddAgr
            End Get
        End Property
        
        Public ReadOnly Property MaggReddDomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMaggReddDom
            End Get
        End Property
        
        Public ReadOnly Property MaggReddAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMaggReddAgr
            End Get
        End Property
        
        Public ReadOnly Property CapitSocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapitSoc
            End Get
        End Property
        
        Public ReadOnly Property CalcPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcPerd
            End Get
        End Property
        
        Public ReadOnly Property ReddPerdOrdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddPerdOrd
            End Get
        End Property
        
        Public ReadOnly Property ReddPerdSemplColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddPerdSempl
            End Get
        End Property
        
        Public ReadOnly Property LavAutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLavAut
            End Get
        End Property
        
        Public ReadOnly Property AllevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAllev
            End Get
        End Property
        
        Public ReadOnly Property PartImpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartImpresa
            End Get
        End Property
        
        Public ReadOnly Property PartAssProColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartAssPro
            End Get
        End Property
        
        Public ReadOnly Property PartSocSemplColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPartSocSempl
            End Get
        End Property
        
        Public ReadOnly Property TotaleRidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotaleRid
            End Get
        End Property
        
        Public ReadOnly Property Calc_PerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_Perd
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiD
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiH
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiJ
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiF
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiG
            End Get
        End Property
        
        Public ReadOnly Property Perd_ZFU_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_ZFU_F
            End Get
        End Property
        
        Public ReadOnly Property Perd_ZFU_GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_ZFU_G
            End Get
        End Property
        
        Public ReadOnly Property Perd_ZFU_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_ZFU_H
            End Get
        End Property
        
        Public ReadOnly Property Perd_NoLimitFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_NoLimitF
            End Get
        End Property
        
        Public ReadOnly Property Perd_NoLimitGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_NoLimitG
            End Get
        End Property
        
        Public ReadOnly Property Perd_NoLimitHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_NoLimitH
            End Get
        End Property
        
        Public ReadOnly Property PerdPrecLimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdPrecLim
            End Get
        End Property
        
        Public ReadOnly Property PerdPrecPienaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdPrecPiena
            End Get
        End Property
        
        Public ReadOnly Property PerdQuaRVLimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdQuaRVLim
            End Get
        End Property
        
        Public ReadOnly Property PerdQuaRVPienaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdQuaRVPiena
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_ProvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_Prov
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_F
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_G
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_D
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_ResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_Res
            End Get
        End Property
        
        Public ReadOnly Property Perd_RF_ProvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RF_Prov
            End Get
        End Property
        
        Public ReadOnly Property Perd_RF_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RF_D
            End Get
        End Property
        
        Public ReadOnly Property Perd_RF_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RF_H
            End Get
        End Property
        
        Public ReadOnly Property Perd_RF_ResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RF_Res
            End Get
        End Property
        
        Public ReadOnly Property Perd_RG_ProvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RG_Prov
            End Get
        End Property
        
        Public ReadOnly Property Perd_RG_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RG_D
            End Get
        End Property
        
        Public ReadOnly Property Perd_RG_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RG_H
            End Get
        End Property
        
        Public ReadOnly Property Perd_RG_ResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RG_Res
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c5_ProvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c5_Prov
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c5_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c5_H
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c5_ResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c5_Res
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c6_ProvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c6_Prov
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c6_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c6_H
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c6_ResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c6_Res
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c7_ProvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c7_Prov
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c7_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c7_F
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c7_GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c7_G
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c7_ResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c7_Res
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_ProvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_Prov
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_JColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_J
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_F
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_G
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_D
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_H
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_ResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_Res
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_ProvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_Prov
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_JColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_J
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_FColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_F
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_GColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_G
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_DColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_D
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_H
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_ResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_Res
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite1
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite2
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite3
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite4
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite5
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite6
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite7
            End Get
        End Property
        
        Public ReadOnly Property CalcS5PerdLimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcS5PerdLim
            End Get
        End Property
        
        Public ReadOnly Property S5PerdLimColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS5PerdLim
            End Get
        End Property
        
        Public ReadOnly Property CalcS6PerdPienaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcS6PerdPiena
            End Get
        End Property
        
        Public ReadOnly Property S6PerdPienaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcS6PerdPiena
            End Get
        End Property
        
        Public ReadOnly Property RS_MaggCorrRFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRS_MaggCorrRF
            End Get
        End Property
        
        Public ReadOnly Property RS_ImpostaRFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRS_ImpostaRF
            End Get
        End Property
        
        Public ReadOnly Property RS_MaggCorrRGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRS_MaggCorrRG
            End Get
        End Property
        
        Public ReadOnly Property RS_ImpostaRGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRS_ImpostaRG
            End Get
        End Property
        
        Public ReadOnly Property RS_MaggCorrREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRS_MaggCorrRE
            End Get
        End Property
        
        Public ReadOnly Property RS_ImpostaREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRS_ImpostaRE
            End Get
        End Property
        
        Public ReadOnly Property RS_MaggCorrRQ80Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRS_MaggCorrRQ80
            End Get
        End Property
        
        Public ReadOnly Property RS_ImpostaRQ80Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcRS_ImpostaRQ80
            End Get
        End Property
        
        Public ReadOnly Property Calc_Perd_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_Perd_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiD_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiD_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiH_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiH_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiJ_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiJ_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiF_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiF_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RedditiG_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RedditiG_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_NoLimitF_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_NoLimitF_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_NoLimitG_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_NoLimitG_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_NoLimitH_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_NoLimitH_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_Prov_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_Prov_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_F_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_F_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_G_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_G_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_D_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_D_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RH_Res_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RH_Res_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RF_Prov_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RF_Prov_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RF_D_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RF_D_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RF_H_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RF_H_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RF_Res_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RF_Res_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RG_Prov_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RG_Prov_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RG_D_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RG_D_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RG_H_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RG_H_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RG_Res_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RG_Res_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c5_Prov_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c5_Prov_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c5_H_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c5_H_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c5_Res_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c5_Res_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c6_Prov_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c6_Prov_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c6_H_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c6_H_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c6_Res_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c6_Res_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c7_Prov_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c7_Prov_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c7_F_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c7_F_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c7_G_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c7_G_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_RS134c7_Res_IColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_RS134c7_Res_I
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_Prov_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_Prov_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_J_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_J_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_F_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_F_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_G_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_G_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_D_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_D_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_H_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_H_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Lim_Res_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Lim_Res_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_Prov_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_Prov_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_J_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_J_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_F_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_F_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_G_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_G_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_D_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_D_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_H_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_H_Ires
            End Get
        End Property
        
        Public ReadOnly Property Perd_Piena_Res_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerd_Piena_Res_Ires
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite1_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite1_Ires
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite2_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite2_Ires
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite3_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite3_Ires
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite4_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite4_Ires
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite5_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite5_Ires
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite6_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite6_Ires
            End Get
        End Property
        
        Public ReadOnly Property TotPerdite7_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotPerdite7_Ires
            End Get
        End Property
        
        Public ReadOnly Property N16SommeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16Somme
            End Get
        End Property
        
        Public ReadOnly Property N16ContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16Contr
            End Get
        End Property
        
        Public ReadOnly Property N16IndenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16Inden
            End Get
        End Property
        
        Public ReadOnly Property N16EnasarcoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16Enasarco
            End Get
        End Property
        
        Public ReadOnly Property N16c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN16c1
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_027 As _750_027DataTable
        
        Public ReadOnly Property LavAut(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.LavAutColumn), Me.dt750_027.LavAutColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Allev() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.AllevColumn), Me.dt750_027.AllevColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.AllevColumn), value, Me.dt750_027.AllevColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Allev(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.AllevColumn), Me.dt750_027.AllevColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PartImpresa() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PartImpresaColumn), Me.dt750_027.PartImpresaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.PartImpresaColumn), value, Me.dt750_027.PartImpresaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PartImpresa(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PartImpresaColumn), Me.dt750_027.PartImpresaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PartAssPro() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PartAssProColumn), Me.dt750_027.PartAssProColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.PartAssProColumn), value, Me.dt750_027.PartAssProColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PartAssPro(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PartAssProColumn), Me.dt750_027.PartAssProColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PartSocSempl() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PartSocSemplColumn), Me.dt750_027.PartSocSemplColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.PartSocSemplColumn), value, Me.dt750_027.PartSocSemplColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PartSocSempl(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PartSocSemplColumn), Me.dt750_027.PartSocSemplColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotaleRid() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotaleRidColumn), Me.dt750_027.TotaleRidColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotaleRidColumn), value, Me.dt750_027.TotaleRidColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotaleRid(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotaleRidColumn), Me.dt750_027.TotaleRidColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Calc_Perd() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.Calc_PerdColumn), Me.dt750_027.Calc_PerdColumn.ColumnName)
            End Get
            Set
                If Not "0|1|2".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_Perd della tabella 750_027", value.ToString()), MsgBoxStyle.OkOnly)
                Else
                    MyBase.SetField(MyBase.Item(Me.dt750_027.Calc_PerdColumn), value, Me.dt750_027.Calc_PerdColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Perd_RedditiD() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiDColumn), Me.dt750_027.Perd_RedditiDColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_RedditiDColumn), value, Me.dt750_027.Perd_RedditiDColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RedditiD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiDColumn), Me.dt750_027.Perd_RedditiDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RedditiH() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiHColumn), Me.dt750_027.Perd_RedditiHColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_RedditiHColumn), value, Me.dt750_027.Perd_RedditiHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RedditiH(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiHColumn), Me.dt750_027.Perd_RedditiHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RedditiJ() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiJColumn), Me.dt750_027.Perd_RedditiJColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_RedditiJColumn), value, Me.dt750_027.Perd_RedditiJColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RedditiJ(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiJColumn), Me.dt750_027.Perd_RedditiJColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RedditiF() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiFColumn), Me.dt750_027.Perd_RedditiFColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_RedditiFColumn), value, Me.dt750_027.Perd_RedditiFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RedditiF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiFColumn), Me.dt750_027.Perd_RedditiFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RedditiG() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiGColumn), Me.dt750_027.Perd_RedditiGColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_RedditiGColumn), value, Me.dt750_027.Perd_RedditiGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RedditiG(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RedditiGColumn), Me.dt750_027.Perd_RedditiGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_ZFU_F() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_ZFU_FColumn), Me.dt750_027.Perd_ZFU_FColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_ZFU_FColumn), value, Me.dt750_027.Perd_ZFU_FColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_ZFU_F(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_ZFU_FColumn), Me.dt750_027.Perd_ZFU_FColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_ZFU_G() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_ZFU_GColumn), Me.dt750_027.Perd_ZFU_GColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_ZFU_GColumn), value, Me.dt750_027.Perd_ZFU_GColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_ZFU_G(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_ZFU_GColumn), Me.dt750_027.Perd_ZFU_GColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_ZFU_H() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_ZFU_HColumn), Me.dt750_027.Perd_ZFU_HColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_ZFU_HColumn), value, Me.dt750_027.Perd_ZFU_HColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_ZFU_H(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_ZFU_HColumn), Me.dt750_027.Perd_ZFU_HColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_NoLimitF() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_NoLimitFColumn), Me.dt750_027.Perd_NoLimitFColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_NoLimitFColumn), value, Me.dt750_027.Perd_NoLimitFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_NoLimitF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_NoLimitFColumn), Me.dt750_027.Perd_NoLimitFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_NoLimitG() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_NoLimitGColumn), Me.dt750_027.Perd_NoLimitGColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_NoLimitGColumn), value, Me.dt750_027.Perd_NoLimitGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_NoLimitG(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_NoLimitGColumn), Me.dt750_027.Perd_NoLimitGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_NoLimitH() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_NoLimitHColumn), Me.dt750_027.Perd_NoLimitHColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_NoLimitHColumn), value, Me.dt750_027.Perd_NoLimitHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_NoLimitH(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_NoLimitHColumn), Me.dt750_027.Perd_NoLimitHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdPrecLim() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdPrecLimColumn), Me.dt750_027.PerdPrecLimColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.PerdPrecLimColumn), value, Me.dt750_027.PerdPrecLimColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdPrecLim(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdPrecLimColumn), Me.dt750_027.PerdPrecLimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdPrecPiena() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdPrecPienaColumn), Me.dt750_027.PerdPrecPienaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.PerdPrecPienaColumn), value, Me.dt750_027.PerdPrecPienaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdPrecPiena(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdPrecPienaColumn), Me.dt750_027.PerdPrecPienaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdQuaRVLim() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdQuaRVLimColumn), Me.dt750_027.PerdQuaRVLimColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.PerdQuaRVLimColumn), value, Me.dt750_027.PerdQuaRVLimColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdQuaRVLim(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdQuaRVLimColumn), Me.dt750_027.PerdQuaRVLimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdQuaRVPiena() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdQuaRVPienaColumn), Me.dt750_027.PerdQuaRVPienaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.PerdQuaRVPienaColumn), value, Me.dt750_027.PerdQuaRVPienaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdQuaRVPiena(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.PerdQuaRVPienaColumn), Me.dt750_027.PerdQuaRVPienaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Perd_RH_Prov() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RH_ProvColumn), Me.dt750_027.Perd_RH_ProvColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_RH_ProvColumn), value, Me.dt750_027.Perd_RH_ProvColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Perd_RH_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_RH_ProvColumn), Me.dt750_027.Perd_RH_ProvColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_027
	Inherits DataSetBase
	
    Partial Public Class _750_027Row
        Inherits DataRowBase
		
        Public ReadOnly Property Perd_RS134c7_Res(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_RS134c7_ResColumn), dt750_027.Perd_RS134c7_ResColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Lim_Prov() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_ProvColumn), dt750_027.Perd_Lim_ProvColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Lim_ProvColumn), value, dt750_027.Perd_Lim_ProvColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Lim_Prov(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_ProvColumn), dt750_027.Perd_Lim_ProvColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Lim_J() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_JColumn), dt750_027.Perd_Lim_JColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Lim_JColumn), value, dt750_027.Perd_Lim_JColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Lim_J(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_JColumn), dt750_027.Perd_Lim_JColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Lim_F() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_FColumn), dt750_027.Perd_Lim_FColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Lim_FColumn), value, dt750_027.Perd_Lim_FColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Lim_F(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_FColumn), dt750_027.Perd_Lim_FColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Lim_G() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_GColumn), dt750_027.Perd_Lim_GColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Lim_GColumn), value, dt750_027.Perd_Lim_GColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Lim_G(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_GColumn), dt750_027.Perd_Lim_GColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Lim_D() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_DColumn), dt750_027.Perd_Lim_DColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Lim_DColumn), value, dt750_027.Perd_Lim_DColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Lim_D(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_DColumn), dt750_027.Perd_Lim_DColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Lim_H() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_HColumn), dt750_027.Perd_Lim_HColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Lim_HColumn), value, dt750_027.Perd_Lim_HColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Lim_H(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_HColumn), dt750_027.Perd_Lim_HColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Lim_Res() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_ResColumn), dt750_027.Perd_Lim_ResColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Lim_ResColumn), value, dt750_027.Perd_Lim_ResColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Lim_Res(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Lim_ResColumn), dt750_027.Perd_Lim_ResColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Piena_Prov() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_ProvColumn), dt750_027.Perd_Piena_ProvColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Piena_ProvColumn), value, dt750_027.Perd_Piena_ProvColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Piena_Prov(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_ProvColumn), dt750_027.Perd_Piena_ProvColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Piena_J() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_JColumn), dt750_027.Perd_Piena_JColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Piena_JColumn), value, dt750_027.Perd_Piena_JColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Piena_J(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_JColumn), dt750_027.Perd_Piena_JColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Piena_F() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_FColumn), dt750_027.Perd_Piena_FColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Piena_FColumn), value, dt750_027.Perd_Piena_FColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Piena_F(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_FColumn), dt750_027.Perd_Piena_FColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Piena_G() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_GColumn), dt750_027.Perd_Piena_GColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Piena_GColumn), value, dt750_027.Perd_Piena_GColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Piena_G(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_GColumn), dt750_027.Perd_Piena_GColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Piena_D() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_DColumn), dt750_027.Perd_Piena_DColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Piena_DColumn), value, dt750_027.Perd_Piena_DColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Piena_D(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_DColumn), dt750_027.Perd_Piena_DColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Piena_H() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_HColumn), dt750_027.Perd_Piena_HColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Piena_HColumn), value, dt750_027.Perd_Piena_HColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Piena_H(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_HColumn), dt750_027.Perd_Piena_HColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property Perd_Piena_Res() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_ResColumn), dt750_027.Perd_Piena_ResColumn.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.Perd_Piena_ResColumn), value, dt750_027.Perd_Piena_ResColumn.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property Perd_Piena_Res(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.Perd_Piena_ResColumn), dt750_027.Perd_Piena_ResColumn.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TotPerdite1() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite1Column), dt750_027.TotPerdite1Column.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.TotPerdite1Column), value, dt750_027.TotPerdite1Column.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property TotPerdite1(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite1Column), dt750_027.TotPerdite1Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TotPerdite2() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite2Column), dt750_027.TotPerdite2Column.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.TotPerdite2Column), value, dt750_027.TotPerdite2Column.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property TotPerdite2(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite2Column), dt750_027.TotPerdite2Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TotPerdite3() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite3Column), dt750_027.TotPerdite3Column.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.TotPerdite3Column), value, dt750_027.TotPerdite3Column.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property TotPerdite3(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite3Column), dt750_027.TotPerdite3Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TotPerdite4() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite4Column), dt750_027.TotPerdite4Column.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.TotPerdite4Column), value, dt750_027.TotPerdite4Column.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property TotPerdite4(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite4Column), dt750_027.TotPerdite4Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TotPerdite5() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite5Column), dt750_027.TotPerdite5Column.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.TotPerdite5Column), value, dt750_027.TotPerdite5Column.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property TotPerdite5(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite5Column), dt750_027.TotPerdite5Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TotPerdite6() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite6Column), dt750_027.TotPerdite6Column.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.TotPerdite6Column), value, dt750_027.TotPerdite6Column.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property TotPerdite6(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite6Column), dt750_027.TotPerdite6Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property TotPerdite7() As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite7Column), dt750_027.TotPerdite7Column.ColumnName, False)
			End Get
			Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_027.TotPerdite7Column), value, dt750_027.TotPerdite7Column.ColumnName)
			End Set
		End Property
		
        Public ReadOnly Property TotPerdite7(ByVal bolNegative As Boolean) As Long
			Get
				Return Me.GetFieldlong(Me.Item(dt750_027.TotPerdite7Column), dt750_027.TotPerdite7Column.ColumnName, bolNegative)
			End Get
		End Property
		
		Public Property CalcS5PerdLim() As Short
			Get
				Return Me.GetFieldShort(Me.Item(dt750_027.CalcS5PerdLimColumn), dt750_027.CalcS5PerdLimColumn.ColumnName)
			End Get
			Set(ByVal value As Short)
                Me.SetField(Me.Item(dt750_027.CalcS5PerdLimColumn), value, dt750_027.CalcS5PerdLimColumn.ColumnName)
			End Set
		End Property
		
	End Class
	
End Class

Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property Perd_Lim_Prov_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_Prov_IresColumn), Me.dt750_027.Perd_Lim_Prov_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Lim_Prov_IresColumn), value, Me.dt750_027.Perd_Lim_Prov_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Lim_Prov_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_Prov_IresColumn), Me.dt750_027.Perd_Lim_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Lim_J_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_J_IresColumn), Me.dt750_027.Perd_Lim_J_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Lim_J_IresColumn), value, Me.dt750_027.Perd_Lim_J_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Lim_J_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_J_IresColumn), Me.dt750_027.Perd_Lim_J_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Lim_F_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_F_IresColumn), Me.dt750_027.Perd_Lim_F_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Lim_F_IresColumn), value, Me.dt750_027.Perd_Lim_F_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Lim_F_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_F_IresColumn), Me.dt750_027.Perd_Lim_F_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Lim_G_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_G_IresColumn), Me.dt750_027.Perd_Lim_G_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Lim_G_IresColumn), value, Me.dt750_027.Perd_Lim_G_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Lim_G_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_G_IresColumn), Me.dt750_027.Perd_Lim_G_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Lim_D_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_D_IresColumn), Me.dt750_027.Perd_Lim_D_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Lim_D_IresColumn), value, Me.dt750_027.Perd_Lim_D_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Lim_D_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_D_IresColumn), Me.dt750_027.Perd_Lim_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Lim_H_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_H_IresColumn), Me.dt750_027.Perd_Lim_H_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Lim_H_IresColumn), value, Me.dt750_027.Perd_Lim_H_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Lim_H_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_H_IresColumn), Me.dt750_027.Perd_Lim_H_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Lim_Res_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_Res_IresColumn), Me.dt750_027.Perd_Lim_Res_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Lim_Res_IresColumn), value, Me.dt750_027.Perd_Lim_Res_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Lim_Res_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Lim_Res_IresColumn), Me.dt750_027.Perd_Lim_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Piena_Prov_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_Prov_IresColumn), Me.dt750_027.Perd_Piena_Prov_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Piena_Prov_IresColumn), value, Me.dt750_027.Perd_Piena_Prov_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Piena_Prov_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_Prov_IresColumn), Me.dt750_027.Perd_Piena_Prov_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Piena_J_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_J_IresColumn), Me.dt750_027.Perd_Piena_J_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Piena_J_IresColumn), value, Me.dt750_027.Perd_Piena_J_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Piena_J_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_J_IresColumn), Me.dt750_027.Perd_Piena_J_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Piena_F_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_F_IresColumn), Me.dt750_027.Perd_Piena_F_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Piena_F_IresColumn), value, Me.dt750_027.Perd_Piena_F_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Piena_F_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_F_IresColumn), Me.dt750_027.Perd_Piena_F_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Piena_G_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_G_IresColumn), Me.dt750_027.Perd_Piena_G_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Piena_G_IresColumn), value, Me.dt750_027.Perd_Piena_G_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Piena_G_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_G_IresColumn), Me.dt750_027.Perd_Piena_G_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Piena_D_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_D_IresColumn), Me.dt750_027.Perd_Piena_D_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Piena_D_IresColumn), value, Me.dt750_027.Perd_Piena_D_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Piena_D_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_D_IresColumn), Me.dt750_027.Perd_Piena_D_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Piena_H_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_H_IresColumn), Me.dt750_027.Perd_Piena_H_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Piena_H_IresColumn), value, Me.dt750_027.Perd_Piena_H_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Piena_H_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_H_IresColumn), Me.dt750_027.Perd_Piena_H_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Perd_Piena_Res_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_Res_IresColumn), Me.dt750_027.Perd_Piena_Res_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.Perd_Piena_Res_IresColumn), value, Me.dt750_027.Perd_Piena_Res_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Perd_Piena_Res_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.Perd_Piena_Res_IresColumn), Me.dt750_027.Perd_Piena_Res_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotPerdite1_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite1_IresColumn), Me.dt750_027.TotPerdite1_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotPerdite1_IresColumn), value, Me.dt750_027.TotPerdite1_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotPerdite1_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite1_IresColumn), Me.dt750_027.TotPerdite1_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotPerdite2_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite2_IresColumn), Me.dt750_027.TotPerdite2_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotPerdite2_IresColumn), value, Me.dt750_027.TotPerdite2_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotPerdite2_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite2_IresColumn), Me.dt750_027.TotPerdite2_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotPerdite3_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite3_IresColumn), Me.dt750_027.TotPerdite3_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotPerdite3_IresColumn), value, Me.dt750_027.TotPerdite3_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotPerdite3_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite3_IresColumn), Me.dt750_027.TotPerdite3_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotPerdite4_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite4_IresColumn), Me.dt750_027.TotPerdite4_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotPerdite4_IresColumn), value, Me.dt750_027.TotPerdite4_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotPerdite4_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite4_IresColumn), Me.dt750_027.TotPerdite4_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotPerdite5_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite5_IresColumn), Me.dt750_027.TotPerdite5_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotPerdite5_IresColumn), value, Me.dt750_027.TotPerdite5_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotPerdite5_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite5_IresColumn), Me.dt750_027.TotPerdite5_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotPerdite6_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite6_IresColumn), Me.dt750_027.TotPerdite6_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotPerdite6_IresColumn), value, Me.dt750_027.TotPerdite6_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotPerdite6_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite6_IresColumn), Me.dt750_027.TotPerdite6_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotPerdite7_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite7_IresColumn), Me.dt750_027.TotPerdite7_IresColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(Me.dt750_027.TotPerdite7_IresColumn), value, Me.dt750_027.TotPerdite7_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotPerdite7_Ires(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.TotPerdite7_IresColumn), Me.dt750_027.TotPerdite7_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property N17c24(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c24Column), Me.dt750_027.N17c24Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumModRN17_24_24C() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dt750_027.NumModRN17_24_24CColumn), Me.dt750_027.NumModRN17_24_24CColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(MyBase.Item(Me.dt750_027.NumModRN17_24_24CColumn), value, Me.dt750_027.NumModRN17_24_24CColumn.ColumnName)
            End Set
        End Property
        
        Public Property N17c25() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c25Column), Me.dt750_027.N17c25Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c25Column), value, Me.dt750_027.N17c25Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c25(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c25Column), Me.dt750_027.N17c25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c26() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c26Column), Me.dt750_027.N17c26Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c26Column), value, Me.dt750_027.N17c26Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c26(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c26Column), Me.dt750_027.N17c26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c27() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c27Column), Me.dt750_027.N17c27Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c27Column), value, Me.dt750_027.N17c27Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c27(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c27Column), Me.dt750_027.N17c27Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c28() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c28Column), Me.dt750_027.N17c28Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c28Column), value, Me.dt750_027.N17c28Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c28(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c28Column), Me.dt750_027.N17c28Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c29() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c29Column), Me.dt750_027.N17c29Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c29Column), value, Me.dt750_027.N17c29Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c29(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c29Column), Me.dt750_027.N17c29Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c30() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c30Column), Me.dt750_027.N17c30Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c30Column), value, Me.dt750_027.N17c30Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c30(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c30Column), Me.dt750_027.N17c30Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c31() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c31Column), Me.dt750_027.N17c31Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c31Column), value, Me.dt750_027.N17c31Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c31(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c31Column), Me.dt750_027.N17c31Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c32() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c32Column), Me.dt750_027.N17c32Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c32Column), value, Me.dt750_027.N17c32Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c32(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c32Column), Me.dt750_027.N17c32Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c33() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c33Column), Me.dt750_027.N17c33Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c33Column), value, Me.dt750_027.N17c33Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c33(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c33Column), Me.dt750_027.N17c33Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c34() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c34Column), Me.dt750_027.N17c34Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c34Column), value, Me.dt750_027.N17c34Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c34(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c34Column), Me.dt750_027.N17c34Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c35() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c35Column), Me.dt750_027.N17c35Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c35Column), value, Me.dt750_027.N17c35Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c35(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c35Column), Me.dt750_027.N17c35Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property NumModRN17_33_35A() As Short
            Get
                Return Me.GetFieldShort(MyBase.Item(Me.dt750_027.NumModRN17_33_35AColumn), Me.dt750_027.NumModRN17_33_35AColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(MyBase.Item(Me.dt750_027.NumModRN17_33_35AColumn), value, Me.dt750_027.NumModRN17_33_35AColumn.ColumnName)
            End Set
        End Property
        
        Public Property N17c36() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c36Column), Me.dt750_027.N17c36Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c36Column), value, Me.dt750_027.N17c36Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c36(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c36Column), Me.dt750_027.N17c36Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c37() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c37Column), Me.dt750_027.N17c37Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c37Column), value, Me.dt750_027.N17c37Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c37(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c37Column), Me.dt750_027.N17c37Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c38() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c38Column), Me.dt750_027.N17c38Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c38Column), value, Me.dt750_027.N17c38Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c38(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c38Column), Me.dt750_027.N17c38Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c39() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c39Column), Me.dt750_027.N17c39Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c39Column), value, Me.dt750_027.N17c39Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c39(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c39Column), Me.dt750_027.N17c39Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c40() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c40Column), Me.dt750_027.N17c40Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c40Column), value, Me.dt750_027.N17c40Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c40(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c40Column), Me.dt750_027.N17c40Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c41() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c41Column), Me.dt750_027.N17c41Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c41Column), value, Me.dt750_027.N17c41Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c41(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c41Column), Me.dt750_027.N17c41Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c42() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c42Column), Me.dt750_027.N17c42Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c42Column), value, Me.dt750_027.N17c42Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c42(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c42Column), Me.dt750_027.N17c42Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c43() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c43Column), Me.dt750_027.N17c43Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17c43Column), value, Me.dt750_027.N17c43Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c43(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N17c43Column), Me.dt750_027.N17c43Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N19c1() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_027.N19c1Column), Me.dt750_027.N19c1Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(MyBase.Item(Me.dt750_027.N19c1Column), value, Me.dt750_027.N19c1Column.ColumnName)
            End Set
        End Property
        
        Public Property N19c2() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N19c2Column), Me.dt750_027.N19c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N19c2Column), value, Me.dt750_027.N19c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N19c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N19c2Column), Me.dt750_027.N19c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N19c3() As String
            Get
                Return Me.GetFieldString(MyBase.Item(Me.dt750_027.N19c3Column), Me.dt750_027.N19c3Column.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(MyBase.Item(Me.dt750_027.N19c3Column), value, Me.dt750_027.N19c3Column.ColumnName)
            End Set
        End Property
        
        Public Property N19c4() As Long
            Get
                Return Me.GetFieldlong(MyBase.Item(Me.dt750_027.N19c4Column), Me.dt750_027.N19c4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(MyBase.Item(Me.dt750_027.N19c4Column), value, Me.dt750_027.N19c4Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        
        Public Property S41TotRit() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S41TotRitColumn), Me.dt750_027.S41TotRitColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S41TotRitColumn), value, Me.dt750_027.S41TotRitColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S41TotRit(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S41TotRitColumn), Me.dt750_027.S41TotRitColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceCredDaRest() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceCredDaRestColumn), Me.dt750_027.DedAceCredDaRestColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceCredDaRestColumn), value, Me.dt750_027.DedAceCredDaRestColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceCredDaRest(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceCredDaRestColumn), Me.dt750_027.DedAceCredDaRestColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceSpettante() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceSpettanteColumn), Me.dt750_027.DedAceSpettanteColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceSpettanteColumn), value, Me.dt750_027.DedAceSpettanteColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceSpettante(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceSpettanteColumn), Me.dt750_027.DedAceSpettanteColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceResDichOld() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceResDichOldColumn), Me.dt750_027.DedAceResDichOldColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceResDichOldColumn), value, Me.dt750_027.DedAceResDichOldColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceResDichOld(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceResDichOldColumn), Me.dt750_027.DedAceResDichOldColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceResPrecDich_F() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.DedAceResPrecDich_FColumn), Me.dt750_027.DedAceResPrecDich_FColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceResPrecDich_FColumn), value, Me.dt750_027.DedAceResPrecDich_FColumn.ColumnName)
            End Set
        End Property

        Public Property DedAceResPrecDich() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceResPrecDichColumn), Me.dt750_027.DedAceResPrecDichColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceResPrecDichColumn), value, Me.dt750_027.DedAceResPrecDichColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceResPrecDich(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceResPrecDichColumn), Me.dt750_027.DedAceResPrecDichColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceRicevuto() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceRicevutoColumn), Me.dt750_027.DedAceRicevutoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceRicevutoColumn), value, Me.dt750_027.DedAceRicevutoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceRicevuto(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceRicevutoColumn), Me.dt750_027.DedAceRicevutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceCompensato() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceCompensatoColumn), Me.dt750_027.DedAceCompensatoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceCompensatoColumn), value, Me.dt750_027.DedAceCompensatoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceCompensato(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceCompensatoColumn), Me.dt750_027.DedAceCompensatoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceAttribuito() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceAttribuitoColumn), Me.dt750_027.DedAceAttribuitoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceAttribuitoColumn), value, Me.dt750_027.DedAceAttribuitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceAttribuito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceAttribuitoColumn), Me.dt750_027.DedAceAttribuitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceCeduto() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceCedutoColumn), Me.dt750_027.DedAceCedutoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceCedutoColumn), value, Me.dt750_027.DedAceCedutoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceCeduto(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceCedutoColumn), Me.dt750_027.DedAceCedutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceRimborso() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceRimborsoColumn), Me.dt750_027.DedAceRimborsoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceRimborsoColumn), value, Me.dt750_027.DedAceRimborsoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceRimborso(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceRimborsoColumn), Me.dt750_027.DedAceRimborsoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceTraspCons() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceTraspConsColumn), Me.dt750_027.DedAceTraspConsColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceTraspConsColumn), value, Me.dt750_027.DedAceTraspConsColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceTraspCons(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceTraspConsColumn), Me.dt750_027.DedAceTraspConsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceResiduo() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceResiduoColumn), Me.dt750_027.DedAceResiduoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceResiduoColumn), value, Me.dt750_027.DedAceResiduoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceResiduo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceResiduoColumn), Me.dt750_027.DedAceResiduoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceRiversato() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceRiversatoColumn), Me.dt750_027.DedAceRiversatoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceRiversatoColumn), value, Me.dt750_027.DedAceRiversatoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceRiversato(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceRiversatoColumn), Me.dt750_027.DedAceRiversatoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Incr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45IncrColumn), Me.dt750_027.S45IncrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45IncrColumn), value, Me.dt750_027.S45IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Incr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45IncrColumn), Me.dt750_027.S45IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Decr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45DecrColumn), Me.dt750_027.S45DecrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45DecrColumn), value, Me.dt750_027.S45DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Decr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45DecrColumn), Me.dt750_027.S45DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Rid() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45RidColumn), Me.dt750_027.S45RidColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45RidColumn), value, Me.dt750_027.S45RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Rid(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45RidColumn), Me.dt750_027.S45RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Diff() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45DiffColumn), Me.dt750_027.S45DiffColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45DiffColumn), value, Me.dt750_027.S45DiffColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Diff(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45DiffColumn), Me.dt750_027.S45DiffColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45PatrNettoCalc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.S45PatrNettoCalcColumn), Me.dt750_027.S45PatrNettoCalcColumn.ColumnName)
            End Get
            Set
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S45PatrNettoCalc della tabella 750_027", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_027.S45PatrNettoCalcColumn), value, Me.dt750_027.S45PatrNettoCalcColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property S45PatrNetto() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45PatrNettoColumn), Me.dt750_027.S45PatrNettoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45PatrNettoColumn), value, Me.dt750_027.S45PatrNettoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45PatrNetto(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45PatrNettoColumn), Me.dt750_027.S45PatrNettoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Flag() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.S45FlagColumn), Me.dt750_027.S45FlagColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45FlagColumn), value, Me.dt750_027.S45FlagColumn.ColumnName)
            End Set
        End Property

        Public Property S45GG() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.S45GGColumn), Me.dt750_027.S45GGColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45GGColumn), value, Me.dt750_027.S45GGColumn.ColumnName)
            End Set
        End Property

        Public Property S45MinImp() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45MinImpColumn), Me.dt750_027.S45MinImpColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45MinImpColumn), value, Me.dt750_027.S45MinImpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45MinImp(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45MinImpColumn), Me.dt750_027.S45MinImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Rend() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45RendColumn), Me.dt750_027.S45RendColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45RendColumn), value, Me.dt750_027.S45RendColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_027
    Inherits DataSetBase

    Partial Public Class _750_027Row
        Inherits DataRowBase

        Public ReadOnly Property S45Rend(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45RendColumn), dt750_027.S45RendColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45DaRV() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45DaRVColumn), dt750_027.S45DaRVColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.S45DaRVColumn), Value, dt750_027.S45DaRVColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45DaRV(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45DaRVColumn), dt750_027.S45DaRVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45TotRendAttr() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45TotRendAttrColumn), dt750_027.S45TotRendAttrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.S45TotRendAttrColumn), Value, dt750_027.S45TotRendAttrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45TotRendAttr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45TotRendAttrColumn), dt750_027.S45TotRendAttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45RendTot() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45RendTotColumn), dt750_027.S45RendTotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.S45RendTotColumn), Value, dt750_027.S45RendTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45RendTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45RendTotColumn), dt750_027.S45RendTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45EccCreIrap() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45EccCreIrapColumn), dt750_027.S45EccCreIrapColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.S45EccCreIrapColumn), Value, dt750_027.S45EccCreIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45EccCreIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45EccCreIrapColumn), dt750_027.S45EccCreIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45EccAttr() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45EccAttrColumn), dt750_027.S45EccAttrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.S45EccAttrColumn), Value, dt750_027.S45EccAttrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45EccAttr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45EccAttrColumn), dt750_027.S45EccAttrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45RecACEInn() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45RecACEInnColumn), dt750_027.S45RecACEInnColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.S45RecACEInnColumn), Value, dt750_027.S45RecACEInnColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45RecACEInn(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S45RecACEInnColumn), dt750_027.S45RecACEInnColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45ParIva() As String
            Get
                Return GetFieldString(Me(dt750_027.S45ParIvaColumn), dt750_027.S45ParIvaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Of String)(Me(dt750_027.S45ParIvaColumn), Value, dt750_027.S45ParIvaColumn.ColumnName)
            End Set
        End Property

        Public Property S46c1() As Short
            Get
                Return GetFieldShort(Me(dt750_027.S46c1Column), dt750_027.S46c1Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                If Not "0|1|2".Contains(Value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S46c1 della tabella 750_027", Value.ToString))
                Else
                    SetField(Of Short)(Me(dt750_027.S46c1Column), Value, dt750_027.S46c1Column.ColumnName)
                End If
            End Set
        End Property

        Public Property S46c2() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c2Column), dt750_027.S46c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.S46c2Column), Value, dt750_027.S46c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S46c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c2Column), dt750_027.S46c2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S46c3() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c3Column), dt750_027.S46c3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.S46c3Column), Value, dt750_027.S46c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S46c3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c3Column), dt750_027.S46c3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S46c4() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c4Column), dt750_027.S46c4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.S46c4Column), Value, dt750_027.S46c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S46c4(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c4Column), dt750_027.S46c4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S46c5() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c5Column), dt750_027.S46c5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.S46c5Column), Value, dt750_027.S46c5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S46c5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c5Column), dt750_027.S46c5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S46c6() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c6Column), dt750_027.S46c6Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.S46c6Column), Value, dt750_027.S46c6Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S46c6(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c6Column), dt750_027.S46c6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S46c7() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c7Column), dt750_027.S46c7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.S46c7Column), Value, dt750_027.S46c7Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S46c7(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c7Column), dt750_027.S46c7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S46c8() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c8Column), dt750_027.S46c8Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.S46c8Column), Value, dt750_027.S46c8Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S46c8(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c8Column), dt750_027.S46c8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S46c9() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c9Column), dt750_027.S46c9Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.S46c9Column), Value, dt750_027.S46c9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S46c9(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c9Column), dt750_027.S46c9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S46c10() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c10Column), dt750_027.S46c10Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.S46c10Column), Value, dt750_027.S46c10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S46c10(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c10Column), dt750_027.S46c10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S46c11() As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c11Column), dt750_027.S46c11Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.S46c11Column), Value, dt750_027.S46c11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S46c11(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.S46c11Column), dt750_027.S46c11Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RJ_DedACE() As Long
            Get
                Return GetFieldlong(Me(dt750_027.RJ_DedACEColumn), dt750_027.RJ_DedACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.RJ_DedACEColumn), Value, dt750_027.RJ_DedACEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RJ_DedACE(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.RJ_DedACEColumn), dt750_027.RJ_DedACEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RF_DedACE() As Long
            Get
                Return GetFieldlong(Me(dt750_027.RF_DedACEColumn), dt750_027.RF_DedACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.RF_DedACEColumn), Value, dt750_027.RF_DedACEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RF_DedACE(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.RF_DedACEColumn), dt750_027.RF_DedACEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RG_DedACE() As Long
            Get
                Return GetFieldlong(Me(dt750_027.RG_DedACEColumn), dt750_027.RG_DedACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.RG_DedACEColumn), Value, dt750_027.RG_DedACEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RG_DedACE(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.RG_DedACEColumn), dt750_027.RG_DedACEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RH_DedACE() As Long
            Get
                Return GetFieldlong(Me(dt750_027.RH_DedACEColumn), dt750_027.RH_DedACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.RH_DedACEColumn), Value, dt750_027.RH_DedACEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RH_DedACE(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.RH_DedACEColumn), dt750_027.RH_DedACEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RD_DedACE() As Long
            Get
                Return GetFieldlong(Me(dt750_027.RD_DedACEColumn), dt750_027.RD_DedACEColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dt750_027.RD_DedACEColumn), Value, dt750_027.RD_DedACEColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RD_DedACE(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_027.RD_DedACEColumn), dt750_027.RD_DedACEColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property R2_QuaRifEst() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_027.R2_QuaRifEstColumn), Me.dt750_027.R2_QuaRifEstColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6|7|8".Contains(value.ToString())=false) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R2_QuaRifEst della tabella 750_027", value.ToString))
                Else
                    Me.SetField(Me.Item(Me.dt750_027.R2_QuaRifEstColumn), value, Me.dt750_027.R2_QuaRifEstColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property R3_Anno() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.R3_AnnoColumn), Me.dt750_027.R3_AnnoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R3_AnnoColumn), value, Me.dt750_027.R3_AnnoColumn.ColumnName)
            End Set
        End Property
        
        Public Property R3_CodEst() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.R3_CodEstColumn), Me.dt750_027.R3_CodEstColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R3_CodEstColumn), value, Me.dt750_027.R3_CodEstColumn.ColumnName)
            End Set
        End Property
        
        Public Property R3_RedEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R3_RedEstColumn), Me.dt750_027.R3_RedEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R3_RedEstColumn), value, Me.dt750_027.R3_RedEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_RedEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R3_RedEstColumn), Me.dt750_027.R3_RedEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_ImpEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R3_ImpEstColumn), Me.dt750_027.R3_ImpEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R3_ImpEstColumn), value, Me.dt750_027.R3_ImpEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R3_ImpEstColumn), Me.dt750_027.R3_ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_FigEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R3_FigEstColumn), Me.dt750_027.R3_FigEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R3_FigEstColumn), value, Me.dt750_027.R3_FigEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_FigEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R3_FigEstColumn), Me.dt750_027.R3_FigEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_ImpFig() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R3_ImpFigColumn), Me.dt750_027.R3_ImpFigColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R3_ImpFigColumn), value, Me.dt750_027.R3_ImpFigColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R3_ImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R3_ImpFigColumn), Me.dt750_027.R3_ImpFigColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R3_QuaRifEst() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_027.R3_QuaRifEstColumn), Me.dt750_027.R3_QuaRifEstColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6|7|8".Contains(value.ToString())=false) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R3_QuaRifEst della tabella 750_027", value.ToString))
                Else
                    Me.SetField(Me.Item(Me.dt750_027.R3_QuaRifEstColumn), value, Me.dt750_027.R3_QuaRifEstColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property R4_Anno() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.R4_AnnoColumn), Me.dt750_027.R4_AnnoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R4_AnnoColumn), value, Me.dt750_027.R4_AnnoColumn.ColumnName)
            End Set
        End Property
        
        Public Property R4_CodEst() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.R4_CodEstColumn), Me.dt750_027.R4_CodEstColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R4_CodEstColumn), value, Me.dt750_027.R4_CodEstColumn.ColumnName)
            End Set
        End Property
        
        Public Property R4_RedEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R4_RedEstColumn), Me.dt750_027.R4_RedEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R4_RedEstColumn), value, Me.dt750_027.R4_RedEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_RedEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R4_RedEstColumn), Me.dt750_027.R4_RedEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_ImpEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R4_ImpEstColumn), Me.dt750_027.R4_ImpEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R4_ImpEstColumn), value, Me.dt750_027.R4_ImpEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_ImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R4_ImpEstColumn), Me.dt750_027.R4_ImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_FigEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R4_FigEstColumn), Me.dt750_027.R4_FigEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R4_FigEstColumn), value, Me.dt750_027.R4_FigEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_FigEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R4_FigEstColumn), Me.dt750_027.R4_FigEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_ImpFig() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R4_ImpFigColumn), Me.dt750_027.R4_ImpFigColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R4_ImpFigColumn), value, Me.dt750_027.R4_ImpFigColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R4_ImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R4_ImpFigColumn), Me.dt750_027.R4_ImpFigColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R4_QuaRifEst() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_027.R4_QuaRifEstColumn), Me.dt750_027.R4_QuaRifEstColumn.ColumnName)
            End Get
            Set
                If ("0|1|2|3|4|5|6|7|8".Contains(value.ToString())=false) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R4_QuaRifEst della tabella 750_027", value.ToString))
                Else
                    Me.SetField(Me.Item(Me.dt750_027.R4_QuaRifEstColumn), value, Me.dt750_027.R4_QuaRifEstColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property TotRedEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TotRedEstColumn), Me.dt750_027.TotRedEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.TotRedEstColumn), value, Me.dt750_027.TotRedEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotRedEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TotRedEstColumn), Me.dt750_027.TotRedEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotImpEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TotImpEstColumn), Me.dt750_027.TotImpEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.TotImpEstColumn), value, Me.dt750_027.TotImpEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotImpEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TotImpEstColumn), Me.dt750_027.TotImpEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotFigEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TotFigEstColumn), Me.dt750_027.TotFigEstColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.TotFigEstColumn), value, Me.dt750_027.TotFigEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotFigEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TotFigEstColumn), Me.dt750_027.TotFigEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotImpFig() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TotImpFigColumn), Me.dt750_027.TotImpFigColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.TotImpFigColumn), value, Me.dt750_027.TotImpFigColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.TotImpFigColumn), Me.dt750_027.TotImpFigColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RipRM() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_027.RipRMColumn), Me.dt750_027.RipRMColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.RipRMColumn), value, Me.dt750_027.RipRMColumn.ColumnName)
            End Set
        End Property
        
        Public Property R1_CodFisCont() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.R1_CodFisContColumn), Me.dt750_027.R1_CodFisContColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R1_CodFisContColumn), value, Me.dt750_027.R1_CodFisContColumn.ColumnName)
            End Set
        End Property
        
        Public Property R1_Denom1() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.R1_Denom1Column), Me.dt750_027.R1_Denom1Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R1_Denom1Column), value, Me.dt750_027.R1_Denom1Column.ColumnName)
            End Set
        End Property
        
        Public Property R1_SoggNoRes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_027.R1_SoggNoResColumn), Me.dt750_027.R1_SoggNoResColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R1_SoggNoResColumn), value, Me.dt750_027.R1_SoggNoResColumn.ColumnName)
            End Set
        End Property
        
        Public Property R1_Reddito() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R1_RedditoColumn), Me.dt750_027.R1_RedditoColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R1_RedditoColumn), value, Me.dt750_027.R1_RedditoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R1_Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R1_RedditoColumn), Me.dt750_027.R1_RedditoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R1_ImpEstCorr() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R1_ImpEstCorrColumn), Me.dt750_027.R1_ImpEstCorrColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R1_ImpEstCorrColumn), value, Me.dt750_027.R1_ImpEstCorrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property R1_ImpEstCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R1_ImpEstCorrColumn), Me.dt750_027.R1_ImpEstCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property R1_ImpEstPrec() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_027.R1_ImpEstPrecColumn), Me.dt750_027.R1_ImpEstPrecColumn.ColumnName, false)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_027.R1_ImpEstPrecColumn), value, Me.dt750_027.R1_ImpEstPrecColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property R1_ImpEstPrec(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R1_ImpEstPrecColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R1_ImpEstPrecColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R1_ImpEstPrecColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R1_UtiDistr() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R1_UtiDistrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R1_UtiDistrColumn.ColumnName, False)
                Me(Me.dt750_027.R1_UtiDistrColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R1_UtiDistrColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R1_UtiDistrColumn.ColumnName)
                Me(Me.dt750_027.R1_UtiDistrColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R1_UtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R1_UtiDistrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R1_UtiDistrColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R1_UtiDistrColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R1_Imposta() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R1_ImpostaColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R1_ImpostaColumn.ColumnName, False)
                Me(Me.dt750_027.R1_ImpostaColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R1_ImpostaColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R1_ImpostaColumn.ColumnName)
                Me(Me.dt750_027.R1_ImpostaColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R1_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R1_ImpostaColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R1_ImpostaColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R1_ImpostaColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R1_QuaRif() As Short
            Get
                Dim value As Object = Me(Me.dt750_027.R1_QuaRifColumn)
                Dim fd As Short = MyBase.GetFieldShort(value, Me.dt750_027.R1_QuaRifColumn.ColumnName)
                Me(Me.dt750_027.R1_QuaRifColumn) = value
                Return fd
            End Get
            Set
                If Not "0|1|2|3|4|5|6|7|8".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R1_QuaRif della tabella 750_027", value.ToString))
                else
                    Dim fieldValue As Object = Me(Me.dt750_027.R1_QuaRifColumn)
                    MyBase.SetField(fieldValue, value, Me.dt750_027.R1_QuaRifColumn.ColumnName)
                    Me(Me.dt750_027.R1_QuaRifColumn) = fieldValue
                end If
            End Set
        End Property
        
        Public Property R2_CodFisCont() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R2_CodFisContColumn)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R2_CodFisContColumn.ColumnName)
                Me(Me.dt750_027.R2_CodFisContColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R2_CodFisContColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R2_CodFisContColumn.ColumnName)
                Me(Me.dt750_027.R2_CodFisContColumn) = fieldValue
            End Set
        End Property
        
        Public Property R2_Denom1() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R2_Denom1Column)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R2_Denom1Column.ColumnName)
                Me(Me.dt750_027.R2_Denom1Column) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R2_Denom1Column)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R2_Denom1Column.ColumnName)
                Me(Me.dt750_027.R2_Denom1Column) = fieldValue
            End Set
        End Property
        
        Public Property R2_SoggNoRes() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R2_SoggNoResColumn)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R2_SoggNoResColumn.ColumnName)
                Me(Me.dt750_027.R2_SoggNoResColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R2_SoggNoResColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R2_SoggNoResColumn.ColumnName)
                Me(Me.dt750_027.R2_SoggNoResColumn) = fieldValue
            End Set
        End Property
        
        Public Property R2_Reddito() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_RedditoColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_RedditoColumn.ColumnName, False)
                Me(Me.dt750_027.R2_RedditoColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R2_RedditoColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R2_RedditoColumn.ColumnName)
                Me(Me.dt750_027.R2_RedditoColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R2_Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_RedditoColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_RedditoColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R2_RedditoColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R2_ImpEstCorr() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_ImpEstCorrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_ImpEstCorrColumn.ColumnName, False)
                Me(Me.dt750_027.R2_ImpEstCorrColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R2_ImpEstCorrColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R2_ImpEstCorrColumn.ColumnName)
                Me(Me.dt750_027.R2_ImpEstCorrColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R2_ImpEstCorr(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_ImpEstCorrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_ImpEstCorrColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R2_ImpEstCorrColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R2_ImpEstPrec() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_ImpEstPrecColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_ImpEstPrecColumn.ColumnName, False)
                Me(Me.dt750_027.R2_ImpEstPrecColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R2_ImpEstPrecColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R2_ImpEstPrecColumn.ColumnName)
                Me(Me.dt750_027.R2_ImpEstPrecColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R2_ImpEstPrec(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_ImpEstPrecColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_ImpEstPrecColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R2_ImpEstPrecColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R2_UtiDistr() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_UtiDistrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_UtiDistrColumn.ColumnName, False)
                Me(Me.dt750_027.R2_UtiDistrColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R2_UtiDistrColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R2_UtiDistrColumn.ColumnName)
                Me(Me.dt750_027.R2_UtiDistrColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R2_UtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_UtiDistrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_UtiDistrColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R2_UtiDistrColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R2_Imposta() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_ImpostaColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_ImpostaColumn.ColumnName, False)
                Me(Me.dt750_027.R2_ImpostaColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R2_ImpostaColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R2_ImpostaColumn.ColumnName)
                Me(Me.dt750_027.R2_ImpostaColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R2_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R2_ImpostaColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R2_ImpostaColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R2_ImpostaColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R2_QuaRif() As Short
            Get
                Dim value As Object = Me(Me.dt750_027.R2_QuaRifColumn)
                Dim fd As Short = MyBase.GetFieldShort(value, Me.dt750_027.R2_QuaRifColumn.ColumnName)
                Me(Me.dt750_027.R2_QuaRifColumn) = value
                Return fd
            End Get
            Set
                If Not "0|1|2|3|4|5|6|7|8".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R2_QuaRif della tabella 750_027", value.ToString))
                else
                    Dim fieldValue As Object = Me(Me.dt750_027.R2_QuaRifColumn)
                    MyBase.SetField(fieldValue, value, Me.dt750_027.R2_QuaRifColumn.ColumnName)
                    Me(Me.dt750_027.R2_QuaRifColumn) = fieldValue
                end If
            End Set
        End Property
        
        Public Property R3_CodFisCont() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R3_CodFisContColumn)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R3_CodFisContColumn.ColumnName)
                Me(Me.dt750_027.R3_CodFisContColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R3_CodFisContColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R3_CodFisContColumn.ColumnName)
                Me(Me.dt750_027.R3_CodFisContColumn) = fieldValue
            End Set
        End Property
        
        Public Property R3_Denom1() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R3_Denom1Column)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R3_Denom1Column.ColumnName)
                Me(Me.dt750_027.R3_Denom1Column) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R3_Denom1Column)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R3_Denom1Column.ColumnName)
                Me(Me.dt750_027.R3_Denom1Column) = fieldValue
            End Set
        End Property
        
        Public Property R3_SoggNoRes() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R3_SoggNoResColumn)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R3_SoggNoResColumn.ColumnName)
                Me(Me.dt750_027.R3_SoggNoResColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R3_SoggNoResColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R3_SoggNoResColumn.ColumnName)
                Me(Me.dt750_027.R3_SoggNoResColumn) = fieldValue
            End Set
        End Property
        
        Public Property R3_Reddito() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_RedditoColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_RedditoColumn.ColumnName, False)
                Me(Me.dt750_027.R3_RedditoColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R3_RedditoColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R3_RedditoColumn.ColumnName)
                Me(Me.dt750_027.R3_RedditoColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R3_Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_RedditoColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_RedditoColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R3_RedditoColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R3_ImpEstCorr() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_ImpEstCorrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_ImpEstCorrColumn.ColumnName, False)
                Me(Me.dt750_027.R3_ImpEstCorrColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R3_ImpEstCorrColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R3_ImpEstCorrColumn.ColumnName)
                Me(Me.dt750_027.R3_ImpEstCorrColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R3_ImpEstCorr(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_ImpEstCorrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_ImpEstCorrColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R3_ImpEstCorrColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R3_ImpEstPrec() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_ImpEstPrecColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_ImpEstPrecColumn.ColumnName, False)
                Me(Me.dt750_027.R3_ImpEstPrecColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R3_ImpEstPrecColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R3_ImpEstPrecColumn.ColumnName)
                Me(Me.dt750_027.R3_ImpEstPrecColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R3_ImpEstPrec(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_ImpEstPrecColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_ImpEstPrecColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R3_ImpEstPrecColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R3_UtiDistr() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_UtiDistrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_UtiDistrColumn.ColumnName, False)
                Me(Me.dt750_027.R3_UtiDistrColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R3_UtiDistrColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R3_UtiDistrColumn.ColumnName)
                Me(Me.dt750_027.R3_UtiDistrColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R3_UtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_UtiDistrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_UtiDistrColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R3_UtiDistrColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R3_Imposta() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_ImpostaColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_ImpostaColumn.ColumnName, False)
                Me(Me.dt750_027.R3_ImpostaColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R3_ImpostaColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R3_ImpostaColumn.ColumnName)
                Me(Me.dt750_027.R3_ImpostaColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R3_Imposta(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R3_ImpostaColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R3_ImpostaColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R3_ImpostaColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R3_QuaRif() As Short
            Get
                Dim value As Object = Me(Me.dt750_027.R3_QuaRifColumn)
                Dim fd As Short = MyBase.GetFieldShort(value, Me.dt750_027.R3_QuaRifColumn.ColumnName)
                Me(Me.dt750_027.R3_QuaRifColumn) = value
                Return fd
            End Get
            Set
                If Not "0|1|2|3|4|5|6|7|8".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna R3_QuaRif della tabella 750_027", value.ToString))
                else
                    Dim fieldValue As Object = Me(Me.dt750_027.R3_QuaRifColumn)
                    MyBase.SetField(fieldValue, value, Me.dt750_027.R3_QuaRifColumn.ColumnName)
                    Me(Me.dt750_027.R3_QuaRifColumn) = fieldValue
                end If
            End Set
        End Property
        
        Public Property R4_CodFisCont() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R4_CodFisContColumn)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R4_CodFisContColumn.ColumnName)
                Me(Me.dt750_027.R4_CodFisContColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R4_CodFisContColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R4_CodFisContColumn.ColumnName)
                Me(Me.dt750_027.R4_CodFisContColumn) = fieldValue
            End Set
        End Property
        
        Public Property R4_Denom1() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R4_Denom1Column)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R4_Denom1Column.ColumnName)
                Me(Me.dt750_027.R4_Denom1Column) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R4_Denom1Column)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R4_Denom1Column.ColumnName)
                Me(Me.dt750_027.R4_Denom1Column) = fieldValue
            End Set
        End Property
        
        Public Property R4_SoggNoRes() As String
            Get
                Dim value As Object = Me(Me.dt750_027.R4_SoggNoResColumn)
                Dim fd As String = MyBase.GetFieldString(value, Me.dt750_027.R4_SoggNoResColumn.ColumnName)
                Me(Me.dt750_027.R4_SoggNoResColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R4_SoggNoResColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R4_SoggNoResColumn.ColumnName)
                Me(Me.dt750_027.R4_SoggNoResColumn) = fieldValue
            End Set
        End Property
        
        Public Property R4_Reddito() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R4_RedditoColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R4_RedditoColumn.ColumnName, False)
                Me(Me.dt750_027.R4_RedditoColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R4_RedditoColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R4_RedditoColumn.ColumnName)
                Me(Me.dt750_027.R4_RedditoColumn) = fieldValue
            End Set
        End Property
        
        Public ReadOnly Property R4_Reddito(ByVal bolNegative As Boolean) As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R4_RedditoColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R4_RedditoColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.R4_RedditoColumn) = value
                Return fd
            End Get
        End Property
        
        Public Property R4_ImpEstCorr() As Long
            Get
                Dim value As Object = Me(Me.dt750_027.R4_ImpEstCorrColumn)
                Dim fd As Long = MyBase.GetFieldlong(value, Me.dt750_027.R4_ImpEstCorrColumn.ColumnName, False)
                Me(Me.dt750_027.R4_ImpEstCorrColumn) = value
                Return fd
            End Get
            Set
                Dim fieldValue As Object = Me(Me.dt750_027.R4_ImpEstCorrColumn)
                MyBase.SetField(fieldValue, value, Me.dt750_027.R4_ImpEstCorrColumn.ColumnName)
                Me(Me.dt750_027.R4_ImpEstCorrColumn) = fieldValue
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property S45EccAttr_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45EccAttr_IresColumn), Me.dt750_027.S45EccAttr_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45EccAttr_IresColumn), value, Me.dt750_027.S45EccAttr_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S45EccAttr_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45EccAttr_IresColumn), Me.dt750_027.S45EccAttr_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RJ_DedACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RJ_DedACE_IresColumn), Me.dt750_027.RJ_DedACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.RJ_DedACE_IresColumn), value, Me.dt750_027.RJ_DedACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RJ_DedACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RJ_DedACE_IresColumn), Me.dt750_027.RJ_DedACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RF_DedACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RF_DedACE_IresColumn), Me.dt750_027.RF_DedACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.RF_DedACE_IresColumn), value, Me.dt750_027.RF_DedACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RF_DedACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RF_DedACE_IresColumn), Me.dt750_027.RF_DedACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RG_DedACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RG_DedACE_IresColumn), Me.dt750_027.RG_DedACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.RG_DedACE_IresColumn), value, Me.dt750_027.RG_DedACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RG_DedACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RG_DedACE_IresColumn), Me.dt750_027.RG_DedACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RH_DedACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RH_DedACE_IresColumn), Me.dt750_027.RH_DedACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.RH_DedACE_IresColumn), value, Me.dt750_027.RH_DedACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RH_DedACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RH_DedACE_IresColumn), Me.dt750_027.RH_DedACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RD_DedACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RD_DedACE_IresColumn), Me.dt750_027.RD_DedACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.RD_DedACE_IresColumn), value, Me.dt750_027.RD_DedACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RD_DedACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RD_DedACE_IresColumn), Me.dt750_027.RD_DedACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RJ_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RJ_ACE_IresColumn), Me.dt750_027.RJ_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.RJ_ACE_IresColumn), value, Me.dt750_027.RJ_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RJ_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RJ_ACE_IresColumn), Me.dt750_027.RJ_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RF_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RF_ACE_IresColumn), Me.dt750_027.RF_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.RF_ACE_IresColumn), value, Me.dt750_027.RF_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RF_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RF_ACE_IresColumn), Me.dt750_027.RF_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RG_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RG_ACE_IresColumn), Me.dt750_027.RG_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.RG_ACE_IresColumn), value, Me.dt750_027.RG_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RG_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RG_ACE_IresColumn), Me.dt750_027.RG_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RH_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RH_ACE_IresColumn), Me.dt750_027.RH_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.RH_ACE_IresColumn), value, Me.dt750_027.RH_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RH_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RH_ACE_IresColumn), Me.dt750_027.RH_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RD_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RD_ACE_IresColumn), Me.dt750_027.RD_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.RD_ACE_IresColumn), value, Me.dt750_027.RD_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RD_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.RD_ACE_IresColumn), Me.dt750_027.RD_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotUtil_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotUtil_IresColumn), Me.dt750_027.TotUtil_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.TotUtil_IresColumn), value, Me.dt750_027.TotUtil_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotUtil_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.TotUtil_IresColumn), Me.dt750_027.TotUtil_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Residuo_ACE_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Residuo_ACE_IresColumn), Me.dt750_027.Residuo_ACE_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.Residuo_ACE_IresColumn), value, Me.dt750_027.Residuo_ACE_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Residuo_ACE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.Residuo_ACE_IresColumn), Me.dt750_027.Residuo_ACE_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S11_Provenienza() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.S11_ProvenienzaColumn), Me.dt750_027.S11_ProvenienzaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S11_ProvenienzaColumn), value, Me.dt750_027.S11_ProvenienzaColumn.ColumnName)
            End Set
        End Property
        
        Public Property N1NoAde_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N1NoAde_IresColumn), Me.dt750_027.N1NoAde_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N1NoAde_IresColumn), value, Me.dt750_027.N1NoAde_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1NoAde_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N1NoAde_IresColumn), Me.dt750_027.N1NoAde_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2NoAde_Ires() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N2NoAde_IresColumn), Me.dt750_027.N2NoAde_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N2NoAde_IresColumn), value, Me.dt750_027.N2NoAde_IresColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2NoAde_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N2NoAde_IresColumn), Me.dt750_027.N2NoAde_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N8DaRH() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N8DaRHColumn), Me.dt750_027.N8DaRHColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N8DaRHColumn), value, Me.dt750_027.N8DaRHColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N8DaRH(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N8DaRHColumn), Me.dt750_027.N8DaRHColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S41TotRitRG() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S41TotRitRGColumn), Me.dt750_027.S41TotRitRGColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S41TotRitRGColumn), value, Me.dt750_027.S41TotRitRGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S41TotRitRG(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S41TotRitRGColumn), Me.dt750_027.S41TotRitRGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S41TotRitRD() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S41TotRitRDColumn), Me.dt750_027.S41TotRitRDColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S41TotRitRDColumn), value, Me.dt750_027.S41TotRitRDColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S41TotRitRD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S41TotRitRDColumn), Me.dt750_027.S41TotRitRDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1DaRF() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N1DaRFColumn), Me.dt750_027.N1DaRFColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N1DaRFColumn), value, Me.dt750_027.N1DaRFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1DaRF(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N1DaRFColumn), Me.dt750_027.N1DaRFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2DaRG() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N2DaRGColumn), Me.dt750_027.N2DaRGColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N2DaRGColumn), value, Me.dt750_027.N2DaRGColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2DaRG(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N2DaRGColumn), Me.dt750_027.N2DaRGColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N5DaRD() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N5DaRDColumn), Me.dt750_027.N5DaRDColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.N5DaRDColumn), value, Me.dt750_027.N5DaRDColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N5DaRD(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.N5DaRDColumn), Me.dt750_027.N5DaRDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property N21_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N21_IresColumn), Me.dt750_027.N21_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N21_IresColumn), value, Me.dt750_027.N21_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N21_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N21_IresColumn), Me.dt750_027.N21_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RF_Z_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_Z_IresColumn), Me.dt750_027.RF_Z_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.RF_Z_IresColumn), value, Me.dt750_027.RF_Z_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RF_Z_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RF_Z_IresColumn), Me.dt750_027.RF_Z_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RG_Z_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_Z_IresColumn), Me.dt750_027.RG_Z_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.RG_Z_IresColumn), value, Me.dt750_027.RG_Z_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RG_Z_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RG_Z_IresColumn), Me.dt750_027.RG_Z_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RH11_Z_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH11_Z_IresColumn), Me.dt750_027.RH11_Z_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.RH11_Z_IresColumn), value, Me.dt750_027.RH11_Z_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RH11_Z_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.RH11_Z_IresColumn), Me.dt750_027.RH11_Z_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N8DaRH_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N8DaRH_IresColumn), Me.dt750_027.N8DaRH_IresColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N8DaRH_IresColumn), value, Me.dt750_027.N8DaRH_IresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N8DaRH_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N8DaRH_IresColumn), Me.dt750_027.N8DaRH_IresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CalcN13() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.CalcN13Column), Me.dt750_027.CalcN13Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of Short)(MyBase.Item(Me.dt750_027.CalcN13Column), value, Me.dt750_027.CalcN13Column.ColumnName)
            End Set
        End Property

        Public Property CalcN14DiPeriodo() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.CalcN14DiPeriodoColumn), Me.dt750_027.CalcN14DiPeriodoColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of Short)(MyBase.Item(Me.dt750_027.CalcN14DiPeriodoColumn), value, Me.dt750_027.CalcN14DiPeriodoColumn.ColumnName)
            End Set
        End Property

        Public Property CalcN14Piena() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.CalcN14PienaColumn), Me.dt750_027.CalcN14PienaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of Short)(MyBase.Item(Me.dt750_027.CalcN14PienaColumn), value, Me.dt750_027.CalcN14PienaColumn.ColumnName)
            End Set
        End Property

        Public Property CalcN14LavAut() As Short
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dt750_027.CalcN14LavAutColumn), Me.dt750_027.CalcN14LavAutColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Of Short)(MyBase.Item(Me.dt750_027.CalcN14LavAutColumn), value, Me.dt750_027.CalcN14LavAutColumn.ColumnName)
            End Set
        End Property

        Public Property N19c1_2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_027.N19c1_2Column), Me.dt750_027.N19c1_2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_027.N19c1_2Column), value, Me.dt750_027.N19c1_2Column.ColumnName)
            End Set
        End Property

        Public Property N19c2_2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N19c2_2Column), Me.dt750_027.N19c2_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N19c2_2Column), value, Me.dt750_027.N19c2_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N19c2_2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N19c2_2Column), Me.dt750_027.N19c2_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N19c3_2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_027.N19c3_2Column), Me.dt750_027.N19c3_2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_027.N19c3_2Column), value, Me.dt750_027.N19c3_2Column.ColumnName)
            End Set
        End Property

        Public Property N19c4_2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N19c4_2Column), Me.dt750_027.N19c4_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N19c4_2Column), value, Me.dt750_027.N19c4_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N19c4_2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N19c4_2Column), Me.dt750_027.N19c4_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N19c5_2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_027.N19c5_2Column), Me.dt750_027.N19c5_2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_027.N19c5_2Column), value, Me.dt750_027.N19c5_2Column.ColumnName)
            End Set
        End Property

        Public Property N19c6_2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N19c6_2Column), Me.dt750_027.N19c6_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N19c6_2Column), value, Me.dt750_027.N19c6_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N19c6_2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N19c6_2Column), Me.dt750_027.N19c6_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N20c1_2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_027.N20c1_2Column), Me.dt750_027.N20c1_2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_027.N20c1_2Column), value, Me.dt750_027.N20c1_2Column.ColumnName)
            End Set
        End Property

        Public Property N20c2_2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N20c2_2Column), Me.dt750_027.N20c2_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N20c2_2Column), value, Me.dt750_027.N20c2_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N20c2_2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N20c2_2Column), Me.dt750_027.N20c2_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N20c3_2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_027.N20c3_2Column), Me.dt750_027.N20c3_2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_027.N20c3_2Column), value, Me.dt750_027.N20c3_2Column.ColumnName)
            End Set
        End Property

        Public Property N20c4_2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N20c4_2Column), Me.dt750_027.N20c4_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N20c4_2Column), value, Me.dt750_027.N20c4_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N20c4_2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N20c4_2Column), Me.dt750_027.N20c4_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N20c5_2() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dt750_027.N20c5_2Column), Me.dt750_027.N20c5_2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Of String)(MyBase.Item(Me.dt750_027.N20c5_2Column), value, Me.dt750_027.N20c5_2Column.ColumnName)
            End Set
        End Property

        Public Property N20c6_2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N20c6_2Column), Me.dt750_027.N20c6_2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N20c6_2Column), value, Me.dt750_027.N20c6_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N20c6_2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N20c6_2Column), Me.dt750_027.N20c6_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16SommeTra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16SommeTraColumn), Me.dt750_027.N16SommeTraColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N16SommeTraColumn), value, Me.dt750_027.N16SommeTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16SommeTra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16SommeTraColumn), Me.dt750_027.N16SommeTraColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16ContrTra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16ContrTraColumn), Me.dt750_027.N16ContrTraColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N16ContrTraColumn), value, Me.dt750_027.N16ContrTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16ContrTra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16ContrTraColumn), Me.dt750_027.N16ContrTraColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16IndenTra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16IndenTraColumn), Me.dt750_027.N16IndenTraColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N16IndenTraColumn), value, Me.dt750_027.N16IndenTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16IndenTra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16IndenTraColumn), Me.dt750_027.N16IndenTraColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16EnasarcoTra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16EnasarcoTraColumn), Me.dt750_027.N16EnasarcoTraColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N16EnasarcoTraColumn), value, Me.dt750_027.N16EnasarcoTraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16EnasarcoTra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16EnasarcoTraColumn), Me.dt750_027.N16EnasarcoTraColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N16c1Tra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16c1TraColumn), Me.dt750_027.N16c1TraColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N16c1TraColumn), value, Me.dt750_027.N16c1TraColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N16c1Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N16c1TraColumn), Me.dt750_027.N16c1TraColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17MutuiAgrTra() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dt750_027.N17MutuiAgrTraColumn), Me.dt750_027.N17MutuiAgrTraColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dt750_027.N17MutuiAgrTraColumn), value, Me.dt750_027.N17MutuiAgrTraColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class ds750_027
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property N17MutuiAgrTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiAgrTraColumn), Me.dt750_027.N17MutuiAgrTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiAgrNewTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiAgrNewTraColumn), Me.dt750_027.N17MutuiAgrNewTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17MutuiAgrNewTraColumn), value, Me.dt750_027.N17MutuiAgrNewTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiAgrNewTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiAgrNewTraColumn), Me.dt750_027.N17MutuiAgrNewTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiImmTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiImmTraColumn), Me.dt750_027.N17MutuiImmTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17MutuiImmTraColumn), value, Me.dt750_027.N17MutuiImmTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiImmTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiImmTraColumn), Me.dt750_027.N17MutuiImmTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17MutuiManTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiManTraColumn), Me.dt750_027.N17MutuiManTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17MutuiManTraColumn), value, Me.dt750_027.N17MutuiManTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17MutuiManTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17MutuiManTraColumn), Me.dt750_027.N17MutuiManTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17SpeseTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17SpeseTraColumn), Me.dt750_027.N17SpeseTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17SpeseTraColumn), value, Me.dt750_027.N17SpeseTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17SpeseTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17SpeseTraColumn), Me.dt750_027.N17SpeseTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogStudioTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogStudioTraColumn), Me.dt750_027.N17ErogStudioTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogStudioTraColumn), value, Me.dt750_027.N17ErogStudioTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogStudioTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogStudioTraColumn), Me.dt750_027.N17ErogStudioTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogSpettTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogSpettTraColumn), Me.dt750_027.N17ErogSpettTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogSpettTraColumn), value, Me.dt750_027.N17ErogSpettTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogSpettTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogSpettTraColumn), Me.dt750_027.N17ErogSpettTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogMusicTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogMusicTraColumn), Me.dt750_027.N17ErogMusicTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogMusicTraColumn), value, Me.dt750_027.N17ErogMusicTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogMusicTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogMusicTraColumn), Me.dt750_027.N17ErogMusicTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogSoccTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogSoccTraColumn), Me.dt750_027.N17ErogSoccTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogSoccTraColumn), value, Me.dt750_027.N17ErogSoccTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogSoccTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogSoccTraColumn), Me.dt750_027.N17ErogSoccTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogVeneziaTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogVeneziaTraColumn), Me.dt750_027.N17ErogVeneziaTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogVeneziaTraColumn), value, Me.dt750_027.N17ErogVeneziaTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogVeneziaTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogVeneziaTraColumn), Me.dt750_027.N17ErogVeneziaTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogCalamStraTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogCalamStraTraColumn), Me.dt750_027.N17ErogCalamStraTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogCalamStraTraColumn), value, Me.dt750_027.N17ErogCalamStraTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogCalamStraTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogCalamStraTraColumn), Me.dt750_027.N17ErogCalamStraTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17AltriOneriTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17AltriOneriTraColumn), Me.dt750_027.N17AltriOneriTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17AltriOneriTraColumn), value, Me.dt750_027.N17AltriOneriTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17AltriOneriTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17AltriOneriTraColumn), Me.dt750_027.N17AltriOneriTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c10Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c10TraColumn), Me.dt750_027.N17c10TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c10TraColumn), value, Me.dt750_027.N17c10TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c10Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c10TraColumn), Me.dt750_027.N17c10TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c20Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c20TraColumn), Me.dt750_027.N17c20TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c20TraColumn), value, Me.dt750_027.N17c20TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c20Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c20TraColumn), Me.dt750_027.N17c20TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c21Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c21TraColumn), Me.dt750_027.N17c21TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c21TraColumn), value, Me.dt750_027.N17c21TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c21Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c21TraColumn), Me.dt750_027.N17c21TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c22Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c22TraColumn), Me.dt750_027.N17c22TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c22TraColumn), value, Me.dt750_027.N17c22TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c22Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c22TraColumn), Me.dt750_027.N17c22TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c23Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c23TraColumn), Me.dt750_027.N17c23TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c23TraColumn), value, Me.dt750_027.N17c23TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c23Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c23TraColumn), Me.dt750_027.N17c23TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17c26Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c26TraColumn), Me.dt750_027.N17c26TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17c26TraColumn), value, Me.dt750_027.N17c26TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17c26Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17c26TraColumn), Me.dt750_027.N17c26TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogONLUSTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogONLUSTraColumn), Me.dt750_027.N17ErogONLUSTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogONLUSTraColumn), value, Me.dt750_027.N17ErogONLUSTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogONLUSTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogONLUSTraColumn), Me.dt750_027.N17ErogONLUSTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N17ErogOVTra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogOVTraColumn), Me.dt750_027.N17ErogOVTraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N17ErogOVTraColumn), value, Me.dt750_027.N17ErogOVTraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N17ErogOVTra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N17ErogOVTraColumn), Me.dt750_027.N17ErogOVTraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c7Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c7TraColumn), Me.dt750_027.N18c7TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N18c7TraColumn), value, Me.dt750_027.N18c7TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c7Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N18c7TraColumn), Me.dt750_027.N18c7TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N23Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N23TraColumn), Me.dt750_027.N23TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N23TraColumn), value, Me.dt750_027.N23TraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N23Tra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N23TraColumn), Me.dt750_027.N23TraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N24Tra() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_027.N24TraColumn), Me.dt750_027.N24TraColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_027.N24TraColumn), value, Me.dt750_027.N24TraColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property AnnoPrec2_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec2_ProvColumn
                valore = Me(colonna)
                AnnoPrec2_Prov = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec2_Comuni() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec2_ComuniColumn
                valore = Me(colonna)
                AnnoPrec2_Comuni = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec2_ComuniColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec2_Comuni(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec2_ComuniColumn
                valore = Me(colonna)
                AnnoPrec2_Comuni = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_GG() As Short
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_GGColumn
                valore = Me(colonna)
                AnnoPrec_GG = GetFieldshort(valore, colonna.ColumnName)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_GGColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public Property AnnoPrec_Beni() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_BeniColumn
                valore = Me(colonna)
                AnnoPrec_Beni = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_BeniColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_Beni(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_BeniColumn
                valore = Me(colonna)
                AnnoPrec_Beni = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_ImmA10() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmA10Column
                valore = Me(colonna)
                AnnoPrec_ImmA10 = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmA10Column
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_ImmA10(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmA10Column
                valore = Me(colonna)
                AnnoPrec_ImmA10 = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_ImmAb() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmAbColumn
                valore = Me(colonna)
                AnnoPrec_ImmAb = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmAbColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_ImmAb(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmAbColumn
                valore = Me(colonna)
                AnnoPrec_ImmAb = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_Imm() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmColumn
                valore = Me(colonna)
                AnnoPrec_Imm = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_Imm(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ImmColumn
                valore = Me(colonna)
                AnnoPrec_Imm = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_Altre() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_AltreColumn
                valore = Me(colonna)
                AnnoPrec_Altre = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_AltreColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_Altre(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_AltreColumn
                valore = Me(colonna)
                AnnoPrec_Altre = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_Ricavi() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_RicaviColumn
                valore = Me(colonna)
                AnnoPrec_Ricavi = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_RicaviColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_Ricavi(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_RicaviColumn
                valore = Me(colonna)
                AnnoPrec_Ricavi = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_IncRim() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_IncRimColumn
                valore = Me(colonna)
                AnnoPrec_IncRim = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_IncRimColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_IncRim(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_IncRimColumn
                valore = Me(colonna)
                AnnoPrec_IncRim = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_Prov() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ProvColumn
                valore = Me(colonna)
                AnnoPrec_Prov = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ProvColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ProvColumn
                valore = Me(colonna)
                AnnoPrec_Prov = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property AnnoPrec_Comuni() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ComuniColumn
                valore = Me(colonna)
                AnnoPrec_Comuni = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ComuniColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property AnnoPrec_Comuni(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.AnnoPrec_ComuniColumn
                valore = Me(colonna)
                AnnoPrec_Comuni = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_Beni() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_BeniColumn
                valore = Me(colonna)
                Med_Beni = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_BeniColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_Beni(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_BeniColumn
                valore = Me(colonna)
                Med_Beni = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_ImmA10() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmA10Column
                valore = Me(colonna)
                Med_ImmA10 = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmA10Column
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_ImmA10(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmA10Column
                valore = Me(colonna)
                Med_ImmA10 = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_ImmAb() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmAbColumn
                valore = Me(colonna)
                Med_ImmAb = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmAbColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_ImmAb(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmAbColumn
                valore = Me(colonna)
                Med_ImmAb = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_Imm() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmColumn
                valore = Me(colonna)
                Med_Imm = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_Imm(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ImmColumn
                valore = Me(colonna)
                Med_Imm = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_Altre() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_AltreColumn
                valore = Me(colonna)
                Med_Altre = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_AltreColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_Altre(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_AltreColumn
                valore = Me(colonna)
                Med_Altre = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_Ricavi() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_RicaviColumn
                valore = Me(colonna)
                Med_Ricavi = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_RicaviColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_Ricavi(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_RicaviColumn
                valore = Me(colonna)
                Med_Ricavi = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_IncRim() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_IncRimColumn
                valore = Me(colonna)
                Med_IncRim = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_IncRimColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_IncRim(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_IncRimColumn
                valore = Me(colonna)
                Med_IncRim = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_Prov() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ProvColumn
                valore = Me(colonna)
                Med_Prov = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ProvColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_Prov(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ProvColumn
                valore = Me(colonna)
                Med_Prov = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property Med_Comuni() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ComuniColumn
                valore = Me(colonna)
                Med_Comuni = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ComuniColumn
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property Med_Comuni(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.Med_ComuniColumn
                valore = Me(colonna)
                Med_Comuni = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property S12_c1() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.S12_c1Column
                valore = Me(colonna)
                S12_c1 = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.S12_c1Column
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property S12_c1(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.S12_c1Column
                valore = Me(colonna)
                S12_c1 = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
        Public Property S12_c4() As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.S12_c4Column
                valore = Me(colonna)
                S12_c4 = GetFieldlong(valore, colonna.ColumnName, False)
                Me(colonna) = valore
            End Get
            Set
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.S12_c4Column
                valore = Me(colonna)
                SetField(valore, Value, colonna.ColumnName)
                Me(colonna) = valore
            End Set
        End Property
        
        Public ReadOnly Property S12_c4(ByVal bolNegative As Boolean) As Long
            Get
                Dim colonna As Global.System.Data.DataColumn
                Dim valore As Object
                
                colonna = Me.dt750_027.S12_c4Column
                valore = Me(colonna)
                S12_c4 = GetFieldlong(valore, colonna.ColumnName, bolNegative)
                Me(colonna) = valore
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property S18_c5_Ires() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S18_c5_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S18_c5_IresColumn.ColumnName)
                Me(Me.dt750_027.S18_c5_IresColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.S18_c5_IresColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.S18_c5_IresColumn.ColumnName)
                Me(Me.dt750_027.S18_c5_IresColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property S18_c5_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S18_c5_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S18_c5_IresColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S18_c5_IresColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property S19_c1_Ires() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S19_c1_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S19_c1_IresColumn.ColumnName)
                Me(Me.dt750_027.S19_c1_IresColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.S19_c1_IresColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.S19_c1_IresColumn.ColumnName)
                Me(Me.dt750_027.S19_c1_IresColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property S19_c1_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S19_c1_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S19_c1_IresColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S19_c1_IresColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property S19_c2_Ires() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S19_c2_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S19_c2_IresColumn.ColumnName)
                Me(Me.dt750_027.S19_c2_IresColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.S19_c2_IresColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.S19_c2_IresColumn.ColumnName)
                Me(Me.dt750_027.S19_c2_IresColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property S19_c2_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S19_c2_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S19_c2_IresColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S19_c2_IresColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property S19_c3_Ires() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S19_c3_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S19_c3_IresColumn.ColumnName)
                Me(Me.dt750_027.S19_c3_IresColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.S19_c3_IresColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.S19_c3_IresColumn.ColumnName)
                Me(Me.dt750_027.S19_c3_IresColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property S19_c3_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S19_c3_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S19_c3_IresColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S19_c3_IresColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property S19_c4_Ires() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S19_c4_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S19_c4_IresColumn.ColumnName)
                Me(Me.dt750_027.S19_c4_IresColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.S19_c4_IresColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.S19_c4_IresColumn.ColumnName)
                Me(Me.dt750_027.S19_c4_IresColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property S19_c4_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S19_c4_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S19_c4_IresColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S19_c4_IresColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property S20_Ires() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S20_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S20_IresColumn.ColumnName)
                Me(Me.dt750_027.S20_IresColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.S20_IresColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.S20_IresColumn.ColumnName)
                Me(Me.dt750_027.S20_IresColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property S20_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S20_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S20_IresColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.S20_IresColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property ImpSosDedExRF() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExRFColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.ImpSosDedExRFColumn.ColumnName)
                Me(Me.dt750_027.ImpSosDedExRFColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExRFColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.ImpSosDedExRFColumn.ColumnName)
                Me(Me.dt750_027.ImpSosDedExRFColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property ImpSosDedExRF(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExRFColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.ImpSosDedExRFColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.ImpSosDedExRFColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property ImpSosDedExTra() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExTraColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.ImpSosDedExTraColumn.ColumnName)
                Me(Me.dt750_027.ImpSosDedExTraColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExTraColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.ImpSosDedExTraColumn.ColumnName)
                Me(Me.dt750_027.ImpSosDedExTraColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property ImpSosDedExTra(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExTraColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.ImpSosDedExTraColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.ImpSosDedExTraColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property ImpSosDedExMan() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExManColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.ImpSosDedExManColumn.ColumnName)
                Me(Me.dt750_027.ImpSosDedExManColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExManColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.ImpSosDedExManColumn.ColumnName)
                Me(Me.dt750_027.ImpSosDedExManColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property ImpSosDedExMan(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ImpSosDedExManColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.ImpSosDedExManColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.ImpSosDedExManColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property N3DaRE() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N3DaREColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N3DaREColumn.ColumnName)
                Me(Me.dt750_027.N3DaREColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.N3DaREColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.N3DaREColumn.ColumnName)
                Me(Me.dt750_027.N3DaREColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property N3DaRE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N3DaREColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N3DaREColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.N3DaREColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property N3DaRE_Ires() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N3DaRE_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N3DaRE_IresColumn.ColumnName)
                Me(Me.dt750_027.N3DaRE_IresColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.N3DaRE_IresColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.N3DaRE_IresColumn.ColumnName)
                Me(Me.dt750_027.N3DaRE_IresColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property N3DaRE_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N3DaRE_IresColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N3DaRE_IresColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.N3DaRE_IresColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property N17ErogCalam() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N17ErogCalamColumn.ColumnName)
                Me(Me.dt750_027.N17ErogCalamColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.N17ErogCalamColumn.ColumnName)
                Me(Me.dt750_027.N17ErogCalamColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property N17ErogCalam(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N17ErogCalamColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.N17ErogCalamColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property N17ErogCalamTra() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamTraColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N17ErogCalamTraColumn.ColumnName)
                Me(Me.dt750_027.N17ErogCalamTraColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamTraColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.N17ErogCalamTraColumn.ColumnName)
                Me(Me.dt750_027.N17ErogCalamTraColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property N17ErogCalamTra(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamTraColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N17ErogCalamTraColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.N17ErogCalamTraColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property N17ErogCalamMan() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamManColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N17ErogCalamManColumn.ColumnName)
                Me(Me.dt750_027.N17ErogCalamManColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamManColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.N17ErogCalamManColumn.ColumnName)
                Me(Me.dt750_027.N17ErogCalamManColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property N17ErogCalamMan(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.N17ErogCalamManColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.N17ErogCalamManColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.N17ErogCalamManColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property NumRighiS45() As Short
            Get
                Dim obj As Object = Me(Me.dt750_027.NumRighiS45Column)
                Dim ris As Short = MyBase.GetFieldShort(obj, Me.dt750_027.NumRighiS45Column.ColumnName)
                Me(Me.dt750_027.NumRighiS45Column) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.NumRighiS45Column)
                MyBase.SetField(Of Short)(obj, value, Me.dt750_027.NumRighiS45Column.ColumnName)
                Me(Me.dt750_027.NumRighiS45Column) = obj
            End Set
        End Property
        
        Public Property CI_RedE() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.CI_RedEColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.CI_RedEColumn.ColumnName)
                Me(Me.dt750_027.CI_RedEColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.CI_RedEColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.CI_RedEColumn.ColumnName)
                Me(Me.dt750_027.CI_RedEColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property CI_RedE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.CI_RedEColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.CI_RedEColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.CI_RedEColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property CI_RedF() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.CI_RedFColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.CI_RedFColumn.ColumnName)
                Me(Me.dt750_027.CI_RedFColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.CI_RedFColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.CI_RedFColumn.ColumnName)
                Me(Me.dt750_027.CI_RedFColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property CI_RedF(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.CI_RedFColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.CI_RedFColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.CI_RedFColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property CI_RedG() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.CI_RedGColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.CI_RedGColumn.ColumnName)
                Me(Me.dt750_027.CI_RedGColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.CI_RedGColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.CI_RedGColumn.ColumnName)
                Me(Me.dt750_027.CI_RedGColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property CI_RedG(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.CI_RedGColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.CI_RedGColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.CI_RedGColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property CI_RedD() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.CI_RedDColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.CI_RedDColumn.ColumnName)
                Me(Me.dt750_027.CI_RedDColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.CI_RedDColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.CI_RedDColumn.ColumnName)
                Me(Me.dt750_027.CI_RedDColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property CI_RedD(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.CI_RedDColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.CI_RedDColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.CI_RedDColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property ReddImmEsIVIE() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddImmEsIVIEColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.ReddImmEsIVIEColumn.ColumnName)
                Me(Me.dt750_027.ReddImmEsIVIEColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.ReddImmEsIVIEColumn)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.ReddImmEsIVIEColumn.ColumnName)
                Me(Me.dt750_027.ReddImmEsIVIEColumn) = obj
            End Set
        End Property
        
        Public ReadOnly Property ReddImmEsIVIE(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.ReddImmEsIVIEColumn)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.ReddImmEsIVIEColumn.ColumnName, bolNegative)
                Me(Me.dt750_027.ReddImmEsIVIEColumn) = obj
                Return ris
            End Get
        End Property
        
        Public Property S124DetrTotStartUpc3() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotStartUpc3Column)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S124DetrTotStartUpc3Column.ColumnName)
                Me(Me.dt750_027.S124DetrTotStartUpc3Column) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotStartUpc3Column)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.S124DetrTotStartUpc3Column.ColumnName)
                Me(Me.dt750_027.S124DetrTotStartUpc3Column) = obj
            End Set
        End Property
        
        Public ReadOnly Property S124DetrTotStartUpc3(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotStartUpc3Column)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S124DetrTotStartUpc3Column.ColumnName, bolNegative)
                Me(Me.dt750_027.S124DetrTotStartUpc3Column) = obj
                Return ris
            End Get
        End Property
        
        Public Property S124DetrTotPMc4() As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotPMc4Column)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S124DetrTotPMc4Column.ColumnName)
                Me(Me.dt750_027.S124DetrTotPMc4Column) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotPMc4Column)
                MyBase.SetField(Of Long)(obj, value, Me.dt750_027.S124DetrTotPMc4Column.ColumnName)
                Me(Me.dt750_027.S124DetrTotPMc4Column) = obj
            End Set
        End Property
        
        Public ReadOnly Property S124DetrTotPMc4(ByVal bolNegative As Boolean) As Long
            Get
                Dim obj As Object = Me(Me.dt750_027.S124DetrTotPMc4Column)
                Dim ris As Long = MyBase.GetFieldlong(obj, Me.dt750_027.S124DetrTotPMc4Column.ColumnName, bolNegative)
                Me(Me.dt750_027.S124DetrTotPMc4Column) = obj
                Return ris
            End Get
        End Property
        
        Public Property ImpDaPDS() As Short
            Get
                Dim obj As Object = Me(Me.dt750_027.ImpDaPDSColumn)
                Dim ris As Short = MyBase.GetFieldShort(obj, Me.dt750_027.ImpDaPDSColumn.ColumnName)
                Me(Me.dt750_027.ImpDaPDSColumn) = obj
                Return ris
            End Get
            Set
                Dim obj As Object = Me(Me.dt750_027.ImpDaPDSColumn)
                MyBase.SetField(Of Short)(obj, value, Me.dt750_027.ImpDaPDSColumn.ColumnName)
                Me(Me.dt750_027.ImpDaPDSColumn) = obj
            End Set
        End Property
        
    End Class
    
End Class
