Option Explicit On
Option Strict Off

<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThrough()>  _
Partial Public Class ds750_011
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Private dt750_011 As _750_011DataTable
    
    Public Sub New()
        MyBase.New
        Me.InitClass
    End Sub
    
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("750_011")) Is Nothing) Then
                Me.Tables.Add(New _750_011DataTable(ds.Tables("750_011")))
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
        Me.dt750_011 = CType(MyBase.Tables("750_011"),_750_011DataTable)
        If (Not (Me.dt750_011) Is Nothing) Then
            Me.dt750_011.InitVars
        End If
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "ds750_011"
        Me.EnforceConstraints = true
        Me.dt750_011 = New _750_011DataTable
        Me.Tables.Add(Me.dt750_011)
    End Sub
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Public Function GetTabellaByType(ByVal objtype As Type) As Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Dim dt As Data.DataTable
        For Each dt In Me.Tables
            If Object.Equals(dt.GetType(), objtype) Then Return CType(dt, Bridator.Framework.Base.Serv_DefBase.DataTableBase)
        Next
        Return Nothing
    End Function
    
    Public ReadOnly Property _750_011() As _750_011DataTable
        Get
            Return Me.dt750_011
        End Get
    End Property
    
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ds750_011 = CType(MyBase.Clone,ds750_011)
        cln.InitVars
        Return cln
    End Function
    
    <System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_011DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Private dcFLAG As System.Data.DataColumn
        
        Private dcDatVar As System.Data.DataColumn
        
        Private dcOraVar As System.Data.DataColumn
        
        Private dcFlagEdit As System.Data.DataColumn
        
        Private dcChiavePadre As System.Data.DataColumn
        
        Private dcChiaveCustom As System.Data.DataColumn
        
        Private dcCalc_K As System.Data.DataColumn
        
        Private dcCodFis As System.Data.DataColumn
        
        Private dcCognNom As System.Data.DataColumn
        
        Private dcCodAna As System.Data.DataColumn
        
        Private dcDatVarCar As System.Data.DataColumn
        
        Private dcOraVarCar As System.Data.DataColumn
        
        Private dcDatVarAna As System.Data.DataColumn
        
        Private dcOraVarAna As System.Data.DataColumn
        
        Private dcSesso As System.Data.DataColumn
        
        Private dcCodComNas As System.Data.DataColumn
        
        Private dcComNas As System.Data.DataColumn
        
        Private dcProNas As System.Data.DataColumn
        
        Private dcDatNas As System.Data.DataColumn
        
        Private dcOccPrev As System.Data.DataColumn
        
        Private dcPart As System.Data.DataColumn
        
        Private dcCalcMesi As System.Data.DataColumn
        
        Private dcMesi As System.Data.DataColumn
        
        Private dcQualifica As System.Data.DataColumn
        
        Private dcBarCreImp As System.Data.DataColumn
        
        Private dcCodComRes As System.Data.DataColumn
        
        Private dcComRes As System.Data.DataColumn
        
        Private dcProRes As System.Data.DataColumn
        
        Private dcIndRes As System.Data.DataColumn
        
        Private dcCapRes As System.Data.DataColumn
        
        Private dcTelefono As System.Data.DataColumn
        
        Private dcCodComAbPrinc As System.Data.DataColumn
        
        Private dcComAbPrinc As System.Data.DataColumn
        
        Private dcCapSocAcc As System.Data.DataColumn
        
        Private dcAttQuoRA As System.Data.DataColumn
        
        Private dcRitRiatt As System.Data.DataColumn
        
        Private dcBarPart As System.Data.DataColumn
        
        Private dcRedDom As System.Data.DataColumn
        
        Private dcRedFabb As System.Data.DataColumn
        
        Private dcCalcMaggRedd As System.Data.DataColumn
        
        Private dcMaggRedFabb As System.Data.DataColumn
        
        Private dcRedAgr As System.Data.DataColumn
        
        Private dcRedImmEst As System.Data.DataColumn
        
        Private dcSocNoIAP As System.Data.DataColumn
        
        Private dcSoggContr As System.Data.DataColumn
        
        Private dcPassQuadroRP As System.Data.DataColumn
        
        Private dcPassCreditiRU As System.Data.DataColumn
        
        Private dcPassQuadroRM As System.Data.DataColumn
        
        Private dcCreaFro740 As System.Data.DataColumn
        
        Private dcReddito As System.Data.DataColumn
        
        Private dcReddIrpef As System.Data.DataColumn
        
        Private dcRiserve As System.Data.DataColumn
        
        Private dcRedMin As System.Data.DataColumn
        
        Private dcN14DiPeriodo As System.Data.DataColumn
        
        Private dcN14Piena As System.Data.DataColumn
        
        Private dcN14LavAut As System.Data.DataColumn
        
        Private dcRitAcc As System.Data.DataColumn
        
        Private dcAltriCred As System.Data.DataColumn
        
        Private dcCreImp_Tot As System.Data.DataColumn
        
        Private dcTassSep As System.Data.DataColumn
        
        Private dcTassSepAcc As System.Data.DataColumn
        
        Private dcRedEstero As System.Data.DataColumn
        
        Private dcImpoEstero As System.Data.DataColumn
        
        Private dcImpEstFigu As System.Data.DataColumn
        
        Private dcTotImpFig As System.Data.DataColumn
        
        Private dcReddEst As System.Data.DataColumn
        
        Private dcImpEstCorr As System.Data.DataColumn
        
        Private dcImpEstPrec As System.Data.DataColumn
        
        Private dcImpSosDedEx As System.Data.DataColumn
        
        Private dcN12 As System.Data.DataColumn
        
        Private dcUtiDistr As System.Data.DataColumn
        
        Private dcImpUtiDistr As System.Data.DataColumn
        
        Private dcCreImpAreeSva As System.Data.DataColumn
        
        Private dcRappAgenzia As System.Data.DataColumn
        
        Private dcRitAgenzia As System.Data.DataColumn
        
        Private dcReddRic As System.Data.DataColumn
        
        Private dcN18c2 As System.Data.DataColumn
        
        Private dcN18c5 As System.Data.DataColumn
        
        Private dcN18c6 As System.Data.DataColumn
        
        Private dcN18c7 As System.Data.DataColumn
        
        Private dcN1ReddPerd As System.Data.DataColumn
        
        Private dcN1ReddPerd_Ill As System.Data.DataColumn
        
        Private dcN2ReddPerd As System.Data.DataColumn
        
        Private dcN2ReddPerd_Ill As System.Data.DataColumn
        
        Private dcN3ReddPerd As System.Data.DataColumn
        
        Private dcTotReddEsZFU As System.Data.DataColumn
        
        Private dcProvNolImbar As System.Data.DataColumn
        
        Private dcPerdRF_Z As System.Data.DataColumn
        
        Private dcPerdRG_Z As System.Data.DataColumn
        
        Private dcPerdRH_Z As System.Data.DataColumn
        
        Private dcPerdRE As System.Data.DataColumn
        
        Private dcPerdRHDiCuiIll_Z As System.Data.DataColumn
        
        Private dcN19c2 As System.Data.DataColumn
        
        Private dcN20c2 As System.Data.DataColumn
        
        Private dcN21 As System.Data.DataColumn
        
        Private dcN21c2 As System.Data.DataColumn
        
        Private dcTotUtil As System.Data.DataColumn
        
        Private dcTerDom As System.Data.DataColumn
        
        Private dcTerDomBis As System.Data.DataColumn
        
        Private dcTerAgr As System.Data.DataColumn
        
        Private dcTerAgrBis As System.Data.DataColumn
        
        Private dcN6ReddPerd As System.Data.DataColumn
        
        Private dcN6ReddPerdBis As System.Data.DataColumn
        
        Private dcMaggReddDom As System.Data.DataColumn
        
        Private dcMaggReddAgr As System.Data.DataColumn
        
        Private dcN16Somme As System.Data.DataColumn
        
        Private dcN16Contr As System.Data.DataColumn
        
        Private dcN16Inden As System.Data.DataColumn
        
        Private dcN16Enasarco As System.Data.DataColumn
        
        Private dcN16c1 As System.Data.DataColumn
        
        Private dcN17c2 As System.Data.DataColumn
        
        Private dcN17c3 As System.Data.DataColumn
        
        Private dcN17c37 As System.Data.DataColumn
        
        Private dcN17c4 As System.Data.DataColumn
        
        Private dcN17c5 As System.Data.DataColumn
        
        Private dcN17c6 As System.Data.DataColumn
        
        Private dcN17c7 As System.Data.DataColumn
        
        Private dcN17c8 As System.Data.DataColumn
        
        Private dcN17c38 As System.Data.DataColumn
        
        Private dcN17c10 As System.Data.DataColumn
        
        Private dcN17c11 As System.Data.DataColumn
        
        Private dcN17c12 As System.Data.DataColumn
        
        Private dcN17c13 As System.Data.DataColumn
        
        Private dcN17c14 As System.Data.DataColumn
        
        Private dcN17c15 As System.Data.DataColumn
        
        Private dcN17c16 As System.Data.DataColumn
        
        Private dcN17c17 As System.Data.DataColumn
        
        Private dcN17c18 As System.Data.DataColumn
        
        Private dcN17c19 As System.Data.DataColumn
        
        Private dcN17c20 As System.Data.DataColumn
        
        Private dcN17c21 As System.Data.DataColumn
        
        Private dcN17c29 As System.Data.DataColumn
        
        Private dcN17c30 As System.Data.DataColumn
        
        Private dcN17c31 As System.Data.DataColumn
        
        Private dcN17c32 As System.Data.DataColumn
        
        Private dcN17c33 As System.Data.DataColumn
        
        Private dcN17c34 As System.Data.DataColumn
        
        Private dcN17c35 As System.Data.DataColumn
        
        Private dcN17c36 As System.Data.DataColumn
        
        Private dcN17c22 As System.Data.DataColumn
        
        Private dcN17c23 As System.Data.DataColumn
        
        Private dcN17c24 As System.Data.DataColumn
        
        Private dcN17c25 As System.Data.DataColumn
        
        Private dcN17c26 As System.Data.DataColumn
        
        Private dcN17MutuiAgr As System.Data.DataColumn
        
        Private dcN17MutuiAgrNew As System.Data.DataColumn
        
        Private dcN17MutuiImm As System.Data.DataColumn
        
        Private dcN17MutuiMan As System.Data.DataColumn
        
        Private dcN17Spese As System.Data.DataColumn
        
        Private dcN17ErogStudio As System.Data.DataColumn
        
        Private dcN17ErogSpett As System.Data.DataColumn
        
        Private dcN17ErogMusic As System.Data.DataColumn
        
        Private dcN17ErogSocc As System.Data.DataColumn
        
        Private dcN17ErogVenezia As System.Data.DataColumn
        
        Private dcN17ErogCalamStraord As System.Data.DataColumn
        
        Private dcN17AltriOneri As System.Data.DataColumn
        
        Private dcN17Verde As System.Data.DataColumn
        
        Private dcN17VerdeCond As System.Data.DataColumn
        
        Private dcN17ErogONLUS As System.Data.DataColumn
        
        Private dcN17ErogOV As System.Data.DataColumn
        
        Private dcQuoRit As System.Data.DataColumn
        
        Private dcReddito_Ires As System.Data.DataColumn
        
        Private dcReddIrpef_Ires As System.Data.DataColumn
        
        Private dcReddPerdOrd As System.Data.DataColumn
        
        Private dcReddPerdOrd_Ill As System.Data.DataColumn
        
        Private dcReddPerdSempl As System.Data.DataColumn
        
        Private dcReddPerdSemp_Ill As System.Data.DataColumn
        
        Private dcReddMinRidTOT As System.Data.DataColumn
        
        Private dcN21_Ires As System.Data.DataColumn
        
        Private dcTotUtil_Ires As System.Data.DataColumn
        
        Private dcReddIrpefNoImpr As System.Data.DataColumn
        
        Private dcReddIrpefNoImpr_Ire As System.Data.DataColumn
        
        Private dcN22c1 As System.Data.DataColumn
        
        Private dcN22c2 As System.Data.DataColumn
        
        Private dcN14DiPeriodo_Ires As System.Data.DataColumn
        
        Private dcN14Piena_Ires As System.Data.DataColumn
        
        Private dcN14LavAut_Ires As System.Data.DataColumn
        
        Private dcN23 As System.Data.DataColumn
        
        Private dcN24 As System.Data.DataColumn
        
        Private dcN25 As System.Data.DataColumn
        
        Private dcN26DiCui30 As System.Data.DataColumn
        
        Private dcN26DiCui60 As System.Data.DataColumn
        
        Private dcCalcRappAgenzia As System.Data.DataColumn
        
        Private dcCalcRitAgenzia As System.Data.DataColumn
        
        Private dcCalcN16Enasarco As System.Data.DataColumn
        
        Private dcSocNoAnag As System.Data.DataColumn
        
        Private dcTotOneriDeduc As System.Data.DataColumn
        
        Private dcTotOneriDetr As System.Data.DataColumn
        
        Private dcStato As System.Data.DataColumn
        
        Private dcIniPer As System.Data.DataColumn
        
        Private dcFinPer As System.Data.DataColumn
        
        Private dcCalcRedFabb As System.Data.DataColumn
        
        Private dcCalcRedDom As System.Data.DataColumn
        
        Private dcCalcRedAgr As System.Data.DataColumn
        
        Private dcEMail As System.Data.DataColumn
        
        Private dcNonInviareMail As System.Data.DataColumn
        
        Private dcMailInviataProsp As System.Data.DataColumn
        
        Private dcLasProspRipUt As System.Data.DataColumn
        
        Private dcLavAut As System.Data.DataColumn
        
        Private dcN17ErogCalam As System.Data.DataColumn
        
        Private dcN17c28 As System.Data.DataColumn
        
        Private dcCalcTerDom As System.Data.DataColumn
        
        Private dcCalcTerDomBis As System.Data.DataColumn
        
        Private dcCalcTerAgr As System.Data.DataColumn
        
        Private dcCalcTerAgrBis As System.Data.DataColumn
        
        Private dcCalcN6ReddPerd As System.Data.DataColumn
        
        Private dcCalcN6ReddPerdBis As System.Data.DataColumn
        
        Private dcStampa As System.Data.DataColumn
        
        Private dcDedAceTraspCons As System.Data.DataColumn
        
        Private dcS411 As System.Data.DataColumn
        
        Private dcTotReddZES As System.Data.DataColumn
        
        Private dcCalcTassSep As System.Data.DataColumn
        
        Private dcCalcTassSepAcc As System.Data.DataColumn
        
        Private dcDatVarCes As System.Data.DataColumn
        
        Private dcAttrManQuoSocio As System.Data.DataColumn
        
        Private dcN17c40 As System.Data.DataColumn
        
        Private dcN17c41 As System.Data.DataColumn
        
        Private dcN17c42 As System.Data.DataColumn
        
        Private dcSys_NumArc As System.Data.DataColumn
        
        Private dcSys_Identity As System.Data.DataColumn
        
        Private dcSys_NumDic As System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("750_011")
            Me.InitClass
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
            Me.dcCalc_K = MyBase.Columns("Calc_K")
            Me.dcCodFis = MyBase.Columns("CodFis")
            Me.dcCognNom = MyBase.Columns("CognNom")
            Me.dcCodAna = MyBase.Columns("CodAna")
            Me.dcDatVarCar = MyBase.Columns("DatVarCar")
            Me.dcOraVarCar = MyBase.Columns("OraVarCar")
            Me.dcDatVarAna = MyBase.Columns("DatVarAna")
            Me.dcOraVarAna = MyBase.Columns("OraVarAna")
            Me.dcSesso = MyBase.Columns("Sesso")
            Me.dcCodComNas = MyBase.Columns("CodComNas")
            Me.dcComNas = MyBase.Columns("ComNas")
            Me.dcProNas = MyBase.Columns("ProNas")
            Me.dcDatNas = MyBase.Columns("DatNas")
            Me.dcOccPrev = MyBase.Columns("OccPrev")
            Me.dcPart = MyBase.Columns("Part")
            Me.dcCalcMesi = MyBase.Columns("CalcMesi")
            Me.dcMesi = MyBase.Columns("Mesi")
            Me.dcQualifica = MyBase.Columns("Qualifica")
            Me.dcBarCreImp = MyBase.Columns("BarCreImp")
            Me.dcCodComRes = MyBase.Columns("CodComRes")
            Me.dcComRes = MyBase.Columns("ComRes")
            Me.dcProRes = MyBase.Columns("ProRes")
            Me.dcIndRes = MyBase.Columns("IndRes")
            Me.dcCapRes = MyBase.Columns("CapRes")
            Me.dcTelefono = MyBase.Columns("Telefono")
            Me.dcCodComAbPrinc = MyBase.Columns("CodComAbPrinc")
            Me.dcComAbPrinc = MyBase.Columns("ComAbPrinc")
            Me.dcCapSocAcc = MyBase.Columns("CapSocAcc")
            Me.dcAttQuoRA = MyBase.Columns("AttQuoRA")
            Me.dcRitRiatt = MyBase.Columns("RitRiatt")
            Me.dcBarPart = MyBase.Columns("BarPart")
            Me.dcRedDom = MyBase.Columns("RedDom")
            Me.dcRedFabb = MyBase.Columns("RedFabb")
            Me.dcCalcMaggRedd = MyBase.Columns("CalcMaggRedd")
            Me.dcMaggRedFabb = MyBase.Columns("MaggRedFabb")
            Me.dcRedAgr = MyBase.Columns("RedAgr")
            Me.dcRedImmEst = MyBase.Columns("RedImmEst")
            Me.dcSocNoIAP = MyBase.Columns("SocNoIAP")
            Me.dcSoggContr = MyBase.Columns("SoggContr")
            Me.dcPassQuadroRP = MyBase.Columns("PassQuadroRP")
            Me.dcPassCreditiRU = MyBase.Columns("PassCreditiRU")
            Me.dcPassQuadroRM = MyBase.Columns("PassQuadroRM")
            Me.dcCreaFro740 = MyBase.Columns("CreaFro740")
            Me.dcReddito = MyBase.Columns("Reddito")
            Me.dcReddIrpef = MyBase.Columns("ReddIrpef")
            Me.dcRiserve = MyBase.Columns("Riserve")
            Me.dcRedMin = MyBase.Columns("RedMin")
            Me.dcN14DiPeriodo = MyBase.Columns("N14DiPeriodo")
            Me.dcN14Piena = MyBase.Columns("N14Piena")
            Me.dcN14LavAut = MyBase.Columns("N14LavAut")
            Me.dcRitAcc = MyBase.Columns("RitAcc")
            Me.dcAltriCred = MyBase.Columns("AltriCred")
            Me.dcCreImp_Tot = MyBase.Columns("CreImp_Tot")
            Me.dcTassSep = MyBase.Columns("TassSep")
            Me.dcTassSepAcc = MyBase.Columns("TassSepAcc")
            Me.dcRedEstero = MyBase.Columns("RedEstero")
            Me.dcImpoEstero = MyBase.Columns("ImpoEstero")
            Me.dcImpEstFigu = MyBase.Columns("ImpEstFigu")
            Me.dcTotImpFig = MyBase.Columns("TotImpFig")
            Me.dcReddEst = MyBase.Columns("ReddEst")
            Me.dcImpEstCorr = MyBase.Columns("ImpEstCorr")
            Me.dcImpEstPrec = MyBase.Columns("ImpEstPrec")
            Me.dcImpSosDedEx = MyBase.Columns("ImpSosDedEx")
            Me.dcN12 = MyBase.Columns("N12")
            Me.dcUtiDistr = MyBase.Columns("UtiDistr")
            Me.dcImpUtiDistr = MyBase.Columns("ImpUtiDistr")
            Me.dcCreImpAreeSva = MyBase.Columns("CreImpAreeSva")
            Me.dcRappAgenzia = MyBase.Columns("RappAgenzia")
            Me.dcRitAgenzia = MyBase.Columns("RitAgenzia")
            Me.dcReddRic = MyBase.Columns("ReddRic")
            Me.dcN18c2 = MyBase.Columns("N18c2")
            Me.dcN18c5 = MyBase.Columns("N18c5")
            Me.dcN18c6 = MyBase.Columns("N18c6")
            Me.dcN18c7 = MyBase.Columns("N18c7")
            Me.dcN1ReddPerd = MyBase.Columns("N1ReddPerd")
            Me.dcN1ReddPerd_Ill = MyBase.Columns("N1ReddPerd_Ill")
            Me.dcN2ReddPerd = MyBase.Columns("N2ReddPerd")
            Me.dcN2ReddPerd_Ill = MyBase.Columns("N2ReddPerd_Ill")
            Me.dcN3ReddPerd = MyBase.Columns("N3ReddPerd")
            Me.dcTotReddEsZFU = MyBase.Columns("TotReddEsZFU")
            Me.dcProvNolImbar = MyBase.Columns("ProvNolImbar")
            Me.dcPerdRF_Z = MyBase.Columns("PerdRF_Z")
            Me.dcPerdRG_Z = MyBase.Columns("PerdRG_Z")
            Me.dcPerdRH_Z = MyBase.Columns("PerdRH_Z")
            Me.dcPerdRE = MyBase.Columns("PerdRE")
            Me.dcPerdRHDiCuiIll_Z = MyBase.Columns("PerdRHDiCuiIll_Z")
            Me.dcN19c2 = MyBase.Columns("N19c2")
            Me.dcN20c2 = MyBase.Columns("N20c2")
            Me.dcN21 = MyBase.Columns("N21")
            Me.dcN21c2 = MyBase.Columns("N21c2")
            Me.dcTotUtil = MyBase.Columns("TotUtil")
            Me.dcTerDom = MyBase.Columns("TerDom")
            Me.dcTerDomBis = MyBase.Columns("TerDomBis")
            Me.dcTerAgr = MyBase.Columns("TerAgr")
            Me.dcTerAgrBis = MyBase.Columns("TerAgrBis")
            Me.dcN6ReddPerd = MyBase.Columns("N6ReddPerd")
            Me.dcN6ReddPerdBis = MyBase.Columns("N6ReddPerdBis")
            Me.dcMaggReddDom = MyBase.Columns("MaggReddDom")
            Me.dcMaggReddAgr = MyBase.Columns("MaggReddAgr")
            Me.dcN16Somme = MyBase.Columns("N16Somme")
            Me.dcN16Contr = MyBase.Columns("N16Contr")
            Me.dcN16Inden = MyBase.Columns("N16Inden")
            Me.dcN16Enasarco = MyBase.Columns("N16Enasarco")
            Me.dcN16c1 = MyBase.Columns("N16c1")
            Me.dcN17c2 = MyBase.Columns("N17c2")
            Me.dcN17c3 = MyBase.Columns("N17c3")
            Me.dcN17c37 = MyBase.Columns("N17c37")
            Me.dcN17c4 = MyBase.Columns("N17c4")
            Me.dcN17c5 = MyBase.Columns("N17c5")
            Me.dcN17c6 = MyBase.Columns("N17c6")
            Me.dcN17c7 = MyBase.Columns("N17c7")
            Me.dcN17c8 = MyBase.Columns("N17c8")
            Me.dcN17c38 = MyBase.Columns("N17c38")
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
            Me.dcN17c20 = MyBase.Columns("N17c20")
            Me.dcN17c21 = MyBase.Columns("N17c21")
            Me.dcN17c29 = MyBase.Columns("N17c29")
            Me.dcN17c30 = MyBase.Columns("N17c30")
            Me.dcN17c31 = MyBase.Columns("N17c31")
            Me.dcN17c32 = MyBase.Columns("N17c32")
            Me.dcN17c33 = MyBase.Columns("N17c33")
            Me.dcN17c34 = MyBase.Columns("N17c34")
            Me.dcN17c35 = MyBase.Columns("N17c35")
            Me.dcN17c36 = MyBase.Columns("N17c36")
            Me.dcN17c22 = MyBase.Columns("N17c22")
            Me.dcN17c23 = MyBase.Columns("N17c23")
            Me.dcN17c24 = MyBase.Columns("N17c24")
            Me.dcN17c25 = MyBase.Columns("N17c25")
            Me.dcN17c26 = MyBase.Columns("N17c26")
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
            Me.dcQuoRit = MyBase.Columns("QuoRit")
            Me.dcReddito_Ires = MyBase.Columns("Reddito_Ires")
            Me.dcReddIrpef_Ires = MyBase.Columns("ReddIrpef_Ires")
            Me.dcReddPerdOrd = MyBase.Columns("ReddPerdOrd")
            Me.dcReddPerdOrd_Ill = MyBase.Columns("ReddPerdOrd_Ill")
            Me.dcReddPerdSempl = MyBase.Columns("ReddPerdSempl")
            Me.dcReddPerdSemp_Ill = MyBase.Columns("ReddPerdSemp_Ill")
            Me.dcReddMinRidTOT = MyBase.Columns("ReddMinRidTOT")
            Me.dcN21_Ires = MyBase.Columns("N21_Ires")
            Me.dcTotUtil_Ires = MyBase.Columns("TotUtil_Ires")
            Me.dcReddIrpefNoImpr = MyBase.Columns("ReddIrpefNoImpr")
            Me.dcReddIrpefNoImpr_Ire = MyBase.Columns("ReddIrpefNoImpr_Ire")
            Me.dcN22c1 = MyBase.Columns("N22c1")
            Me.dcN22c2 = MyBase.Columns("N22c2")
            Me.dcN14DiPeriodo_Ires = MyBase.Columns("N14DiPeriodo_Ires")
            Me.dcN14Piena_Ires = MyBase.Columns("N14Piena_Ires")
            Me.dcN14LavAut_Ires = MyBase.Columns("N14LavAut_Ires")
            Me.dcN23 = MyBase.Columns("N23")
            Me.dcN24 = MyBase.Columns("N24")
            Me.dcN25 = MyBase.Columns("N25")
            Me.dcN26DiCui30 = MyBase.Columns("N26DiCui30")
            Me.dcN26DiCui60 = MyBase.Columns("N26DiCui60")
            Me.dcCalcRappAgenzia = MyBase.Columns("CalcRappAgenzia")
            Me.dcCalcRitAgenzia = MyBase.Columns("CalcRitAgenzia")
            Me.dcCalcN16Enasarco = MyBase.Columns("CalcN16Enasarco")
            Me.dcSocNoAnag = MyBase.Columns("SocNoAnag")
            Me.dcTotOneriDeduc = MyBase.Columns("TotOneriDeduc")
            Me.dcTotOneriDetr = MyBase.Columns("TotOneriDetr")
            Me.dcStato = MyBase.Columns("Stato")
            Me.dcIniPer = MyBase.Columns("IniPer")
            Me.dcFinPer = MyBase.Columns("FinPer")
            Me.dcCalcRedFabb = MyBase.Columns("CalcRedFabb")
            Me.dcCalcRedDom = MyBase.Columns("CalcRedDom")
            Me.dcCalcRedAgr = MyBase.Columns("CalcRedAgr")
            Me.dcEMail = MyBase.Columns("EMail")
            Me.dcNonInviareMail = MyBase.Columns("NonInviareMail")
            Me.dcMailInviataProsp = MyBase.Columns("MailInviataProsp")
            Me.dcLasProspRipUt = MyBase.Columns("LasProspRipUt")
            Me.dcLavAut = MyBase.Columns("LavAut")
            Me.dcN17ErogCalam = MyBase.Columns("N17ErogCalam")
            Me.dcN17c28 = MyBase.Columns("N17c28")
            Me.dcCalcTerDom = MyBase.Columns("CalcTerDom")
            Me.dcCalcTerDomBis = MyBase.Columns("CalcTerDomBis")
            Me.dcCalcTerAgr = MyBase.Columns("CalcTerAgr")
            Me.dcCalcTerAgrBis = MyBase.Columns("CalcTerAgrBis")
            Me.dcCalcN6ReddPerd = MyBase.Columns("CalcN6ReddPerd")
            Me.dcCalcN6ReddPerdBis = MyBase.Columns("CalcN6ReddPerdBis")
            Me.dcStampa = MyBase.Columns("Stampa")
            Me.dcDedAceTraspCons = MyBase.Columns("DedAceTraspCons")
            Me.dcS411 = MyBase.Columns("S411")
            Me.dcTotReddZES = MyBase.Columns("TotReddZES")
            Me.dcCalcTassSep = MyBase.Columns("CalcTassSep")
            Me.dcCalcTassSepAcc = MyBase.Columns("CalcTassSepAcc")
            Me.dcDatVarCes = MyBase.Columns("DatVarCes")
            Me.dcAttrManQuoSocio = MyBase.Columns("AttrManQuoSocio")
            Me.dcN17c40 = MyBase.Columns("N17c40")
            Me.dcN17c41 = MyBase.Columns("N17c41")
            Me.dcN17c42 = MyBase.Columns("N17c42")
            Me.dcSys_NumArc = MyBase.Columns("Sys_NumArc")
            Me.dcSys_Identity = MyBase.Columns("Sys_Identity")
            Me.dcSys_NumDic = MyBase.Columns("Sys_NumDic")
        End Sub
        
    End Class
    
