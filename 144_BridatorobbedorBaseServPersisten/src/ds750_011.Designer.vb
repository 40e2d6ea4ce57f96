Option Strict Off
Option Explicit On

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