End Class

Partial Public Class ds750_011
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_011DataTable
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
        
        Public ReadOnly Property Calc_KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalc_K
            End Get
        End Property
        
        Public ReadOnly Property CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodFis
            End Get
        End Property
        
        Public ReadOnly Property CognNomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCognNom
            End Get
        End Property
        
        Public ReadOnly Property CodAnaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodAna
            End Get
        End Property
        
        Public ReadOnly Property DatVarCarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarCar
            End Get
        End Property
        
        Public ReadOnly Property OraVarCarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarCar
            End Get
        End Property
        
        Public ReadOnly Property DatVarAnaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarAna
            End Get
        End Property
        
        Public ReadOnly Property OraVarAnaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOraVarAna
            End Get
        End Property
        
        Public ReadOnly Property SessoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSesso
            End Get
        End Property
        
        Public ReadOnly Property CodComNasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComNas
            End Get
        End Property
        
        Public ReadOnly Property ComNasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComNas
            End Get
        End Property
        
        Public ReadOnly Property ProNasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProNas
            End Get
        End Property
        
        Public ReadOnly Property DatNasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatNas
            End Get
        End Property
        
        Public ReadOnly Property OccPrevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcOccPrev
            End Get
        End Property
        
        Public ReadOnly Property PartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPart
            End Get
        End Property
        
        Public ReadOnly Property CalcMesiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcMesi
            End Get
        End Property
        
        Public ReadOnly Property MesiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMesi
            End Get
        End Property
        
        Public ReadOnly Property QualificaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQualifica
            End Get
        End Property
        
        Public ReadOnly Property BarCreImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBarCreImp
            End Get
        End Property
        
        Public ReadOnly Property CodComResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComRes
            End Get
        End Property
        
        Public ReadOnly Property ComResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComRes
            End Get
        End Property
        
        Public ReadOnly Property ProResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProRes
            End Get
        End Property
        
        Public ReadOnly Property IndResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIndRes
            End Get
        End Property
        
        Public ReadOnly Property CapResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapRes
            End Get
        End Property
        
        Public ReadOnly Property TelefonoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTelefono
            End Get
        End Property
        
        Public ReadOnly Property CodComAbPrincColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCodComAbPrinc
            End Get
        End Property
        
        Public ReadOnly Property ComAbPrincColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcComAbPrinc
            End Get
        End Property
        
        Public ReadOnly Property CapSocAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCapSocAcc
            End Get
        End Property
        
        Public ReadOnly Property AttQuoRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAttQuoRA
            End Get
        End Property
        
        Public ReadOnly Property RitRiattColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRitRiatt
            End Get
        End Property
        
        Public ReadOnly Property BarPartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcBarPart
            End Get
        End Property
        
        Public ReadOnly Property RedDomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRedDom
            End Get
        End Property
        
        Public ReadOnly Property RedFabbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRedFabb
            End Get
        End Property
        
        Public ReadOnly Property CalcMaggReddColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcMaggRedd
            End Get
        End Property
        
        Public ReadOnly Property MaggRedFabbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMaggRedFabb
            End Get
        End Property
        
        Public ReadOnly Property RedAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRedAgr
            End Get
        End Property
        
        Public ReadOnly Property RedImmEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRedImmEst
            End Get
        End Property
        
        Public ReadOnly Property SocNoIAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocNoIAP
            End Get
        End Property
        
        Public ReadOnly Property SoggContrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSoggContr
            End Get
        End Property
        
        Public ReadOnly Property PassQuadroRPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPassQuadroRP
            End Get
        End Property
        
        Public ReadOnly Property PassCreditiRUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPassCreditiRU
            End Get
        End Property
        
        Public ReadOnly Property PassQuadroRMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPassQuadroRM
            End Get
        End Property
        
        Public ReadOnly Property CreaFro740Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreaFro740
            End Get
        End Property
        
        Public ReadOnly Property RedditoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddito
            End Get
        End Property
        
        Public ReadOnly Property ReddIrpefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddIrpef
            End Get
        End Property
        
        Public ReadOnly Property RiserveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRiserve
            End Get
        End Property
        
        Public ReadOnly Property RedMinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRedMin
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
        
        Public ReadOnly Property RitAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRitAcc
            End Get
        End Property
        
        Public ReadOnly Property AltriCredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAltriCred
            End Get
        End Property
        
        Public ReadOnly Property CreImp_TotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCreImp_Tot
            End Get
        End Property
        
        Public ReadOnly Property TassSepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTassSep
            End Get
        End Property
        
        Public ReadOnly Property TassSepAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTassSepAcc
            End Get
        End Property
        
        Public ReadOnly Property RedEsteroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRedEstero
            End Get
        End Property
        
        Public ReadOnly Property ImpoEsteroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpoEstero
            End Get
        End Property
        
        Public ReadOnly Property ImpEstFiguColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpEstFigu
            End Get
        End Property
        
        Public ReadOnly Property TotImpFigColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotImpFig
            End Get
        End Property
        
        Public ReadOnly Property ReddEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddEst
            End Get
        End Property
        
        Public ReadOnly Property ImpEstCorrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpEstCorr
            End Get
        End Property
        
        Public ReadOnly Property ImpEstPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpEstPrec
            End Get
        End Property
        
        Public ReadOnly Property ImpSosDedExColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpSosDedEx
            End Get
        End Property
        
        Public ReadOnly Property N12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN12
            End Get
        End Property
        
        Public ReadOnly Property UtiDistrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcUtiDistr
            End Get
        End Property
        
        Public ReadOnly Property ImpUtiDistrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcImpUtiDistr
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
        
        Public ReadOnly Property RitAgenziaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcRitAgenzia
            End Get
        End Property
        
        Public ReadOnly Property ReddRicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddRic
            End Get
        End Property
        
        Public ReadOnly Property N18c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN18c2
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
        
        Public ReadOnly Property N1ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N1ReddPerd_IllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN1ReddPerd_Ill
            End Get
        End Property
        
        Public ReadOnly Property N2ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN2ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property N2ReddPerd_IllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN2ReddPerd_Ill
            End Get
        End Property
        
        Public ReadOnly Property N3ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN3ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property TotReddEsZFUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotReddEsZFU
            End Get
        End Property
        
        Public ReadOnly Property ProvNolImbarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcProvNolImbar
            End Get
        End Property
        
        Public ReadOnly Property PerdRF_ZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdRF_Z
            End Get
        End Property
        
        Public ReadOnly Property PerdRG_ZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdRG_Z
            End Get
        End Property
        
        Public ReadOnly Property PerdRH_ZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdRH_Z
            End Get
        End Property
        
        Public ReadOnly Property PerdREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdRE
            End Get
        End Property
        
        Public ReadOnly Property PerdRHDiCuiIll_ZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcPerdRHDiCuiIll_Z
            End Get
        End Property
        
        Public ReadOnly Property N19c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN19c2
            End Get
        End Property
        
        Public ReadOnly Property N20c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN20c2
            End Get
        End Property
        
        Public ReadOnly Property N21Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN21
            End Get
        End Property
        
        Public ReadOnly Property N21c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN21c2
            End Get
        End Property
        
        Public ReadOnly Property TotUtilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotUtil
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
        
        Public ReadOnly Property N17c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c2
            End Get
        End Property
        
        Public ReadOnly Property N17c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c3
            End Get
        End Property
        
        Public ReadOnly Property N17c37Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c37
            End Get
        End Property
        
        Public ReadOnly Property N17c4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c4
            End Get
        End Property
        
        Public ReadOnly Property N17c5Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c5
            End Get
        End Property
        
        Public ReadOnly Property N17c6Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c6
            End Get
        End Property
        
        Public ReadOnly Property N17c7Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c7
            End Get
        End Property
        
        Public ReadOnly Property N17c8Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c8
            End Get
        End Property
        
        Public ReadOnly Property N17c38Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c38
            End Get
        End Property
        
        Public ReadOnly Property N17c10Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c10
            End Get
        End Property
        
        Public ReadOnly Property N17c11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c11
            End Get
        End Property
        
        Public ReadOnly Property N17c12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c12
            End Get
        End Property
        
        Public ReadOnly Property N17c13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c13
            End Get
        End Property
        
        Public ReadOnly Property N17c14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c14
            End Get
        End Property
        
        Public ReadOnly Property N17c15Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c15
            End Get
        End Property
        
        Public ReadOnly Property N17c16Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c16
            End Get
        End Property
        
        Public ReadOnly Property N17c17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c17
            End Get
        End Property
        
        Public ReadOnly Property N17c18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c18
            End Get
        End Property
        
        Public ReadOnly Property N17c19Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c19
            End Get
        End Property
        
        Public ReadOnly Property N17c20Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c20
            End Get
        End Property
        
        Public ReadOnly Property N17c21Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c21
            End Get
        End Property
        
        Public ReadOnly Property N17c29Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c29
            End Get
        End Property
        
        Public ReadOnly Property N17c30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c30
            End Get
        End Property
        
        Public ReadOnly Property N17c31Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c31
            End Get
        End Property
        
        Public ReadOnly Property N17c32Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c32
            End Get
        End Property
        
        Public ReadOnly Property N17c33Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c33
            End Get
        End Property
        
        Public ReadOnly Property N17c34Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c34
            End Get
        End Property
        
        Public ReadOnly Property N17c35Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c35
            End Get
        End Property
        
        Public ReadOnly Property N17c36Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c36
            End Get
        End Property
        
        Public ReadOnly Property N17c22Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c22
            End Get
        End Property
        
        Public ReadOnly Property N17c23Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c23
            End Get
        End Property
        
        Public ReadOnly Property N17c24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c24
            End Get
        End Property
        
        Public ReadOnly Property N17c25Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c25
            End Get
        End Property
        
        Public ReadOnly Property N17c26Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c26
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17MutuiAgr
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiAgrNewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17MutuiAgrNew
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiImmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17MutuiImm
            End Get
        End Property
        
        Public ReadOnly Property N17MutuiManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17MutuiMan
            End Get
        End Property
        
        Public ReadOnly Property N17SpeseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17Spese
            End Get
        End Property
        
        Public ReadOnly Property N17ErogStudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogStudio
            End Get
        End Property
        
        Public ReadOnly Property N17ErogSpettColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogSpett
            End Get
        End Property
        
        Public ReadOnly Property N17ErogMusicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogMusic
            End Get
        End Property
        
        Public ReadOnly Property N17ErogSoccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogSocc
            End Get
        End Property
        
        Public ReadOnly Property N17ErogVeneziaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogVenezia
            End Get
        End Property
        
        Public ReadOnly Property N17ErogCalamStraordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogCalamStraord
            End Get
        End Property
        
        Public ReadOnly Property N17AltriOneriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17AltriOneri
            End Get
        End Property
        
        Public ReadOnly Property N17VerdeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17Verde
            End Get
        End Property
        
        Public ReadOnly Property N17VerdeCondColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17VerdeCond
            End Get
        End Property
        
        Public ReadOnly Property N17ErogONLUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogONLUS
            End Get
        End Property
        
        Public ReadOnly Property N17ErogOVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogOV
            End Get
        End Property
        
        Public ReadOnly Property QuoRitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcQuoRit
            End Get
        End Property
        
        Public ReadOnly Property Reddito_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddito_Ires
            End Get
        End Property
        
        Public ReadOnly Property ReddIrpef_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddIrpef_Ires
            End Get
        End Property
        
        Public ReadOnly Property ReddPerdOrdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddPerdOrd
            End Get
        End Property
        
        Public ReadOnly Property ReddPerdOrd_IllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddPerdOrd_Ill
            End Get
        End Property
        
        Public ReadOnly Property ReddPerdSemplColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddPerdSempl
            End Get
        End Property
        
        Public ReadOnly Property ReddPerdSemp_IllColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddPerdSemp_Ill
            End Get
        End Property
        
        Public ReadOnly Property ReddMinRidTOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddMinRidTOT
            End Get
        End Property
        
        Public ReadOnly Property N21_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN21_Ires
            End Get
        End Property
        
        Public ReadOnly Property TotUtil_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotUtil_Ires
            End Get
        End Property
        
        Public ReadOnly Property ReddIrpefNoImprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddIrpefNoImpr
            End Get
        End Property
        
        Public ReadOnly Property ReddIrpefNoImpr_IreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcReddIrpefNoImpr_Ire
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
        
        Public ReadOnly Property N14DiPeriodo_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14DiPeriodo_Ires
            End Get
        End Property
        
        Public ReadOnly Property N14Piena_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14Piena_Ires
            End Get
        End Property
        
        Public ReadOnly Property N14LavAut_IresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN14LavAut_Ires
            End Get
        End Property
        
        Public ReadOnly Property N23Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN23
            End Get
        End Property
        
        Public ReadOnly Property N24Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN24
            End Get
        End Property
        
        Public ReadOnly Property N25Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN25
            End Get
        End Property
        
        Public ReadOnly Property N26DiCui30Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN26DiCui30
            End Get
        End Property
        
        Public ReadOnly Property N26DiCui60Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN26DiCui60
            End Get
        End Property
        
        Public ReadOnly Property CalcRappAgenziaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcRappAgenzia
            End Get
        End Property
        
        Public ReadOnly Property CalcRitAgenziaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcRitAgenzia
            End Get
        End Property
        
        Public ReadOnly Property CalcN16EnasarcoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcN16Enasarco
            End Get
        End Property
        
        Public ReadOnly Property SocNoAnagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcSocNoAnag
            End Get
        End Property
        
        Public ReadOnly Property TotOneriDeducColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotOneriDeduc
            End Get
        End Property
        
        Public ReadOnly Property TotOneriDetrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotOneriDetr
            End Get
        End Property
        
        Public ReadOnly Property StatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStato
            End Get
        End Property
        
        Public ReadOnly Property IniPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcIniPer
            End Get
        End Property
        
        Public ReadOnly Property FinPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcFinPer
            End Get
        End Property
        
        Public ReadOnly Property CalcRedFabbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcRedFabb
            End Get
        End Property
        
        Public ReadOnly Property CalcRedDomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcRedDom
            End Get
        End Property
        
        Public ReadOnly Property CalcRedAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcRedAgr
            End Get
        End Property
        
        Public ReadOnly Property EMailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcEMail
            End Get
        End Property
        
        Public ReadOnly Property NonInviareMailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcNonInviareMail
            End Get
        End Property
        
        Public ReadOnly Property MailInviataProspColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcMailInviataProsp
            End Get
        End Property
        
        Public ReadOnly Property LasProspRipUtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLasProspRipUt
            End Get
        End Property
        
        Public ReadOnly Property LavAutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcLavAut
            End Get
        End Property
        
        Public ReadOnly Property N17ErogCalamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17ErogCalam
            End Get
        End Property
        
        Public ReadOnly Property N17c28Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c28
            End Get
        End Property
        
        Public ReadOnly Property CalcTerDomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcTerDom
            End Get
        End Property
        
        Public ReadOnly Property CalcTerDomBisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcTerDomBis
            End Get
        End Property
        
        Public ReadOnly Property CalcTerAgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcTerAgr
            End Get
        End Property
        
        Public ReadOnly Property CalcTerAgrBisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcTerAgrBis
            End Get
        End Property
        
        Public ReadOnly Property CalcN6ReddPerdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcN6ReddPerd
            End Get
        End Property
        
        Public ReadOnly Property CalcN6ReddPerdBisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcN6ReddPerdBis
            End Get
        End Property
        
        Public ReadOnly Property StampaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcStampa
            End Get
        End Property
        
        Public ReadOnly Property DedAceTraspConsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDedAceTraspCons
            End Get
        End Property
        
        Public ReadOnly Property S411Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcS411
            End Get
        End Property
        
        Public ReadOnly Property TotReddZESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcTotReddZES
            End Get
        End Property
        
        Public ReadOnly Property CalcTassSepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcTassSep
            End Get
        End Property
        
        Public ReadOnly Property CalcTassSepAccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcCalcTassSepAcc
            End Get
        End Property
        
        Public ReadOnly Property DatVarCesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcDatVarCes
            End Get
        End Property
        
        Public ReadOnly Property AttrManQuoSocioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcAttrManQuoSocio
            End Get
        End Property
        
        Public ReadOnly Property N17c40Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c40
            End Get
        End Property
        
        Public ReadOnly Property N17c41Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c41
            End Get
        End Property
        
        Public ReadOnly Property N17c42Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcN17c42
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
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As _750_011Row
            Get
                Return CType(Me.Rows(index),_750_011Row)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As _750_011DataTable = CType(MyBase.Clone,_750_011DataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function New_750_011Row() As _750_011Row
            Return CType(Me.NewRow,_750_011Row)
        End Function
        
        Public Sub Remove_750_011Row(ByVal row As _750_011Row)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub Add_750_011Row(ByVal row As _750_011Row)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New _750_011Row(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(_750_011Row)
        End Function
        
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String, ByVal Sys_Identity As Integer) As _750_011Row
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc, Sys_Identity}),_750_011Row)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class _750_011Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_011 As _750_011DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dt750_011 = CType(Me.Table,_750_011DataTable)
        End Sub
        
        Public Property FLAG() As String
            Get
                Return Me.GetFieldString(Me(dt750_011.FLAGColumn), dt750_011.FLAGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(dt750_011.FLAGColumn), value, dt750_011.FLAGColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatVar() As String
            Get
                Return Me.GetFieldString(Me(dt750_011.DatVarColumn), dt750_011.DatVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(dt750_011.DatVarColumn), value, dt750_011.DatVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property OraVar() As String
            Get
                Return Me.GetFieldString(Me(dt750_011.OraVarColumn), dt750_011.OraVarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(dt750_011.OraVarColumn), value, dt750_011.OraVarColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagEdit() As String
            Get
                Return Me.GetFieldString(Me(dt750_011.FlagEditColumn), dt750_011.FlagEditColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(dt750_011.FlagEditColumn), value, dt750_011.FlagEditColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiavePadre() As String
            Get
                Return Me.GetFieldString(Me(dt750_011.ChiavePadreColumn), dt750_011.ChiavePadreColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(dt750_011.ChiavePadreColumn), value, dt750_011.ChiavePadreColumn.ColumnName)
            End Set
        End Property
        
        Public Property ChiaveCustom() As String
            Get
                Return Me.GetFieldString(Me(dt750_011.ChiaveCustomColumn), dt750_011.ChiaveCustomColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(dt750_011.ChiaveCustomColumn), value, dt750_011.ChiaveCustomColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_011
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_011Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property ImpEstFigu() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpEstFiguColumn), Me.dt750_011.ImpEstFiguColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.ImpEstFiguColumn), value, Me.dt750_011.ImpEstFiguColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpEstFigu(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpEstFiguColumn), Me.dt750_011.ImpEstFiguColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotImpFig() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.TotImpFigColumn), Me.dt750_011.TotImpFigColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.TotImpFigColumn), value, Me.dt750_011.TotImpFigColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotImpFig(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.TotImpFigColumn), Me.dt750_011.TotImpFigColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddEst() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ReddEstColumn), Me.dt750_011.ReddEstColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.ReddEstColumn), value, Me.dt750_011.ReddEstColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddEst(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ReddEstColumn), Me.dt750_011.ReddEstColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpEstCorr() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpEstCorrColumn), Me.dt750_011.ImpEstCorrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.ImpEstCorrColumn), value, Me.dt750_011.ImpEstCorrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpEstCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpEstCorrColumn), Me.dt750_011.ImpEstCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpEstPrec() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpEstPrecColumn), Me.dt750_011.ImpEstPrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.ImpEstPrecColumn), value, Me.dt750_011.ImpEstPrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpEstPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpEstPrecColumn), Me.dt750_011.ImpEstPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpSosDedEx() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpSosDedExColumn), Me.dt750_011.ImpSosDedExColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.ImpSosDedExColumn), value, Me.dt750_011.ImpSosDedExColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpSosDedEx(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpSosDedExColumn), Me.dt750_011.ImpSosDedExColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N12() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N12Column), Me.dt750_011.N12Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N12Column), value, Me.dt750_011.N12Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N12(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N12Column), Me.dt750_011.N12Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property UtiDistr() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.UtiDistrColumn), Me.dt750_011.UtiDistrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.UtiDistrColumn), value, Me.dt750_011.UtiDistrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property UtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.UtiDistrColumn), Me.dt750_011.UtiDistrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpUtiDistr() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpUtiDistrColumn), Me.dt750_011.ImpUtiDistrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.ImpUtiDistrColumn), value, Me.dt750_011.ImpUtiDistrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpUtiDistr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ImpUtiDistrColumn), Me.dt750_011.ImpUtiDistrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CreImpAreeSva() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.CreImpAreeSvaColumn), Me.dt750_011.CreImpAreeSvaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.CreImpAreeSvaColumn), value, Me.dt750_011.CreImpAreeSvaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CreImpAreeSva(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.CreImpAreeSvaColumn), Me.dt750_011.CreImpAreeSvaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RappAgenzia() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.RappAgenziaColumn), Me.dt750_011.RappAgenziaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.RappAgenziaColumn), value, Me.dt750_011.RappAgenziaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RappAgenzia(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.RappAgenziaColumn), Me.dt750_011.RappAgenziaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RitAgenzia() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.RitAgenziaColumn), Me.dt750_011.RitAgenziaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.RitAgenziaColumn), value, Me.dt750_011.RitAgenziaColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RitAgenzia(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.RitAgenziaColumn), Me.dt750_011.RitAgenziaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ReddRic() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ReddRicColumn), Me.dt750_011.ReddRicColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.ReddRicColumn), value, Me.dt750_011.ReddRicColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ReddRic(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.ReddRicColumn), Me.dt750_011.ReddRicColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c2() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N18c2Column), Me.dt750_011.N18c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N18c2Column), value, Me.dt750_011.N18c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N18c2Column), Me.dt750_011.N18c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c5() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N18c5Column), Me.dt750_011.N18c5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N18c5Column), value, Me.dt750_011.N18c5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N18c5Column), Me.dt750_011.N18c5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c6() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N18c6Column), Me.dt750_011.N18c6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N18c6Column), value, Me.dt750_011.N18c6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c6(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N18c6Column), Me.dt750_011.N18c6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N18c7() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N18c7Column), Me.dt750_011.N18c7Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N18c7Column), value, Me.dt750_011.N18c7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N18c7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N18c7Column), Me.dt750_011.N18c7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N1ReddPerdColumn), Me.dt750_011.N1ReddPerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N1ReddPerdColumn), value, Me.dt750_011.N1ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N1ReddPerdColumn), Me.dt750_011.N1ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N1ReddPerd_Ill() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N1ReddPerd_IllColumn), Me.dt750_011.N1ReddPerd_IllColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N1ReddPerd_IllColumn), value, Me.dt750_011.N1ReddPerd_IllColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N1ReddPerd_Ill(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N1ReddPerd_IllColumn), Me.dt750_011.N1ReddPerd_IllColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N2ReddPerdColumn), Me.dt750_011.N2ReddPerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N2ReddPerdColumn), value, Me.dt750_011.N2ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N2ReddPerdColumn), Me.dt750_011.N2ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N2ReddPerd_Ill() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N2ReddPerd_IllColumn), Me.dt750_011.N2ReddPerd_IllColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N2ReddPerd_IllColumn), value, Me.dt750_011.N2ReddPerd_IllColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N2ReddPerd_Ill(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N2ReddPerd_IllColumn), Me.dt750_011.N2ReddPerd_IllColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N3ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N3ReddPerdColumn), Me.dt750_011.N3ReddPerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.N3ReddPerdColumn), value, Me.dt750_011.N3ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N3ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.N3ReddPerdColumn), Me.dt750_011.N3ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotReddEsZFU() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_011.TotReddEsZFUColumn), Me.dt750_011.TotReddEsZFUColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_011.TotReddEsZFUColumn), value, Me.dt750_011.TotReddEsZFUColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_011
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_011Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property TotReddEsZFU(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TotReddEsZFUColumn), Me.dt750_011.TotReddEsZFUColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ProvNolImbar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.ProvNolImbarColumn), Me.dt750_011.ProvNolImbarColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.ProvNolImbarColumn), Value, Me.dt750_011.ProvNolImbarColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ProvNolImbar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.ProvNolImbarColumn), Me.dt750_011.ProvNolImbarColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdRF_Z() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdRF_ZColumn), Me.dt750_011.PerdRF_ZColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.PerdRF_ZColumn), Value, Me.dt750_011.PerdRF_ZColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdRF_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdRF_ZColumn), Me.dt750_011.PerdRF_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdRG_Z() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdRG_ZColumn), Me.dt750_011.PerdRG_ZColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.PerdRG_ZColumn), Value, Me.dt750_011.PerdRG_ZColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdRG_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdRG_ZColumn), Me.dt750_011.PerdRG_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdRH_Z() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdRH_ZColumn), Me.dt750_011.PerdRH_ZColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.PerdRH_ZColumn), Value, Me.dt750_011.PerdRH_ZColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdRH_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdRH_ZColumn), Me.dt750_011.PerdRH_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdRE() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdREColumn), Me.dt750_011.PerdREColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.PerdREColumn), Value, Me.dt750_011.PerdREColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdRE(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdREColumn), Me.dt750_011.PerdREColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property PerdRHDiCuiIll_Z() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdRHDiCuiIll_ZColumn), Me.dt750_011.PerdRHDiCuiIll_ZColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.PerdRHDiCuiIll_ZColumn), Value, Me.dt750_011.PerdRHDiCuiIll_ZColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property PerdRHDiCuiIll_Z(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.PerdRHDiCuiIll_ZColumn), Me.dt750_011.PerdRHDiCuiIll_ZColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N19c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N19c2Column), Me.dt750_011.N19c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N19c2Column), Value, Me.dt750_011.N19c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N19c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N19c2Column), Me.dt750_011.N19c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N20c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N20c2Column), Me.dt750_011.N20c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N20c2Column), Value, Me.dt750_011.N20c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N20c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N20c2Column), Me.dt750_011.N20c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N21() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N21Column), Me.dt750_011.N21Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N21Column), Value, Me.dt750_011.N21Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N21(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N21Column), Me.dt750_011.N21Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N21c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N21c2Column), Me.dt750_011.N21c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N21c2Column), Value, Me.dt750_011.N21c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N21c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N21c2Column), Me.dt750_011.N21c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotUtil() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TotUtilColumn), Me.dt750_011.TotUtilColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.TotUtilColumn), Value, Me.dt750_011.TotUtilColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotUtil(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TotUtilColumn), Me.dt750_011.TotUtilColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TerDom() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TerDomColumn), Me.dt750_011.TerDomColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.TerDomColumn), Value, Me.dt750_011.TerDomColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TerDom(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TerDomColumn), Me.dt750_011.TerDomColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TerDomBis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TerDomBisColumn), Me.dt750_011.TerDomBisColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.TerDomBisColumn), Value, Me.dt750_011.TerDomBisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TerDomBis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TerDomBisColumn), Me.dt750_011.TerDomBisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TerAgr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TerAgrColumn), Me.dt750_011.TerAgrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.TerAgrColumn), Value, Me.dt750_011.TerAgrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TerAgr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TerAgrColumn), Me.dt750_011.TerAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TerAgrBis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TerAgrBisColumn), Me.dt750_011.TerAgrBisColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.TerAgrBisColumn), Value, Me.dt750_011.TerAgrBisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TerAgrBis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.TerAgrBisColumn), Me.dt750_011.TerAgrBisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N6ReddPerd() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N6ReddPerdColumn), Me.dt750_011.N6ReddPerdColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N6ReddPerdColumn), Value, Me.dt750_011.N6ReddPerdColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N6ReddPerd(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N6ReddPerdColumn), Me.dt750_011.N6ReddPerdColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N6ReddPerdBis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N6ReddPerdBisColumn), Me.dt750_011.N6ReddPerdBisColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N6ReddPerdBisColumn), Value, Me.dt750_011.N6ReddPerdBisColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N6ReddPerdBis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N6ReddPerdBisColumn), Me.dt750_011.N6ReddPerdBisColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property MaggReddDom() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.MaggReddDomColumn), Me.dt750_011.MaggReddDomColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.MaggReddDomColumn), Value, Me.dt750_011.MaggReddDomColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property MaggReddDom(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.MaggReddDomColumn), Me.dt750_011.MaggReddDomColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property MaggReddAgr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.MaggReddAgrColumn), Me.dt750_011.MaggReddAgrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.MaggReddAgrColumn), Value, Me.dt750_011.MaggReddAgrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property MaggReddAgr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.MaggReddAgrColumn), Me.dt750_011.MaggReddAgrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16Somme() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N16SommeColumn), Me.dt750_011.N16SommeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N16SommeColumn), Value, Me.dt750_011.N16SommeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Somme(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N16SommeColumn), Me.dt750_011.N16SommeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16Contr() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N16ContrColumn), Me.dt750_011.N16ContrColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N16ContrColumn), Value, Me.dt750_011.N16ContrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Contr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N16ContrColumn), Me.dt750_011.N16ContrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property N16Inden() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N16IndenColumn), Me.dt750_011.N16IndenColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Long)(Me(Me.dt750_011.N16IndenColumn), Value, Me.dt750_011.N16IndenColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property N16Inden(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_011.N16IndenColumn), Me.dt750_011.N16IndenColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class ds750_011
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_011Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public ReadOnly Property N17c29(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c29Column), dt750_011.N17c29Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c30() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c30Column), dt750_011.N17c30Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c30Column), value, dt750_011.N17c30Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c30(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c30Column), dt750_011.N17c30Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c31() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c31Column), dt750_011.N17c31Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c31Column), value, dt750_011.N17c31Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c31(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c31Column), dt750_011.N17c31Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c32() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c32Column), dt750_011.N17c32Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c32Column), value, dt750_011.N17c32Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c32(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c32Column), dt750_011.N17c32Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c33() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c33Column), dt750_011.N17c33Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c33Column), value, dt750_011.N17c33Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c33(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c33Column), dt750_011.N17c33Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c34() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c34Column), dt750_011.N17c34Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c34Column), value, dt750_011.N17c34Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c34(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c34Column), dt750_011.N17c34Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c35() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c35Column), dt750_011.N17c35Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c35Column), value, dt750_011.N17c35Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c35(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c35Column), dt750_011.N17c35Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c36() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c36Column), dt750_011.N17c36Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c36Column), value, dt750_011.N17c36Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c36(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c36Column), dt750_011.N17c36Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c22() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c22Column), dt750_011.N17c22Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c22Column), value, dt750_011.N17c22Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c22(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c22Column), dt750_011.N17c22Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c23() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c23Column), dt750_011.N17c23Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c23Column), value, dt750_011.N17c23Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c23(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c23Column), dt750_011.N17c23Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c24() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c24Column), dt750_011.N17c24Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c24Column), value, dt750_011.N17c24Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c24(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c24Column), dt750_011.N17c24Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c25() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c25Column), dt750_011.N17c25Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c25Column), value, dt750_011.N17c25Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c25(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c25Column), dt750_011.N17c25Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17c26() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c26Column), dt750_011.N17c26Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17c26Column), value, dt750_011.N17c26Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17c26(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17c26Column), dt750_011.N17c26Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17MutuiAgr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17MutuiAgrColumn), dt750_011.N17MutuiAgrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17MutuiAgrColumn), value, dt750_011.N17MutuiAgrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiAgr(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17MutuiAgrColumn), dt750_011.N17MutuiAgrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17MutuiAgrNew() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17MutuiAgrNewColumn), dt750_011.N17MutuiAgrNewColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17MutuiAgrNewColumn), value, dt750_011.N17MutuiAgrNewColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiAgrNew(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17MutuiAgrNewColumn), dt750_011.N17MutuiAgrNewColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17MutuiImm() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17MutuiImmColumn), dt750_011.N17MutuiImmColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17MutuiImmColumn), value, dt750_011.N17MutuiImmColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiImm(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17MutuiImmColumn), dt750_011.N17MutuiImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17MutuiMan() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17MutuiManColumn), dt750_011.N17MutuiManColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17MutuiManColumn), value, dt750_011.N17MutuiManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17MutuiMan(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17MutuiManColumn), dt750_011.N17MutuiManColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17Spese() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17SpeseColumn), dt750_011.N17SpeseColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17SpeseColumn), value, dt750_011.N17SpeseColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17Spese(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17SpeseColumn), dt750_011.N17SpeseColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogStudio() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogStudioColumn), dt750_011.N17ErogStudioColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17ErogStudioColumn), value, dt750_011.N17ErogStudioColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogStudio(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogStudioColumn), dt750_011.N17ErogStudioColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogSpett() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogSpettColumn), dt750_011.N17ErogSpettColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17ErogSpettColumn), value, dt750_011.N17ErogSpettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogSpett(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogSpettColumn), dt750_011.N17ErogSpettColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogMusic() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogMusicColumn), dt750_011.N17ErogMusicColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17ErogMusicColumn), value, dt750_011.N17ErogMusicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogMusic(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogMusicColumn), dt750_011.N17ErogMusicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogSocc() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogSoccColumn), dt750_011.N17ErogSoccColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17ErogSoccColumn), value, dt750_011.N17ErogSoccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogSocc(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogSoccColumn), dt750_011.N17ErogSoccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogVenezia() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogVeneziaColumn), dt750_011.N17ErogVeneziaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17ErogVeneziaColumn), value, dt750_011.N17ErogVeneziaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property N17ErogVenezia(ByVal bolNegative As Boolean) As Long 
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogVeneziaColumn), dt750_011.N17ErogVeneziaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property N17ErogCalamStraord() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_011.N17ErogCalamStraordColumn), dt750_011.N17ErogCalamStraordColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_011.N17ErogCalamStraordColumn), value, dt750_011.N17ErogCalamStraordColumn.ColumnName)
            End Set
        End Property

    End Class 'End Of _750_011Row

End Class 'End of Dataset
